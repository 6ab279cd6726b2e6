namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Hex values 0 and 1. This enum is not marked Flags.
    /// </summary>
    public enum AdvSearchBehaviourMode
    {
        AdvancedSearh = 0x0,
        DynamicFilter = 0x1,
    }
}
