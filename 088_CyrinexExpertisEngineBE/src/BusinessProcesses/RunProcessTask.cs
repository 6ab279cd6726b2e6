/*
 * Runs a whole process as one step of another. The process instance is resolved through
 * ProcessServer on every Execute and receives the caller's services; the generic form only fixes
 * the type.
 */
using System;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    public class RunProcessTask : ITask
    {
        private System.Type m_processType;
        public object Execute(object data, ServiceProvider services)
        {
            object result = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.GetProcess(m_processType).Run(data, services);
            // A null result, such as one from an Exit on failure, is replaced by the input so that
            // later steps still get data.
            if (result == null)
            {
                return data;
            }
            return result;
        }

        public RunProcessTask(System.Type processType)
        {
            m_processType = processType;
        }

        public System.Type GetProcessType()
        {
            return m_processType;
        }
    }

    public class RunProcessTask<T> : RunProcessTask where T : Process
    {
        public RunProcessTask()
            : base(typeof(T))
        {
        }
    }
}
