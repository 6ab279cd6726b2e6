/*
 * Base for flow-control tasks whose target is a whole process type TProcess. ProcessType is simply
 * typeof(TProcess), and GetProcessData builds a ProcessData for that type through
 * ProcessServer.ProcessDataFromType, so the process ID comes from the type rather than from stored
 * configuration. Derived classes supply the flow control's own ProcessData, Execute and
 * Initialize, and GetExtraData always returns null.
 */
using System;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses {
    public abstract class FlowControlTaskOfProcess<TProcess> : IFlowControlTask where TProcess : Process {

        #region IFlowControlTask Members

        public abstract ProcessData GetFlowControlProcessData();

        #endregion

        #region IFlowControlTask Members
        
        public OnExceptionBehaviour FlowControlExceptionBehaviour {
            get;
            set;
        }

        public Type ProcessType {
            get { return typeof(TProcess); }
        }

        public ProcessData GetProcessData() {
            return ProcessServer.ProcessDataFromType(ProcessType);
        }

        #endregion

        #region ITask Members

        public Process Process { get; set; }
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
