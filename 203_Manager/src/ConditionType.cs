namespace Manager
{
    /// <summary>
    /// The kind of an alert condition row: a filter on a field, or the time of the alert; the
    /// ModifierTemplateSelector shows the filter's or the time's template for it.
    /// </summary>
    public enum ConditionType
    {
        Filter,
        Time
    }
}
