namespace Manager
{
    /// <summary>
    /// What the designer canvas did to a table of the advanced search, as it hands it to its model
    /// (IDesignerModel.UpdateValue). The numbers are those of SqlDesignerActions, which the model
    /// reads them as.
    /// </summary>
    public enum DesignActionType
    {
        DELETE = SqlDesignerActions.Delete,
        ADD = SqlDesignerActions.AddTable,
        SELECTEDFIELDATABASERELATION = SqlDesignerActions.SelectedFieldCheck,
        UNSELECTFIELDDATABASERELATION = SqlDesignerActions.SelectedFieldUnCheck
    }
}
