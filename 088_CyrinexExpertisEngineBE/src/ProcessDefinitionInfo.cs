/*
 * Serializable descriptions. ProcessDefinitionInfo names a process, its type and its assembly.
 * TaskInfo places a task by order and flow control, with an optional change type and the
 * RelativeTaskID it applies to.
 */
using System;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;

namespace Cyrinex.Expertis.Engine.BE
{
    [Serializable]
    public class ProcessDefinitionInfo
    {
        public string Name { get; set; }
        public string FullName { get; set; }
        public string AssemblyName { get; set; }
        public ProcessType ProcessType { get; set; }
    }

    [Serializable]
    public class TaskInfo
    {
        public string TaskID { get; set; }
        public int Order { get; set; }
        public string FlowControlName { get; set; }

        //Tarea hija modificadora.
        public TaskChangeType? ChangeType { get; set; }

        public string RelativeTaskID { get; set; }
    }
}
