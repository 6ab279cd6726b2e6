namespace Cyrinex.Expertis.Engine
{
    public enum ReportExecutionMode
    {
        /// <summary>
        /// Default = 0 is distinct from Normal = 1.
        /// </summary>
        Default=0,
        Normal=1,
        LightClient=2,
        // Names the screens use: not set, the report run on the client, and the report made
        // on the server and sent to a light client.
        UnSet = Default, Standard = Normal, Thin = LightClient, Network = LightClient
    }
}
