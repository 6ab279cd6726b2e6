/*
 * Base for flow-control tasks that wrap a single method task held in the internal Task property.
 * GetProcessData describes that wrapped method through ProcessServer.ProcessDataFromMethod, so its
 * ProcessID is the task ID of the delegate's method, and Task must be set before it is called.
 * When an override row exists, ProcessServer.ConfigureProcessTasks swaps Task and keeps the
 * flow-control object itself. GetExtraData always returns null.
 */
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses {
    public abstract class FlowControlTaskOfTask : IFlowControlTask {

        #region IFlowControlTask Members

        public abstract ProcessData GetFlowControlProcessData();

        #endregion

        #region IFlowControlTask Members

        public OnExceptionBehaviour FlowControlExceptionBehaviour {
            get;
            set;
        }

        public ProcessData GetProcessData() {
            return ProcessServer.ProcessDataFromMethod(Task.GetDelegate().Method);
        }

        #endregion

        #region ITask Members

        public Process Process {
            get;
            set;
        }

        // Hacer que la clase hija implemente el método MethodInvokeTask internamente con las tareas necesarias.
        internal abstract IMethodInvokeTask Task { get; set; }
        public abstract object Execute(object data, ServiceProvider services);
        public abstract void Initialize(ProcessData process, ProcessData flowcontrolTask, string extraData);

        #endregion

        #region IFlowControlTask Members
        public string GetExtraData() {
            return null;
        }
        #endregion
    }
}
