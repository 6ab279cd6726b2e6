/*
 * Internal delegate signature that takes a Process and returns nothing.
 */
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    internal delegate void RegisterTasksHandler(Process process);
}
