namespace Manager
{
    /// <summary>
    /// How the audit views compare a text column with the text typed in its filter.
    /// </summary>
    public enum StringFilterOperator
    {
        Contains,
        Equals,
        Not
    }
}
