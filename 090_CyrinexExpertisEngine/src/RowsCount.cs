namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Row counts the business code compares with, as in Rows.Count &gt; RowsCount.None.
    /// </summary>
    public enum RowsCount
    {
        None = 0
    }
}
