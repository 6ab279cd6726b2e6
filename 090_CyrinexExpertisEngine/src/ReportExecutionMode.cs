namespace Cyrinex.Expertis.Engine
{
    public enum ReportExecutionMode
    {
        /// <summary>
        /// Default = 0 is distinct from Normal = 1.
        /// </summary>
        Default=0,
        Normal=1,
        LightClient=2
    }
}
