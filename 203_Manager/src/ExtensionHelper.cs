namespace Manager
{
    using Manager.Models;
    using Manager.ViewModels;
    using Cyrinex.Expertis.Engine.BE;
    using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
    using Cyrinex.Expertis.Engine.SystemDataObjects;
    using System;
    using System.Linq;

    /// <summary>
    /// Manejador de los procesos del workflow
    /// </summary>
    internal static class ExtensionHelper
    {
        // Define un FieldSeparator. Para este proyecto este es el + (delimitador de los tipos de proceso).
        internal static char processDelimiter = '+';

        /// <summary>
        /// Tipo de Proceso por ID de Proceso
        /// </summary>
        /// <param name="processId">Proceso</param>
        /// <returns>Tipo de Proceso</returns>
        internal static ProcessType GetProcessTypeFormProcessId(string processId)
        {
            // Ids without the delimiter give None. Otherwise the text between the first and second
            // '+' is the type name, so "X+Insert+Y" gives "Insert".
            if (processId.Contains(processDelimiter))
            {
                // Se divide por el processDelimiter y se toma el segundo elemento.
                string processType = processId.Split(processDelimiter)[1];
                // The match against the enum names is case-sensitive, and any name not listed
                // here, including an empty one, falls through to None.
                if (processType == EntityProcess.Addnew.ToString())
                    return ProcessType.EntityAddnew;
                else if (processType == EntityProcess.Validate.ToString())
                    return ProcessType.EntityValidate;
                else if (processType == EntityProcess.Update.ToString())
                    return ProcessType.EntityUpdate;
                else if (processType == EntityProcess.Delete.ToString())
                    return ProcessType.EntityDelete;
            }

            return ProcessType.Process;
        }

        /// <summary>
        /// Selecciona una tarea
        /// </summary>
        /// <param name="selectedTaskAction">Acción a ejecutar</param>
        /// <param name="parentWorkspace">Padre que ejecuta la acción</param>
        internal static void SelectTask(Action<ProcessData> selectedTaskAction, WorkspaceViewModel parentWorkspace)
        {
            var selectTaskWorkSpaceModel = new WorkspaceItemModel { Id = Guid.NewGuid(), DisplayName = "Selección de tarea" };
            var selectTaskWorkSpaceViewModel = new ModelMntoWorkspace(selectTaskWorkSpaceModel) { ParentWorkspace = parentWorkspace, ContentViewModel = new SelectTaskViewModel(selectedTaskAction, null) };

            selectTaskWorkSpaceViewModel.ShowWorkspace();
        }
        
        /// <summary>
        /// Deshabilita una tarea del proceso en curso
        /// </summary>
        /// <param name="processData">Proceso en curso</param>
        /// <param name="selectedTask">Tarea a eliminar</param>
        internal static void DisableTask(ProcessData processData, TaskInfo selectedTask)
        {
            // An existing Disabled change for the same process and task is reused, so repeated
            // calls add no duplicate and fire no notification.
            var processTaskChange = ModelRepository.GetModel<ProcessTaskChange>(ptc => ptc.ProcessID == processData.ProcessID && ptc.RelativeTaskID == selectedTask.TaskID && ptc.ChangeType == (int)TaskChangeType.Disable);
            if (processTaskChange == null)
            {
                processTaskChange = ModelRepository.GetNewModel<ProcessTaskChange>();
                processTaskChange.ProcessID = processData.ProcessID;
                processTaskChange.RelativeTaskID = selectedTask.TaskID;
                processTaskChange.RelativeOrder = selectedTask.Order;
                processTaskChange.ChangeType = (int)TaskChangeType.Disable;

                // The UI is notified only when a new disable change was created.
                AppManager.NotifyDataChanged();
            }
        }

        /// <summary>
        /// Inserta un cambio en la tarea
        /// </summary>
        /// <param name="processData">Proceso en curso</param>
        /// <param name="taskInfo">Tarea a realizar su cambio</param>
        /// <param name="changeType">Tipo de cambio a realizar</param>
        /// <param name="selectedTask">Tarea seleccionada del proceso en curso a la cual se le hace el cambio</param>
        internal static void InsertTaskChange(ProcessData processData, ProcessData taskInfo, TaskChangeType changeType, TaskInfo selectedTask)
        {
            //Esta ingresado el proceso que quiero agregar, si no lo esta lo ingreso
            var process = ModelRepository.GetModel<ProcessData>(pd => pd.ProcessID == taskInfo.ProcessID);
            // The inserted process is registered once; if one with the same ProcessID exists, that
            // one is kept and taskInfo is not added.
            if (process == null)
                ModelRepository.AddModel(taskInfo);

            // TaskID holds the ProcessID of the process being inserted, not a task id.
            var taskChange = new ProcessTaskChange
            {
                ProcessID = processData.ProcessID,
                ChangeType = (int)changeType,
                TaskID = taskInfo.ProcessID
            };
            //Si es inicio de proceso o fin de proceso
            //setear en RelativeTask el ProcesoPadre.Inicio o ProcesoPadre.Fin
            switch (changeType)
            {
                // Start and end insertions are anchored to the running process itself, so
                // selectedTask is not read here and RelativeOrder keeps its default.
                case TaskChangeType.InsertFirst:
                case TaskChangeType.InsertLast:
                    taskChange.RelativeTaskID = processData.ProcessID;
                    break;
                // Every other change type reads selectedTask, which must not be null.
                default:
                    taskChange.RelativeTaskID = selectedTask.TaskID;
                    taskChange.RelativeOrder = selectedTask.Order;
                    break;
            }

            // Si existe un reemplazo para la tarea se cambia la tarea "reemplazadora" para que tenga en cuenta esto.
            var existingReplace = ModelRepository.GetModel<ProcessTaskChange>(ptc => ptc.ProcessID == taskChange.ProcessID && ptc.RelativeTaskID == taskChange.RelativeTaskID && ptc.ChangeType == taskChange.ChangeType);
            // The lookup runs before the new change is added, so it cannot match itself. A change
            // already anchored at the same place with the same type is re-anchored onto the
            // inserted task, keeping both in a chain.
            if (existingReplace != null)
                existingReplace.RelativeTaskID = taskChange.TaskID;

            //agrego la info del cambio a el modelo y disparo cambios a la UI
            ModelRepository.AddModel(taskChange);
        }
    }
}
