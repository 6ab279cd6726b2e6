/*
 * Lets the user change how business processes run. The user picks an assembly, then one of its
 * processes, then optionally one of that process's tasks. Picking an assembly reloads the process
 * list, and picking a process reloads the task list. A second assembly and process pair picks a
 * replacement class for the selected process. Each change command finds or creates the ProcessData
 * record for the selected process, alters it, refreshes the parent view if the record is new,
 * signals the application that data changed and closes the workspace. The header search box
 * narrows the process list by full name.
 */
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Input;
using Manager.Models;
using Manager.Properties;

namespace Manager.ViewModels
{
    /// <summary>
    /// Workspace content that edits one process's configuration and supplies a search filter as its
    /// header content.
    /// </summary>
    internal class ProcessConfigViewModel : FilterableWorkspaceViewModel, IHeaderContainerWorkspaceContent
    {
        // Reference to the Header/Detail filter ViewModel.
        private readonly HeaderDetailFilterViewModel _headerFilter;

        // The parent container for this ViewModel.
        private readonly ProcessViewModel _parentWorkSpace;

        // A single Assembly selection.
        private string _selectedAsssembly;

	    // Contains a list of Processes derived of the currently selected assembly.
	    private List<ProcessDefinitionInfo> _processList;

	    // A single Process selection.
	    private ProcessDefinitionInfo _selectedProcess;

	    // Contains a list of the selected process tasks.
	    private List<TaskInfo> _tasksList;

	    // A single Task selection.
	    private TaskInfo _selectedTask;

        // A single Assembly selection.
        private string _newSelectedAsssembly;

        // Contains a list of Processes derived of the currently selected assembly.
        private List<ProcessDefinitionInfo> _newProcessList;

        // A single Process selection.
        private ProcessDefinitionInfo _newSelectedProcess;

		// Filter machine
		private IFilterMachine _filterMachine;

        /// <summary>
        /// Subscribes to the header's search event, builds commands whose availability depends on
        /// the current selections, and loads the assembly list.
        /// </summary>
        public ProcessConfigViewModel(ProcessViewModel parentWorkSpace)
        {
            _parentWorkSpace = parentWorkSpace;

            _headerFilter = new HeaderDetailFilterViewModel();
            _headerFilter.SearchTextChanged += OnSearchTextChanged;

	        // This one predicate gates the change, disable, insert-first and insert-last commands,
	        // so they are available as soon as a process is selected, even with no task selected.
	        Func<object, bool> isProcessSelected = obj => SelectedProcess != null;
            ChangeProcessCommand = new BasicCommand(OnChangeProcess, isProcessSelected);
            DisableProcessCommand = new BasicCommand(OnDisableProcess, isProcessSelected);
            // Saving needs a replacement process; the handler also checks that a process is
            // selected.
            SaveChangesCommand = new BasicCommand(OnSaveChanges, obj => NewSelectedProcess != null);

            InsertFirstTaskCommand = new BasicCommand(OnInsertFirstTask, isProcessSelected);
            InsertLastTaskCommand = new BasicCommand(OnInsertLastTask, isProcessSelected);
            // Insert-before and insert-after need an anchor task, so they depend on the task
            // selection rather than the process selection.
            Func<object, bool> isTaskSelected = obj => SelectedTask != null;
            DisableTaskCommand = new BasicCommand(OnDisableTask, isTaskSelected);
            InsertTaskBeforeCommand = new BasicCommand(OnInsertTaskBefore, isTaskSelected);
            InsertTaskAfterCommand = new BasicCommand(OnInsertTaskAfter, isTaskSelected);

            // The assembly list is fetched only once, here in the constructor.
            BuildAssemblyList();
        }

        public List<string> AssemblyList
        {
            get;
            private set;
        }

        /// <summary>
        /// Setting this reloads ProcessList including entity-based processes; no change
        /// notification is raised for this property itself, and SelectedProcess is left as it was.
        /// </summary>
        public string SelectedAsssembly
        {
            get
            {
                return _selectedAsssembly;
            }
            set
            {
                _selectedAsssembly = value;
                ProcessList = GetProcesses(_selectedAsssembly, true);
            }
        }

