/*
 * Receives AsyncEvent records; AsyncEventType marks an event as start, end or error.
 */
namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public interface IAsyncLogger
    {
        void LogEvent(AsyncEvent eventData);
    }

    public enum AsyncEventType
    {
        Start,
        End,
        Error
    }
}
