/*
 * Internal contract for a parameterless unit of work identified by a Guid ID.
 */
using System;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    internal interface IAsyncExecutable
    {
        void Execute();
        Guid ID { get; }
    }
}
