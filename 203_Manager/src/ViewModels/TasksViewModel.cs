/*
 * Workspace that lists the repository's ProcessData entries with a method name as TaskUIModel
 * items, ordered by assembly name. Each field of the selected task is mirrored as a property here,
 * so editors bind to this view model; a selection change re-raises all of them, and edits go
 * through NotifyDataChanged. Adding opens a TaskConfigViewModel workspace, which refreshes this
 * list when it finishes. Deletion is refused while another task or a ProcessTaskChange refers to
 * the selected ProcessID: the command checks the listed tasks, while the delete itself checks the
 * repository and lists the referencing IDs.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Windows.Data;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Linq;

namespace Manager.ViewModels
{
    public class TasksViewModel : FilterableWorkspaceViewModel
    {
        //--------------------------------------------------------------------------------------
        public TaskUIModel SelectedTask
        {
            get { return SelectedItem as TaskUIModel; }
            set { SelectedItem = value; }
        }

        //--------------------------------------------------------------------------------------
        public TasksViewModel()
        {
            LoadDataList();
        }

        //--------------------------------------------------------------------------------------
        protected override void LoadDataList()
        {
            // Entries with a null MethodName are left out; an empty string still passes.
            List<TaskUIModel> tasks = ModelRepository.GetList<ProcessData>(item => item.MethodName != null)
                                                     .Select(process => new TaskUIModel(process))
                                                     .OrderBy(item => item.AssemblyName)
                                                     .ToList();
            // Each run of LoadDataList builds a new view over a fresh list.
            DataList = new ListCollectionView(tasks);
        }
        
        //--------------------------------------------------------------------------------------
        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Tasks);
        }

        //--------------------------------------------------------------------------------------
        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            List<string> filterableProperties = GetFilterableProperties();

            // The compiled filter matches on the property names that GetFilterableProperties
            // returns.
            this.Filter = FilterMachine.CompileFilterLambda(typeof (ProcessUIModel), filterableProperties);
        }

        //--------------------------------------------------------------------------------------
        protected override List<string> GetFilterableProperties()
        {
            return new List<string>
                       {
                           "Name",
                           "ProcessID",
                           "ClassFullName",
                           "AssemblyName",
                           "MethodName",
                           "BeforeTask",
                           "AfterTask"
                       };
        }

        //--------------------------------------------------------------------------------------
        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            // Every property that reads from SelectedTask is raised here. A new such property must
            // be added to this list, or its bindings keep showing the previous selection.
            OnPropertyChanged(() => ProcessID);
            OnPropertyChanged(() => AssemblyName);
            OnPropertyChanged(() => AssemblyNameDisplay);
            OnPropertyChanged(() => ClassFullName);
            OnPropertyChanged(() => ClassNameShort);
            OnPropertyChanged(() => Disabled);
            OnPropertyChanged(()=>MethodName);
            OnPropertyChanged(()=>BeforeTask);
            OnPropertyChanged(()=>AfterTask);
            OnPropertyChanged(()=>IsOverriden);
            OnPropertyChanged(()=>OriginalClassFullName);
            OnPropertyChanged(()=>OriginalAssemblyName);
            OnPropertyChanged(()=>OriginalMethodName);
            OnPropertyChanged(()=>IsNew);
        }

        //--------------------------------------------------------------------------------------
        protected override void AddNewEntityBase()
        {
            // No item is created here. The configuration workspace edits the repository and calls
            // RefreshView on this workspace when it is done.
            string displayName = LocalisationProvider.GetLocalisedText("Configurar una tarea");
            var model = new WorkspaceItemModel
            {
                DisplayName = displayName
            };

            // Passing this as the parent lets the configuration workspace refresh this list after
            // its change.
            var taskConfigWorkspace = new ModelMntoWorkspace(model)
            {
                ParentWorkspace = this,
                ContentViewModel = new TaskConfigViewModel(this)
            };

            taskConfigWorkspace.ShowWorkspace();
        }

        //--------------------------------------------------------------------------------------
        public override bool CanExecuteDeleteCommand()
        {
            // Only tasks in DataList, the filtered view, are inspected, and matches are exact and
            // case-sensitive. For example, with A selected and a visible task whose BeforeTask is
            // A, deletion is disabled.
            bool canBeDeleted = base.CanExecuteDeleteCommand();
            if (canBeDeleted)
            {
                // Revisar que otra tarea no lo use.
                foreach (TaskUIModel taskUIModel in DataList)
                {
                    if (taskUIModel.AfterTask == SelectedTask.ProcessID ||
                        taskUIModel.BeforeTask == SelectedTask.ProcessID)
                    {
                        canBeDeleted = false;
                        break;
                    }
                }
            }

            return canBeDeleted;
        }

        //--------------------------------------------------------------------------------------
        private string[] GetDependetProcessIDs(string currentProcessId)
        {
            // Unlike the command check, this queries the whole repository and ignores case under
            // the current culture, so it also finds references from tasks the filter hides.
            var tasksList = ModelRepository.GetList<ProcessData>(pd => 
                currentProcessId.Equals(pd.AfterTask, StringComparison.CurrentCultureIgnoreCase) || 
                currentProcessId.Equals(pd.BeforeTask, StringComparison.CurrentCultureIgnoreCase));

            // Task changes are matched on their TaskID, and their ProcessID is the value that gets
            // reported.
            var changesList = ModelRepository.GetList<ProcessTaskChange>(
                ptc => currentProcessId.Equals(ptc.TaskID, StringComparison.CurrentCultureIgnoreCase));

            // Task IDs come first, then change IDs; a process found by both queries appears twice.
            return tasksList.Select(t=>t.ProcessID).Concat(changesList.Select(pc=>pc.ProcessID)).ToArray();
        }

        //--------------------------------------------------------------------------------------
        protected override void DeleteCurrentSelectedItem()
        {
            var task = SelectedItem as TaskUIModel;
            // Any selection that is not a TaskUIModel is ignored.
            if (task == null)
                return;

            string[] referencingProcessIds = GetDependetProcessIDs(task.ProcessID);
            if (referencingProcessIds.Length > 0)
            {
                // For referencing IDs P1 and P2, the message receives P1 and P2 on separate lines,
                // and the delete is abandoned.
                string ids = string.Join(Environment.NewLine, referencingProcessIds);

                MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.TaskDeleteReferenceError, ids),
                    LocalisationProvider.GetLocalisedText(TextResources.Error), MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            // Only an unreferenced task reaches the base delete.
            base.DeleteCurrentSelectedItem();
        }

        //--------------------------------------------------------------------------------------
        public string AssemblyName
        {
            // Getters return null or false when nothing is selected. The setters dereference
            // SelectedTask, so they require a selection.
            get { return SelectedTask == null ? null : SelectedTask.AssemblyName; }
            set
            {
                if (AssemblyName == value)
                    return;

                // Changing the assembly clears ClassFullName through its own setter, which
                // notifies ClassFullName and ClassNameShort before AssemblyName and
                // AssemblyNameDisplay are raised.
                SelectedTask.AssemblyName = value;
                ClassFullName = null;
                NotifyDataChanged(() => AssemblyName);
                OnPropertyChanged(() => AssemblyNameDisplay);
            }
        }

        //--------------------------------------------------------------------------------------
        public string ClassFullName
        {
            get { return SelectedTask == null ? null : SelectedTask.ClassFullName; }
            set 
            {
                if (ClassFullName == value)
                    return;

                SelectedTask.ClassFullName = value;
                NotifyDataChanged(()=>ClassFullName);
                // ClassNameShort is derived, so it only needs OnPropertyChanged.
                OnPropertyChanged(()=>ClassNameShort);
            }
        }

        //--------------------------------------------------------------------------------------
        public bool IsOverriden
        {
            // Reflects TaskUIModel.IsOverriden; false with no selection.
            get { return SelectedTask != null && SelectedTask.IsOverriden; }
        }

        //--------------------------------------------------------------------------------------
        public bool IsNew
        {
            // True while the underlying data object is in the New state.
            get { return SelectedTask != null && SelectedTask.Data.State == DataObjectState.New; }
        }

        //--------------------------------------------------------------------------------------
        public string ProcessID
        {
            get
            {
                return (SelectedTask != null) ? SelectedTask.ProcessID : null;
            }
            set
            {
                // Other tasks' BeforeTask and AfterTask values are not touched here when this ID
                // changes.
                if (SelectedTask.ProcessID == value)
                    return;

                SelectedTask.ProcessID = value;
                NotifyDataChanged(()=>ProcessID);
            }
        }

        //--------------------------------------------------------------------------------------
        public string ClassNameShort
        {
            get
            {
                // Returns the last dot-separated segment: A.B.Export gives Export, and a name
                // without dots is returned whole.
                if (string.IsNullOrEmpty(ClassFullName))
                    return null;
                string[] parts = ClassFullName.Split('.');
                return parts[parts.Length-1];
            }
        }

        //--------------------------------------------------------------------------------------
        public string AssemblyNameDisplay
        {
            get 
            {
                // Keeps the text before the first comma, so "Tasks, Culture=neutral" shows as
                // Tasks; a name without a comma is returned whole.
                return string.IsNullOrEmpty(AssemblyName) ? null : AssemblyName.Split(',')[0];
            }
        }

        //--------------------------------------------------------------------------------------
        public bool Disabled
        {
            // Reads false with no selection; the setter skips the notification when the value is
            // unchanged.
            get { return SelectedTask != null && SelectedTask.Disabled; }
            set
            {
                if (SelectedTask.Disabled == value)
                    return;

                SelectedTask.Disabled = value;
                NotifyDataChanged(()=>Disabled);
            }
        }

        //--------------------------------------------------------------------------------------
        public string MethodName
        {
            get { return SelectedTask == null ? null : SelectedTask.MethodName; }
            set
            {
                if (MethodName == value)
                    return;
                SelectedTask.MethodName = value;
                NotifyDataChanged(()=>MethodName);
            }
        }

        //--------------------------------------------------------------------------------------
        public string BeforeTask
        {
            // BeforeTask and AfterTask hold the ProcessID of another task; the deletion checks
            // above look for the selected task's ID in these fields.
            get { return SelectedTask == null ? null : SelectedTask.BeforeTask; }
            set 
            {
                if (SelectedTask.BeforeTask == value)
                    return;
                SelectedTask.BeforeTask = value;
                NotifyDataChanged(()=>BeforeTask);
            }
        }

        //--------------------------------------------------------------------------------------
        public string AfterTask
        {
            get { return SelectedTask == null ? null : SelectedTask.AfterTask; }
            set 
            {
                if (SelectedTask.AfterTask == value)
                    return;
                SelectedTask.AfterTask = value;
                NotifyDataChanged(()=>AfterTask);
            }
        }

        //--------------------------------------------------------------------------------------
        public string OriginalMethodName
        {
            // The Original properties pass straight through to TaskUIModel's values of the same
            // names and, like the other setters, skip unchanged values.
            get { return SelectedTask == null ? null : SelectedTask.OriginalMethodName; }
            set 
            {
                if (OriginalMethodName == value)
                    return;
                SelectedTask.OriginalMethodName = value;
                NotifyDataChanged(()=>OriginalMethodName);
            }
        }

        //--------------------------------------------------------------------------------------
        public string OriginalClassFullName
        {
            get { return SelectedTask == null ? null : SelectedTask.OriginalClassFullName; }
            set 
            {
                if (OriginalClassFullName == value)
                    return;
                SelectedTask.OriginalClassFullName = value;
                NotifyDataChanged(()=>OriginalClassFullName);
            }
        }

        //--------------------------------------------------------------------------------------
        public string OriginalAssemblyName
        {
            get { return SelectedTask == null ? null : SelectedTask.OriginalAssemblyName; }
            set 
            {
                if (OriginalAssemblyName == value)
                    return;
                SelectedTask.OriginalAssemblyName = value;
                NotifyDataChanged(()=>OriginalAssemblyName);
            }
        }
    }
}
