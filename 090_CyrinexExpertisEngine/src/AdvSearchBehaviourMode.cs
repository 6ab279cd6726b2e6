namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Hex values 0 and 1. This enum is not marked Flags.
    /// </summary>
    public enum AdvSearchBehaviourMode
    {
        AdvancedSearh = 0x0,
        DynamicFilter = 0x1,
        // Names the search controls use for the two modes...
        Classic = AdvancedSearh, AdvancedSearch = AdvancedSearh, Dynamic = DynamicFilter,
        // ... and the behaviours of the search control of their own, which the server does not see.
        None = -1,
        MainSearchMode = 0x2,
        AdvSearchMode = 0x3,
        SelectionOnly = 0x4,
        ColumSelected = 0x5,
        FiltersSelected = 0x6,
        Dialog = 0x7,
        Report = 0x8,
    }
}
