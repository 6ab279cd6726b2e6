/*
 * Workspace content for configuring one task of a chosen assembly. ManagerService supplies the
 * assembly list at construction, picking an assembly loads its tasks sorted by ProcessID, and the
 * header search box narrows that list by ProcessID. Once a task is selected, it can be disabled
 * directly. Otherwise another task can be picked in a SelectTaskViewModel workspace, whose
 * callback either redirects the selected task to the picked one's implementation or makes the
 * picked one its before or after task. Every action edits the repository copy of the task,
 * refreshes the parent workspace, notifies the application and closes this workspace.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Input;
using Manager.Models;
using Manager.Properties;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    internal class TaskConfigViewModel : FilterableWorkspaceViewModel, IHeaderContainerWorkspaceContent
    {
        private readonly HeaderDetailFilterViewModel _headerFilter;
        /// <summary>
        /// Parent list that is refreshed after each change; when it is null, only the application
        /// notification is sent.
        /// </summary>
        private readonly FilterableWorkspaceViewModel _taskWorkspace;
        private ProcessData _selectedTask;
        private string _selectedAsssembly;
        private List<ProcessData> _tasksList;
        /// <summary>
        /// Search filter over ProcessID; it is compiled on the first non-empty search and reused
        /// afterwards with new text.
        /// </summary>
        private IFilterMachine _filterMachine;

        public ProcessData SelectedTask
        {
            get { return _selectedTask; }
            set 
            { 
                _selectedTask = value;
                // The notification name is taken from SelectTaskViewModel's property of the same
                // name.
                OnPropertyChanged<SelectTaskViewModel>(v => v.SelectedTask);
            }
        }

        public string SelectedAsssembly
        {
            get { return _selectedAsssembly; }
            set
            {
                _selectedAsssembly = value;
                // Changing the assembly reloads its tasks from the service unfiltered, whatever
                // the header search text holds.
                TaskList = GetTasks(_selectedAsssembly);
            }
        }
        
        public List<string> AssemblyList { get; private set; }

        public List<ProcessData> TaskList
        {
            get { return _tasksList; }
            set { 
                _tasksList = value;
                OnPropertyChanged<SelectTaskViewModel>(v => v.TaskList);
            }
        }

        public ICommand DisableTaskCommand { get; private set; }
        public ICommand ChangeTaskCommand { get; private set; }
        public ICommand SetBeforeTaskCommand { get; private set; }
        public ICommand SetAfterTaskCommand { get; private set; }


        public TaskConfigViewModel(FilterableWorkspaceViewModel taskWorkspace)
        {
            _taskWorkspace = taskWorkspace;
            _headerFilter = new HeaderDetailFilterViewModel();
            _headerFilter.SearchTextChanged += OnSearchTextChanged;
            // Enablers
            var configPanelEnabler = new Func<object, bool>(obj => SelectedTask != null);

            // All four commands share one predicate, so none of them can run until a task is
            // selected.
            DisableTaskCommand = new BasicCommand(OnDisableTask, configPanelEnabler);
            ChangeTaskCommand = new BasicCommand(OnChangeTask, configPanelEnabler);
            SetBeforeTaskCommand = new BasicCommand(OnSetBeforeTask, configPanelEnabler);
            SetAfterTaskCommand = new BasicCommand(OnSetAfterTask, configPanelEnabler);

            BuildAssemblyList();
        }

        //--------------------------------------------------------------------------------------
        private void OnDisableTask(object data)
        {
            // Edits go to the task's repository entry, and this instance is registered first if
            // the repository has none, so the parent list sees the change.
            ProcessData processToModify = GetRepositoryProcessData(SelectedTask);
            processToModify.Disabled = true;

            AddToParentAndClose();
        }

        //--------------------------------------------------------------------------------------
        private void OnSetBeforeTask(object data)
        {
            // The selection workspace later calls SetBeforeTask with the task the user picks;
            // SelectedTask is read when that callback runs, not now.
            SelectTask(SetBeforeTask);
        }

        //--------------------------------------------------------------------------------------
        private void OnChangeTask(object data)
        {
            SelectTask(ChangeTask);
        }

        //--------------------------------------------------------------------------------------
        private void BuildAssemblyList()
        {
            var managerService = new ManagerService();
            AssemblyList = managerService.GetAssembliesWithProcess();
        }

        //--------------------------------------------------------------------------------------
        private void ChangeTask(ProcessData processData)
        {
            ProcessData processToModify = GetRepositoryProcessData(SelectedTask);
            // The selected task keeps its own ProcessID but takes the picked task's assembly,
            // class and method as overrides.
            processToModify.OverrideAssemblyName = processData.AssemblyName;
            processToModify.OverrideClassFullName = processData.ClassFullName;
            processToModify.OverrideMethodName = processData.MethodName;

            AddToParentAndClose();
        }

        //--------------------------------------------------------------------------------------
        private void SetBeforeTask(ProcessData processData)
        {
            ProcessData currentProcess = GetRepositoryProcessData(SelectedTask);
            // The result is unused; the call makes sure the picked task also has a repository
            // entry before its ProcessID is referenced.
            GetRepositoryProcessData(processData);
            currentProcess.BeforeTask = processData.ProcessID;

            AddToParentAndClose();
        }

        //--------------------------------------------------------------------------------------
        private void OnSetAfterTask(object data)
        {
            SelectTask(SetAfterTask);
        }

        //--------------------------------------------------------------------------------------
        private void SetAfterTask(ProcessData processData)
        {
            ProcessData currentProcess = GetRepositoryProcessData(SelectedTask);
            // As in SetBeforeTask, the picked task is registered in the repository before its
            // ProcessID is stored.
            GetRepositoryProcessData(processData);
            currentProcess.AfterTask = processData.ProcessID;

            AddToParentAndClose();
        }

        //--------------------------------------------------------------------------------------
        private void SelectTask(Action<ProcessData> selectedTaskAction)
        {
            var model = new WorkspaceItemModel
            {
                Id = Guid.NewGuid(),
                DisplayName = "Selección de tarea"
            };

            // The selection workspace is parented to the host workspace held in Workspace, not to
            // this view model.
            var selectWorkspace = new ModelMntoWorkspace(model)
            {
                ParentWorkspace = this.Workspace,
                ContentViewModel = new SelectTaskViewModel(selectedTaskAction, null)
            };

            selectWorkspace.ShowWorkspace();
        }

        //--------------------------------------------------------------------------------------
        private List<ProcessData> GetTasks(string assemblyName)
        {
            var managerService = new ManagerService();
            List<ProcessData> processes = managerService.GetAssemblyTasks(assemblyName, null);
            // string.CompareTo is culture-sensitive, so the order follows the current culture
            // rather than ordinal code points.
            processes.Sort((p1,p2)=>p1.ProcessID.CompareTo(p2.ProcessID));
            return processes;
        }

        //--------------------------------------------------------------------------------------
        private ProcessData GetRepositoryProcessData(ProcessData taskInfo)
        {
            // The lookup is by ProcessID only. When nothing matches, the given instance itself is
            // added, so later edits change that same object.
            ProcessData processData = ModelRepository.GetModel<ProcessData>(pd => pd.ProcessID == taskInfo.ProcessID);
            if (processData == null)
            {
                processData = taskInfo;
                ModelRepository.AddModel(processData);
            }

            return processData;
        }

        //--------------------------------------------------------------------------------------
        private void AddToParentAndClose()
        {
            // The parent list is refreshed before the application is notified, so it shows the
            // edit; then this workspace closes.
            if (_taskWorkspace != null)
                _taskWorkspace.RefreshView();

            AppManager.NotifyDataChanged();

            CloseWorkspace();
        }

        //--------------------------------------------------------------------------------------
        public override bool CanExecuteAddCommand()
        {
            // This workspace only edits existing tasks, so the add and delete commands are always
            // disabled.
            return false;
        }

        //--------------------------------------------------------------------------------------
        public override bool CanExecuteDeleteCommand()
        {
            return false;
        }

        //--------------------------------------------------------------------------------------
        public object HeaderContent
        {
            // Exposed to the header container so that the search box is shown above this content;
            // the constructor wires its SearchTextChanged event.
            get { return _headerFilter; }
        }

        //--------------------------------------------------------------------------------------
        public WorkspaceViewModel Workspace
        {
            // Set by the hosting workspace; SelectTask uses it as the parent of the selection
            // workspace.
            get; set;
        }

        //--------------------------------------------------------------------------------------
        private void OnSearchTextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(_headerFilter.SearchText))
            {
                // An empty search restores the full task list of the current assembly.
                TaskList = GetTasks(SelectedAsssembly);
            }
            else
            {
                if (_filterMachine == null)
                {
                    _filterMachine = FilterMachine.CompileSearchLambda(typeof (ProcessData), PropertyNameHelper.GetPropertyName<ProcessData>(pd=>pd.ProcessID));
                }
                _filterMachine.FilterText = _headerFilter.SearchText;

                // Every change of the search text fetches the tasks from the service again before
                // filtering, so the filter always runs over the current service list.
                List<ProcessData> taskList = GetTasks(SelectedAsssembly);
                TaskList = taskList.Where(pd => _filterMachine.FilterResult(pd)).ToList();                
            }
        }
    }
}
