using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Diagnostics.Contracts;

namespace Cyrinex.Expertis.Engine.BE.BusinessProcesses
{
    /// <summary>
    /// Define el visitador que puede ser llamado por un FlowControl.
    /// </summary>
    public interface IFlowControlTask : ITask
    {
        /// <summary>
        /// Process (i.e. ProcessData) en la cual trata de validarse la precondición
        /// </summary>
        Process Process { get; set; }

        /// <summary>
        /// Regresa el <see cref="Cyrinex.Expertis.Engine.SystemDataObjects.ProcessData"/> de la <see cref="Cyrinex.Expertis.Engine.BE.BusinessProcesses.IFlowControlTask"/> que visitó al actual <see cref="Cyrinex.Expertis.Engine.BE.BusinessProcesses.ITask"/>
        /// </summary>
        ProcessData GetProcessData();
        /// <summary>
        /// Returns the flow-control process that visited this task.
        /// </summary>
        ProcessData GetFlowControlProcessData();

        /// <summary>
        /// Regresa la información adicional que acompaña a la tarea
        /// </summary>
        string GetExtraData();

        /// <summary>
        /// Sets the same values that IFlowControlTaskConstructor receives when creating the task.
        /// </summary>
        void Initialize(ProcessData process, ProcessData flowcontrolTask, string extraData);

        /// <summary>
        /// Obtiene o establece el comportamiento para un Flow.
        /// </summary>
        OnExceptionBehaviour FlowControlExceptionBehaviour { get; set; }
    }

    /// <summary>
    /// Factory that builds flow-control tasks from a process, its flow control and extra data.
    /// </summary>
    public interface IFlowControlTaskConstructor
    {
        IFlowControlTask CreateFlowControlTask(ProcessData process, ProcessData flowcontrolTask, string extraData);
    }
}
