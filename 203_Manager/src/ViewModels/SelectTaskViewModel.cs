/*
 * Lets the user pick a process task from one assembly and hands the choice back through a
 * callback. The constructor wires the header search box, creates the select command and loads the
 * assembly names from ManagerService; choosing an assembly reloads TaskList with that assembly's
 * tasks of the configured type, sorted by ProcessID. Search text narrows the same service result
 * by a case-insensitive substring match on ProcessID. Selecting a task invokes the callback,
 * signals changed data and closes the workspace; adding and deleting are disabled and closing is
 * always allowed.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Manager.Models;
using System.Windows.Input;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq.Expressions;

namespace Manager.ViewModels
{
  internal class SelectTaskViewModel : WorkspaceViewModel, IHeaderContainerWorkspaceContent
  {
    private readonly HeaderDetailFilterViewModel _headerFilter;
    private readonly Action<ProcessData> _callBackAction;
    private readonly Type _taskDataType;
    private string _selectedAsssembly;
    private List<ProcessData> _tasksList;
    private ProcessData _selectedTask;

    public SelectTaskViewModel(Action<ProcessData> callBackAction, Type taskDataType)
    {
      _callBackAction = callBackAction;
      _taskDataType = taskDataType;
      _headerFilter = new HeaderDetailFilterViewModel();
      _headerFilter.SearchTextChanged += OnSearchTextChanged;
      // The command is enabled only while a task is selected, so the callback never receives a
      // task from a command run with no selection.
      SelectTaskCommand = new BasicCommand(OnSelectTask, obj => SelectedTask != null);
      // The view model acts as its own workspace, so OnSelectTask closes this view through
      // Workspace; assigning another workspace changes what gets closed.
      Workspace = this;
      BuildAssemblyList();
    }

    private void BuildAssemblyList()
    {
      ManagerService serv = new ManagerService();

      AssemblyList = serv.GetAssembliesWithProcess();
    }

    public List<string> AssemblyList { get; private set; }

    public string SelectedAsssembly
    {
      get { return _selectedAsssembly; }
      set
      {
        _selectedAsssembly = value;
        // Each assembly change reloads tasks from the service; TaskList's setter raises the change
        // notification.
        TaskList = GetTasks(_selectedAsssembly);
      }
    }

    public List<ProcessData> TaskList
    {
      get { return _tasksList; }
      set
      {
        _tasksList = value;
        this.OnPropertyChanged<SelectTaskViewModel>(v => v.TaskList);
      }
    }

    public ProcessData SelectedTask
    {
      get { return _selectedTask; }
      set
      {
        _selectedTask = value;
        this.OnPropertyChanged<SelectTaskViewModel>(v => v.SelectedTask);
      }
    }

    private void OnSearchTextChanged(object sender, EventArgs e)
    {
      // Empty search text restores the full, unfiltered list for the current assembly.
      if (String.IsNullOrEmpty(_headerFilter.SearchText))
      {
        TaskList = GetTasks(SelectedAsssembly);
        return;
      }
      string searchText = _headerFilter.SearchText.ToLower();
      // Both sides are lowercased, so "imp" matches a ProcessID such as "ImportData"; the list is
      // fetched from the service again on every change.
      TaskList = GetTasks(SelectedAsssembly).Where(pd => pd.ProcessID.ToLower().Contains(searchText)).ToList();
    }

    public ICommand SelectTaskCommand { get; private set; }

    private void OnSelectTask(object data)
    {
      if (_callBackAction != null)
      {
        // The callback is optional; the workspace still notifies and closes when none was given.
        _callBackAction.Invoke(SelectedTask);
      }
      AppManager.NotifyDataChanged();
      Workspace.CloseWorkspace();
    }

    private List<ProcessData> GetTasks(string assemblyName)
    {
      // Recuperamos los tasks.
      ManagerService serv = new ManagerService();
      List<ProcessData> tasks = serv.GetAssemblyTasks(assemblyName, _taskDataType);
      // Tasks are ordered by ProcessID using string.CompareTo, a culture-sensitive comparison.
      tasks.Sort(delegate(ProcessData p1, ProcessData p2)
               {
                 return p1.ProcessID.CompareTo(p2.ProcessID);
               });
      return tasks;
    }

    public override bool CanExecuteAddCommand()
    {
      return false;
    }

    public override bool CanExecuteDeleteCommand()
    {
      return false;
    }

    public override bool OnClosing()
    {
      return true;
    }

    #region IHeaderContainerWorkspaceContent Members

    public object HeaderContent
    {
      get { return _headerFilter; }
    }

    public WorkspaceViewModel Workspace { get; set; }

    #endregion
  }
}
