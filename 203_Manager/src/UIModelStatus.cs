namespace Manager
{
    /// <summary>
    /// The status filter's choice of no status (the Empty of AccessStatusForSearch).
    /// </summary>
    public enum UIModelStatus
    {
        Empty = AccessStatusForSearch.Empty
    }
}
