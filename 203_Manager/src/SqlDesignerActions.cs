namespace Manager
{
    /// <summary>
    /// The actions the advanced search designer applies to its SQL statement: a table removed, a
    /// field checked or unchecked for the select, a table joined through a relation.
    /// </summary>
    public enum SqlDesignerActions
    {
        Delete,
        SelectedFieldCheck,
        SelectedFieldUnCheck,
        AddTable
    }
}
