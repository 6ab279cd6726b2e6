/*
 * Core task contract: Execute takes untyped data and a ServiceProvider and returns an object.
 */
using Cyrinex.Expertis.Engine.BE;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public interface ITask
    {
        object Execute(object data, ServiceProvider services);
    }
}
