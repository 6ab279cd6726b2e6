/*
 * Holds a single settable string, EventLogSource, used as initialization arguments.
 */
namespace Cyrinex.Expertis.Engine.BE
{
    public class HostAppDomainInitArgs
    {
        public string EventLogSource { get; set; }
    }
}