	    public List<ProcessDefinitionInfo> ProcessList
	    {
		    get
		    {
			    return _processList;
		    }
		    set
		    {
			    _processList = value;

			    OnPropertyChanged<ProcessConfigViewModel>(pl => pl.ProcessList);
		    }
	    }

	    /// <summary>
	    /// Setting this fetches the tasks of the new process into TasksList; no notification is
	    /// raised for SelectedProcess itself.
	    /// </summary>
	    public ProcessDefinitionInfo SelectedProcess
        {
            get
            {
		        return _selectedProcess;
            }
            set
            {
		        _selectedProcess = value;
		        TasksList = GetTasks(_selectedProcess);
            }
        }

	    public List<TaskInfo> TasksList
	    {
		    get
		    {
			    return _tasksList;
		    }
		    set
		    {
			    _tasksList = value;
			    OnPropertyChanged<ProcessConfigViewModel>(pl => pl.TasksList);
		    }
	    }

	    public TaskInfo SelectedTask
        {
            get
            {
                return _selectedTask;
		    }
            set
            {
			    _selectedTask = value;

			    OnPropertyChanged<ProcessConfigViewModel>(pl => pl.SelectedTask);
		    }
	    }

        /// <summary>
        /// Replacement candidates are loaded with alsoEntities set to false, so entity-based
        /// processes cannot be picked as the override.
        /// </summary>
        public string NewSelectedAsssembly
        {
            get
            {
                return _newSelectedAsssembly;
            }
            set
            {
                _newSelectedAsssembly = value;
                NewProcessList = GetProcesses(_newSelectedAsssembly, false);
            }
        }

        public List<ProcessDefinitionInfo> NewProcessList
        {
            get
            {
                return _newProcessList;
            }
            set
            {
                _newProcessList = value;

                OnPropertyChanged<ProcessConfigViewModel>(pl => pl.NewProcessList);
            }
        }

        /// <summary>
        /// No change notification is raised; SaveChangesCommand's availability reads this value.
        /// </summary>
        public ProcessDefinitionInfo NewSelectedProcess
        {
            get
            {
                return _newSelectedProcess;
            }
            set
            {
                _newSelectedProcess = value;
            }
        }

        public ICommand ChangeProcessCommand
        {
            get;
            private set;
        }

        private void OnChangeProcess(object data)
        {
        }

        public ICommand DisableProcessCommand
        {
            get;
            private set;
        }

        /// <summary>
        /// Disabling sets a flag on the process's ProcessData record; the process definition itself
        /// is left untouched.
        /// </summary>
        private void OnDisableProcess(object data)
        {
            if (SelectedProcess != null)
            {
                var result = GetProcessData(SelectedProcess);
                var processData = result.ProcessData;
                processData.Disabled = true;

                AddToParentAndClose(result);
            }
	    }

        public ICommand SaveChangesCommand
        {
            get;
            private set;
        }

        /// <summary>
        /// The replacement's assembly and full class name go into the override fields. A newly
        /// created record still keeps the original AssemblyName and ClassFullName set by
        /// GetProcessData.
        /// </summary>
        private void OnSaveChanges(object data)
        {
            if (SelectedProcess != null && NewSelectedProcess != null)
            {
                var result = GetProcessData(SelectedProcess);
                var processData = result.ProcessData;
                processData.OverrideAssemblyName = NewSelectedProcess.AssemblyName;
                processData.OverrideClassFullName = NewSelectedProcess.FullName;

                AddToParentAndClose(result);
            }
        }

        public ICommand DisableTaskCommand
        {
            get;
            private set;
        }

        /// <summary>
        /// The task is disabled by recording the change on the selected process's ProcessData
        /// through ExtensionHelper.
        /// </summary>
        private void OnDisableTask(object data)
        {
            if (SelectedTask != null)
            {
                var result = GetProcessData(SelectedProcess);

                ExtensionHelper.DisableTask(result.ProcessData, SelectedTask);

                AddToParentAndClose(result);
            }
        }

