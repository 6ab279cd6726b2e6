/*
 * Lists the configured processes and shows, for the selected one, its effective task sequence.
 * That sequence is the base tasks from the manager service with stored task changes laid over
 * them: insert first, last, before or after, or disable. The wrapper properties read through the
 * current selection, and a selection change re-raises their notifications. Task commands either
 * write a change directly or, for insertions, open a task picker through ExtensionHelper and
 * finish in a callback. Each path that alters changes ends by rebuilding Tasks.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;

using System.Windows;
using Manager.Models;
using Manager.UIModels;
using Manager.Properties;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.BE;

namespace Manager.ViewModels
{
    public class ProcessViewModel : FilterableWorkspaceViewModel
    {
        /// <summary>
        /// The process and task captured when an insert command starts. The picker callback reads
        /// these instead of the live selection, so the change goes to what was selected when the
        /// command ran. tempSelectedTask is only set by the before and after commands, so a first
        /// or last insertion sees whatever an earlier command left there, or null.
        /// </summary>
        private ProcessUIModel tempProcess;
        private TaskInfo tempSelectedTask;

        public ProcessUIModel SelectedProcess
        {
            get { return SelectedItem as ProcessUIModel; }
            set { SelectedItem = value; }
        }

        public ProcessViewModel()
        {

            // Insert first and insert last have no can-execute check, so they stay enabled even
            // with no task selected. The other task commands depend on SelectedTask.
            InsertFirstTaskCommand = new BasicCommand(OnInsertFirstTask);
            InsertLastTaskCommand = new BasicCommand(OnInsertLastTask);
            DisableTaskCommand = new BasicCommand(OnDisableTask, CanExecuteDisableTask);
            InsertTaskBeforeCommand = new BasicCommand(OnInsertTaskBefore, CanExecuteTask);
            InsertTaskAfterCommand = new BasicCommand(OnInsertTaskAfter, CanExecuteTask);
            DeleteTaskChangeCommand = new BasicCommand(OnDeleteTaskChange, CanExecuteDelete);
            LoadDataList();
        }

        #region implementation of abstract methods

        protected override void LoadDataList()
        {
            // Only rows with a null MethodName are taken as processes. They are wrapped in UI
            // models and sorted by assembly name before being exposed as a collection view.
            var dataList = ModelRepository.GetList<ProcessData>(item => item.MethodName == null)
                                                 .Select(process => new ProcessUIModel(process))
                                                 .OrderBy(item => item.AssemblyName).ToList();
            DataList = new System.Windows.Data.ListCollectionView(dataList);
        }

        protected override void AddNewEntityBase()
        {
            base.AddNewEntityBase();

            var headerText = LocalisationProvider.GetLocalisedText("Configurar un proceso");
            var workspaceItemModel = new WorkspaceItemModel() { DisplayName = headerText };

            var workspaceViewModel = new ModelMntoWorkspace(workspaceItemModel) { ParentWorkspace = this, ContentViewModel = new ProcessConfigViewModel(this) };
            workspaceViewModel.ShowWorkspace();
        }

        public override bool CanExecuteAddCommand()
        {
            // Adding is allowed only on the tab whose Tag is null. Any tagged tab, such as the
            // task tab recognised by LazyLoadInternal, turns it off; deleting follows the same
            // rule below.
            bool result = base.CanExecuteAddCommand();
            if (result)
            {
                if (SelectedTabItem.Tag != null)
                {
                    result = false;
                }
            }
            return result;
        }

        public override bool CanExecuteDeleteCommand()
        {
            bool result = base.CanExecuteDeleteCommand();
            if (result)
            {
                if (SelectedTabItem.Tag != null)
                {
                    result = false;
                }
            }
            return result;
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Processes);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            var filterableProperties = GetFilterableProperties();
            Filter = FilterMachine.CompileFilterLambda(typeof(ProcessUIModel), filterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string>
                       {
                           "ProcessID",
                           "ClassFullName",
                           "AssemblyName"
                       };
        }

        protected override void OnSelectedItemChanged()
        {
            // The wrapper properties below hold no state of their own, so each must be
            // re-announced here or bound views keep showing the previous process.
            base.OnSelectedItemChanged();
            OnPropertyChanged(() => ProcessID);
            OnPropertyChanged(() => AssemblyName);
            OnPropertyChanged(() => ClassFullName);
            OnPropertyChanged(() => Disabled);
            OnPropertyChanged(() => IsOverriden);
            OnPropertyChanged(() => OriginalClassFullName);
            OnPropertyChanged(() => OriginalAssemblyName);
            OnPropertyChanged(() => IsNew);
            OnPropertyChanged(() => SelectedItem);
            OnPropertyChanged(() => SelectedProcess);
        }

        #endregion

        #region properties

        /// <summary>
        /// Each wrapper returns an empty string or false when nothing is selected, and its setter
        /// does nothing in that case.
        /// </summary>
        public string ProcessID
        {
            get { return SelectedProcess == null ? string.Empty : SelectedProcess.ProcessID; }
            set { if (SelectedProcess != null)SelectedProcess.ProcessID = value; }
        }

        public string AssemblyName
        {
            get { return SelectedProcess == null ? string.Empty : SelectedProcess.AssemblyName; }
            set { if (SelectedProcess != null)SelectedProcess.AssemblyName = value; }
        }

        public string ClassFullName
        {
            get { return SelectedProcess == null ? string.Empty : SelectedProcess.ClassFullName; }
            set { if (SelectedProcess != null)SelectedProcess.ClassFullName = value; }
        }

        public string OriginalClassFullName
        {
            get { return SelectedProcess == null ? string.Empty : SelectedProcess.OriginalClassFullName; }
            set { if (SelectedProcess != null)SelectedProcess.ClassFullName = value; }
        }

        public string OriginalAssemblyName
        {
            get { return SelectedProcess == null ? string.Empty : SelectedProcess.OriginalAssemblyName; }
            set { if (SelectedProcess != null)SelectedProcess.AssemblyName = value; }
        }

        public bool Disabled
        {
            get { return SelectedProcess != null && SelectedProcess.Disabled; }
            set { if (SelectedProcess != null)SelectedProcess.Disabled = value; }
        }

        public bool IsNew
        {
            get { return SelectedProcess != null && SelectedProcess.IsNew; }
        }

        public bool IsOverriden
        {
            get { return SelectedProcess != null && SelectedProcess.IsOverriden; }
        }

        private List<TaskInfo> _tasks;
        /// <summary>
        /// Tasks raises its notification only on assignment, so a rebuild has to assign a new list;
        /// editing this one in place would not notify.
        /// </summary>
        public List<TaskInfo> Tasks
        {
            get { return _tasks; }
            set
            {
                _tasks = value;
                OnPropertyChanged(() => Tasks);
            }
        }

        private TaskInfo _selectedTask;
        /// <summary>
        /// SelectedTask raises no change notification; the can-execute checks below read it
        /// directly.
        /// </summary>
        public TaskInfo SelectedTask
        {
            get { return _selectedTask; }
            set { _selectedTask = value; }
        }
        #endregion

        /// <summary>
        /// The task list is built lazily, only when a process is selected and the active tab's Tag
        /// is the ProcessUIModel type. Other tabs leave Tasks unchanged.
        /// </summary>
        protected override void LazyLoadInternal()
        {
            if (SelectedProcess == null)
                return;
            if (SelectedTabItem == null)
                return;
            var tabItemType = SelectedTabItem.Tag as Type;
            if (tabItemType == typeof(ProcessUIModel))
            {
                Tasks = BuildTaskList(SelectedProcess);
            }
        }

        private List<TaskInfo> BuildTaskList(ProcessUIModel data)
        {
            var Data = data;
            // The definition sent to the service carries the class, the assembly and a process
            // type derived from the ID. When the ID contains the process delimiter, only the part
            // before it is sent as the name, while the change records below are still matched on
            // the full ID.
            var processDefinitionInfo = new ProcessDefinitionInfo
            {
                FullName = Data.ClassFullName,
                AssemblyName = Data.AssemblyName,
                Name = Data.ProcessID
            };
            processDefinitionInfo.ProcessType = ExtensionHelper.GetProcessTypeFormProcessId(Data.ProcessID);
            if (Data.ProcessID.Contains(ExtensionHelper.processDelimiter))
            {
                processDefinitionInfo.Name = processDefinitionInfo.Name.Split(ExtensionHelper.processDelimiter)[0];
            }
            var srv = new ManagerService();
            var tasksInfo = srv.GetProcessTasks(processDefinitionInfo);

            // Changes are taken in RelativeOrder, which fixes the order in which both passes below
            // apply them.
            var changes = ModelRepository.GetList<ProcessTaskChange>(ptc => ptc.ProcessID.Equals(Data.ProcessID))
                .OrderBy(ptc=>ptc.RelativeOrder).ToList();

            // This first pass handles changes anchored on the process itself; iterating a copy
            // lets matched entries be removed from changes. Every InsertFirst goes to index 0, so
            // later changes end up ahead: A (order 1) then B (order 2) yields B, A, then the base
            // tasks. InsertLast keeps the order. A process-anchored change of any other type is
            // removed without effect.
            foreach (var change in changes.ToArray())
            {
                if (change.RelativeTaskID == Data.ProcessID)
                {
                    var t = new TaskInfo { TaskID = change.TaskID, ChangeType = (TaskChangeType)change.ChangeType };
                    if (change.ChangeType == (int)TaskChangeType.InsertFirst)
                    {
                        tasksInfo.Insert(0, t);
                    }
                    else if (change.ChangeType == (int)TaskChangeType.InsertLast)
                    {
                        tasksInfo.Add(t);
                    }
                    changes.Remove(change);
                }
            }

            // The second pass repeats sweeps, applying each change whose anchor task is already in
            // the list, so inserted tasks can anchor later changes. Example: Y InsertAfter X
            // precedes X InsertAfter T1 in order; sweep one skips Y and puts X after T1, and sweep
            // two puts Y after X. A sweep that removes nothing ends the loop. Changes whose
            // anchors never appear are then dropped.
            var remainingChanges = changes.ToArray();
            while (changes.Count > 0)
            {
                var remainingChangesCount = changes.Count;
                remainingChanges = changes.ToArray();
                for (int i = 0; i < remainingChanges.Length; i++)
                {
                    ProcessTaskChange change = remainingChanges[i];
                    // When several entries share a task ID, the first one in the list is the
                    // anchor.
                    TaskInfo taskRefinfo = tasksInfo.Where(t => (t.TaskID == change.RelativeTaskID)).FirstOrDefault();
                    if (taskRefinfo != null)
                    {
                        // A disable change inserts nothing; it only marks the anchor task, and the
                        // Disable lookup in OnDeleteTaskChange relies on that.
                        if (change.ChangeType == (int)TaskChangeType.Disable)
                        {
                            taskRefinfo.ChangeType = TaskChangeType.Disable;
                        }
                        if (change.ChangeType == (int)TaskChangeType.InsertBefore)
                        {
                            // Inserting at the anchor's index pushes the anchor down one place, so
                            // the new task sits directly before it. InsertAfter uses index + 1, so
                            // repeated InsertAfter on one anchor puts later changes nearer the
                            // anchor.
                            tasksInfo.Insert(tasksInfo.IndexOf(taskRefinfo),
                                                new TaskInfo
                                                {
                                                    TaskID = change.TaskID,
                                                    ChangeType = TaskChangeType.InsertBefore,
                                                    RelativeTaskID = change.RelativeTaskID
                                                }
                                            );
                        }

                        if (change.ChangeType == (int)TaskChangeType.InsertAfter)
                        {
                            tasksInfo.Insert(tasksInfo.IndexOf(taskRefinfo) + 1,
                                                new TaskInfo
                                                {
                                                    TaskID = change.TaskID,
                                                    ChangeType = TaskChangeType.InsertAfter,
                                                    RelativeTaskID = change.RelativeTaskID
                                                }
                                            );
                        }
                        changes.Remove(change);
                    }
                }
                if (remainingChangesCount == changes.Count)
                {
                    break;
                }
            }
            return tasksInfo;
        }

        protected override void DeleteCurrentSelectedItem()
        {
            // Deletion is refused with a warning while any ProcessData row names this process as
            // its AfterTask or BeforeTask; otherwise the base class deletes it.
            var data = SelectedProcess;
            if (data == null)
                return;
            var pendingChanges = ModelRepository.GetList<ProcessData>(item => item.AfterTask == SelectedProcess.ProcessID || item.BeforeTask == SelectedProcess.ProcessID);
            if (pendingChanges != null && pendingChanges.Count() > 0)
            {
                MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.ProcessDeleteWarning), LocalisationProvider.GetLocalisedText(TextResources.Delete) + " " + data.ProcessID, MessageBoxButton.OK, MessageBoxImage.Warning);
                return;
            }
            base.DeleteCurrentSelectedItem();
        }

        #region DisableTask command
        public BasicCommand DisableTaskCommand { get; private set; }

        public BasicCommand InsertFirstTaskCommand { get; private set; }

        public BasicCommand InsertTaskAfterCommand { get; private set; }

        public BasicCommand InsertTaskBeforeCommand { get; private set; }

        public BasicCommand InsertLastTaskCommand { get; private set; }

        public BasicCommand DeleteTaskChangeCommand { get; private set; }

        /// <summary>
        /// Disable is offered only for tasks without a change, and deleting a change only for tasks
        /// that carry one. A base task therefore can't have a change deleted, and a changed task
        /// can't be disabled again.
        /// </summary>
        private bool CanExecuteDisableTask(object arg)
        {
            if (SelectedTask != null)
                return !SelectedTask.ChangeType.HasValue;
            return false;
        }
        private bool CanExecuteDelete(object arg)
        {
            if (SelectedTask != null)
                return SelectedTask.ChangeType.HasValue;
            return false;
        }

        private bool CanExecuteTask(object arg)
        {
            return SelectedTask != null;
        }

        private void OnDeleteTaskChange(object data)
        {
            if (SelectedTask != null && SelectedTask.ChangeType.HasValue)
            {
                ProcessTaskChange taskChange;
                // A first or last insertion is found by process, change type and inserted task.
                if (SelectedTask.ChangeType == TaskChangeType.InsertFirst || SelectedTask.ChangeType == TaskChangeType.InsertLast)
                {
                    taskChange = ModelRepository.GetModel<ProcessTaskChange>(ptc => ptc.ProcessID == SelectedProcess.ProcessID && ptc.ChangeType == (int)SelectedTask.ChangeType.Value && ptc.TaskID == SelectedTask.TaskID);
                }
                else if (SelectedTask.ChangeType == TaskChangeType.Disable)
                {
                    // A disabled entry in the list is the anchor task itself, so its TaskID is
                    // matched against the record's RelativeTaskID.
                    taskChange = ModelRepository.GetModel<ProcessTaskChange>(ptc => ptc.ProcessID == SelectedProcess.ProcessID && ptc.ChangeType == (int)SelectedTask.ChangeType.Value && ptc.RelativeTaskID == SelectedTask.TaskID);
                }
                else
                {
                    // Before and after changes are matched on both the anchor and the inserted
                    // task.
                    taskChange = ModelRepository.GetModel<ProcessTaskChange>(ptc => ptc.ProcessID == SelectedProcess.ProcessID && ptc.ChangeType == (int)SelectedTask.ChangeType.Value && ptc.RelativeTaskID == SelectedTask.RelativeTaskID && ptc.TaskID == SelectedTask.TaskID);
                }
                if (taskChange != null)
                {
                    // Changes anchored on the task this change inserted would lose their anchor.
                    // More than one blocks the delete. Exactly one takes over the deleted change's
                    // type and anchor: with X InsertAfter T1 and Y InsertBefore X, deleting X
                    // leaves Y InsertAfter T1.
                    var pendingChanges = ModelRepository.GetList<ProcessTaskChange>(ptc => ptc.ProcessID == SelectedProcess.ProcessID && ptc.RelativeTaskID == taskChange.TaskID).ToList();

                    if (pendingChanges.Count > 1)
                    {
                        MessageBox.Show("No se puede eliminar el cambio en la lista de tareas porque tiene cambios relacionados.");
                        return;
                    }
                    if (pendingChanges.Count == 1)
                    {
                        var pendingChange = pendingChanges[0];
                        pendingChange.ChangeType = taskChange.ChangeType;
                        pendingChange.RelativeTaskID = taskChange.RelativeTaskID;
                    }
                    // After removal, other views are notified and the task list is rebuilt from
                    // the remaining changes.
                    ModelRepository.DeleteModel(taskChange);
                    AppManager.NotifyDataChanged();
                    Tasks = BuildTaskList(SelectedProcess);
                }
            }
        }

        private void OnInsertLastTask(object data)
        {
            // Insert commands only record context and open the picker. The change is written by
            // the callback passed to SelectTask, which receives the chosen task.
            tempProcess = SelectedProcess;
            ExtensionHelper.SelectTask(InsertLastTask, this);
        }

        private void OnInsertTaskAfter(object data)
        {
            tempSelectedTask = SelectedTask;
            tempProcess = SelectedProcess;
            ExtensionHelper.SelectTask(InsertTaskAfter, this);
        }

        private void OnDisableTask(object data)
        {
            if (SelectedTask != null)
            {
                // ExtensionHelper writes the disable change for the selected process's data, and
                // the rebuild then shows the task marked.
                ExtensionHelper.DisableTask(SelectedProcess.Data, SelectedTask);
                Tasks = BuildTaskList(SelectedProcess);
            }
        }

        private void OnInsertFirstTask(object data)
        {
            tempProcess = SelectedProcess;
            ExtensionHelper.SelectTask(InsertFirstTask, this);
        }

        private void OnInsertTaskBefore(object data)
        {
            tempSelectedTask = SelectedTask;
            tempProcess = SelectedProcess;
            ExtensionHelper.SelectTask(InsertTaskBefore, this);
        }

        private void InsertTaskBefore(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertBefore);
        }

        private void InsertTaskAfter(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertAfter);
        }

        private void InsertFirstTask(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertFirst);
        }

        private void InsertLastTask(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertLast);
        }

        private void InsertTask(ProcessData taskInfo, TaskChangeType changeType)
        {
            // SelectedTask is restored from the captured value before it serves as the anchor. The
            // change is written for the captured process, which is then reselected so the rebuild
            // shows its tasks.
            SelectedTask = tempSelectedTask;
            var data = tempProcess.Data;
            ExtensionHelper.InsertTaskChange(data, taskInfo, changeType, SelectedTask);
            SelectedProcess = tempProcess;
            Tasks = BuildTaskList(SelectedProcess);
        }
        #endregion
    }
}
