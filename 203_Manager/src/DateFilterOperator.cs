namespace Manager
{
    /// <summary>
    /// How the audit views compare a date column with the date typed in its filter.
    /// </summary>
    public enum DateFilterOperator
    {
        Equals,
        BiggerThan,
        SmallerThan
    }
}