        public ICommand InsertFirstTaskCommand
        {
            get;
            private set;
        }

        private void OnInsertFirstTask(object data)
        {
            // InsertFirstTask is handed over as the callback that receives the picked task as
            // ProcessData, together with the Workspace property.
            ExtensionHelper.SelectTask(InsertFirstTask, Workspace);
        }

        private void InsertFirstTask(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertFirst);
        }

        public ICommand InsertTaskBeforeCommand
        {
            get;
            private set;
        }

        private void OnInsertTaskBefore(object data)
        {
            ExtensionHelper.SelectTask(InsertTaskBefore, Workspace);
        }

        private void InsertTaskBefore(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertBefore);
        }

        public ICommand InsertTaskAfterCommand
        {
            get;
            private set;
        }

        private void OnInsertTaskAfter(object data)
        {
            ExtensionHelper.SelectTask(InsertTaskAfter, Workspace);
        }

        private void InsertTaskAfter(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertAfter);
        }

        public ICommand InsertLastTaskCommand
        {
            get;
            private set;
        }

        private void OnInsertLastTask(object data)
        {
            ExtensionHelper.SelectTask(InsertLastTask, Workspace);
        }

        private void InsertLastTask(ProcessData taskInfo)
        {
            InsertTask(taskInfo, TaskChangeType.InsertLast);
        }

        /// <summary>
        /// Shared by the four insert callbacks. SelectedTask is passed as the anchor for before and
        /// after, and it is also passed for first and last, where it may be null.
        /// </summary>
        private void InsertTask(ProcessData taskInfo, TaskChangeType changeType)
        {
            var result = GetProcessData(SelectedProcess);

            ExtensionHelper.InsertTaskChange(result.ProcessData, taskInfo, changeType, SelectedTask);

            AddToParentAndClose(result);
        }

        /// <summary>
        /// Processes are not added here; changes come only through this view's commands.
        /// </summary>
        public override bool CanExecuteAddCommand()
        {
            return false;
        }

        /// <summary>
        /// Deletion is likewise unavailable in this view.
        /// </summary>
        public override bool CanExecuteDeleteCommand()
        {
            return false;
        }

	    protected override void InitialiseHeader()
        {
            base.InitialiseHeader();

            // The header text is set after the base initialisation, so it replaces whatever the
            // base assigned.
            Header = LocalisationProvider.GetLocalisedText(TextResources.Process);
        }

        /// <summary>
        /// Builds the record key. For entity processes, '+' and the entity operation name are
        /// appended: a process named "Customer" of type EntityUpdate gives "Customer+Update". Other
        /// types use the bare name. An existing record is reused; otherwise a new one is created
        /// with the process's own assembly and class, and AddToCollection marks it as new.
        /// </summary>
        private GetProcessDataResult GetProcessData(ProcessDefinitionInfo processInfo)
        {
            var result = new GetProcessDataResult();

            const char divider = '+';
            string processId = processInfo.Name;

            if (processInfo.ProcessType == ProcessType.EntityAddnew)
            {
                processId += divider + EntityProcess.Addnew.ToString();
            }
            else if (processInfo.ProcessType == ProcessType.EntityValidate)
            {
                processId += divider + EntityProcess.Validate.ToString();
            }
            else if (processInfo.ProcessType == ProcessType.EntityUpdate)
            {
                processId += divider + EntityProcess.Update.ToString();
            }
            else if (processInfo.ProcessType == ProcessType.EntityDelete)
            {
                processId += divider + EntityProcess.Delete.ToString();
            }

            // A null result is treated as no stored record for this key.
            var processData = ModelRepository.GetModel<ProcessData>(
                pd => pd.ProcessID == processId);

            if (processData == null)
            {
                // The new model gets its identity and original class before any change is applied
                // by the calling command.
                processData = ModelRepository.GetNewModel<ProcessData>();
                processData.ProcessID = processId;
                processData.AssemblyName = processInfo.AssemblyName;
                processData.ClassFullName = processInfo.FullName;
                result.AddToCollection = true;
            }

            result.ProcessData = processData;

            return result;
        }

        /// <summary>
        /// RefreshView runs only for newly created records when a parent exists. NotifyDataChanged
        /// and CloseWorkspace run in every case, so each command ends this workspace.
        /// </summary>
        private void AddToParentAndClose(GetProcessDataResult processDataResult)
        {
            if (processDataResult.AddToCollection
                && _parentWorkSpace != null)
            {
                // Refresh the view to pickup any changes
                _parentWorkSpace.RefreshView();
            }

            AppManager.NotifyDataChanged();

            CloseWorkspace();
        }

	    /// <summary>
	    /// Returns all the BE Processes of the specified assembly.
	    /// </summary>
	    /// <param name="assemblyName">Name of the C# assembly.</param>
        /// <param name="alsoEntities">Set to true to return also Entity based Processes.</param>
	    private List<ProcessDefinitionInfo> GetProcesses(string assemblyName, bool alsoEntities)
	    {
		    // A new ManagerService is created for each query; none is kept between calls.
		    var manager = new ManagerService();
		    return manager.GetAssemblyProcesses(assemblyName, alsoEntities);
	    }

        /// <summary>
        /// Returns all the tasks of the specified process.
        /// </summary>
        /// <param name="processInfo">The process whose tasks are returned.</param>
	    private List<TaskInfo> GetTasks(ProcessDefinitionInfo processInfo)
	    {
		    // Task lists come from the service on each process selection, not from a cache.
		    var manager = new ManagerService();
		    return manager.GetProcessTasks(processInfo);
	    }

        private void BuildAssemblyList()
        {
            // The result replaces AssemblyList through its private setter, which raises no change
            // notification.
            var manager = new ManagerService();
            AssemblyList = manager.GetAssembliesWithProcess();
        }

        #region IHeaderContainerWorkspaceContent Members

        /// <summary>
        /// Gets the HeaderContent.
        /// </summary>
        public object HeaderContent
        {
            get { return _headerFilter; }
        }
        #endregion

        /// <summary>
        /// Supplied by the host and passed to SelectTask, so it should be set before any insert
        /// command runs.
        /// </summary>
        public WorkspaceViewModel Workspace
        {
            get;
            set;
        }

		#region Search

		/// <summary>
		/// Searches the ProcessDefinition list for filter text.
		/// </summary>
		private void OnSearchTextChanged(object sender, EventArgs e)
        {
            //search emtpy string > show all
            if (string.IsNullOrEmpty(_headerFilter.SearchText))
            {
                // Empty search text restores the full list straight from the service, including
                // entity processes.
                ProcessList = GetProcesses(SelectedAsssembly, true);
                return;
            }

            // Set-up result machine result predicate
			if (_filterMachine == null)
			{
                // The filter is compiled once on the first non-empty search, matching on FullName,
                // and reused afterwards with new filter text.
                _filterMachine =
                    FilterMachine.CompileSearchLambda(typeof(ProcessDefinitionInfo),
                                                      PropertyNameHelper.GetPropertyName
                                                      <ProcessDefinitionInfo>(pd => pd.FullName)
                        );
			}

			// Add the filter texts
			_filterMachine.FilterText = _headerFilter.SearchText;

			// Set filtered result
            List<ProcessDefinitionInfo> tmpList = GetProcesses(SelectedAsssembly, true);
			// Each search refetches the full list before filtering, so narrowing never compounds
			// on an earlier filtered result.
			ProcessList = tmpList.Where(pd => _filterMachine.FilterResult(pd)).ToList();
        }

		#endregion

        /// <summary>
        /// Pairs the found or created record with whether it was newly created, which
        /// AddToParentAndClose uses to decide on a refresh.
        /// </summary>
        private struct GetProcessDataResult
        {
            public ProcessData ProcessData;
            public bool AddToCollection;
        }
    }
}
