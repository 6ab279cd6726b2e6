/*
 * A task that exposes its underlying delegate, plus settable BeforeTask and AfterTask task slots.
 */
using System;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public interface IMethodInvokeTask : ITask
    {
        Delegate GetDelegate();

        ITask BeforeTask { get; set; }
        
        ITask AfterTask { get; set; }
        
    }

}
