namespace Manager
{
    /// <summary>
    /// The model behind the designer canvas (AdvancedSearchDesignerViewModel): the canvas hands it
    /// each action done on its tables, with the action's code (DesignActionType) and its data.
    /// </summary>
    public interface IDesignerModel
    {
        void UpdateValue(object item, int action);
    }
}
