using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Manager.Views;

namespace Manager.ViewModels
{
    /// <summary>
    /// The main window's model (the shell of the console): the navigation items, one for each kind
    /// the console administers, the workspaces they open (one at a time active), the save of the
    /// changes the workspaces left in the ModelRepository, and the licence install. The workspaces
    /// reach it through its static members, the rest of the program through AppManager (IShell).
    /// </summary>
    public class MainViewModel : ViewModelBase, IShell
    {
        private static readonly ObservableCollection<WorkspaceViewModel> _workspaces = new ObservableCollection<WorkspaceViewModel>();
        private static WorkspaceViewModel _activeWorkspace;
        private static MainViewModel _current;
        private bool _hasUnsavedChanges;

        public MainViewModel()
        {
            _current = this;
            // The navigation panel's groups: each lists the kinds it administers (a click opens
            // the kind's workspace); the menus' group lists the menus, and choosing one opens it
            // in the menu designer.
            _menus = new DesignMenusMainListViewModel();
            _menus.PropertyChanged += (s, e) =>
            {
                if (e.PropertyName == "SelectedRootItem" && _menus.SelectedRootItem != null)
                    OpenMenuDesigner(_menus.SelectedRootItem);
            };
            NavigationGroups = new List<NavItemContentViewModelBase>
            {
                NavigationGroup(typeof(EnterprisesViewModel),
                    NavigationItem(TextResources.Enterprises, typeof(EnterprisesViewModel)),
                    NavigationItem(TextResources.Databases, typeof(DatabasesViewModel)),
                    NavigationItem(TextResources.Users, typeof(UsersViewModel)),
                    NavigationItem(TextResources.Groups, typeof(GroupsViewModel)),
                    NavigationItem(TextResources.Machines, typeof(MachinesViewModel)),
                    NavigationItem(TextResources.LoadBalancers, typeof(LoadBalancersViewModel)),
                    NavigationItem(TextResources.ApplicationConfiguration, typeof(ApplicationConfigViewModel))),
                NavigationGroup(typeof(ProgramsViewModel),
                    NavigationItem(TextResources.Programs, typeof(ProgramsViewModel)),
                    NavigationItem(TextResources.Reports, typeof(ReportsViewModel)),
                    NavigationItem(TextResources.Actions, typeof(ActionsViewModel)),
                    NavigationItem(TextResources.Entities, typeof(EntitiesViewModel)),
                    NavigationItem(TextResources.Enumerators, typeof(EnumsViewModel)),
                    NavigationItem(TextResources.Texts, typeof(TextsViewModel)),
                    NavigationItem(TextResources.Messages, typeof(MessagesViewModel)),
                    NavigationItem(TextResources.Languages, typeof(LanguagesViewModel)),
                    NavigationItem(TextResources.GeneralLayout, typeof(GeneralDesignViewModel))),
                _menus,
                NavigationGroup(typeof(ProcessViewModel),
                    NavigationItem(TextResources.Process, typeof(ProcessViewModel)),
                    NavigationItem(TextResources.Tasks, typeof(TasksViewModel)),
                    NavigationItem(TextResources.RunningProcesses, typeof(RunningProcessesViewModel)),
                    NavigationItem(TextResources.Business, typeof(BusinessesViewModel)),
                    NavigationItem(TextResources.ServerFilesUpdate, typeof(DllUpdatesViewModel)),
                    NavigationItem(TextResources.Alerts, typeof(AlertsViewModel))),
                NavigationGroup(typeof(ActiveSessionsViewModel),
                    NavigationItem(TextResources.ActiveSessions, typeof(ActiveSessionsViewModel)),
                    NavigationItem(TextResources.SessionAccessRegistry, typeof(SessionAuditViewModel)),
                    NavigationItem(TextResources.EntityAccessRegistry, typeof(EntityAuditViewModel))),
            };
            SaveCommand = new BasicCommand(o => Save(), o => HasUnsavedChanges);
            InstallLicenseCommand = new BasicCommand(o => InstallLicense());
        }

        private readonly DesignMenusMainListViewModel _menus;

        static NavItemContentViewModelBase NavigationGroup(Type defaultModelType, params WorkspaceItemModel[] items)
        {
            for (int i = 0; i < items.Length; i++)
                items[i].NavPanelIndex = i;
            return new NavItemContentViewModelBase { MenuItems = items.ToList(), DefaultModelType = defaultModelType };
        }

        WorkspaceItemModel NavigationItem(string caption, Type modelType)
        {
            var item = new WorkspaceItemModel
            {
                DisplayName = LocalisationProvider.GetLocalisedText(caption),
                ModelType = modelType
            };
            item.ExecuteCommand = new BasicCommand(o => OpenNavigationItem(item));
            return item;
        }

        public List<NavItemContentViewModelBase> NavigationGroups { get; private set; }

        public ObservableCollection<WorkspaceViewModel> Workspaces
        {
            get { return _workspaces; }
        }

        public WorkspaceViewModel ActiveWorkspace
        {
            get { return _activeWorkspace; }
        }

        public BasicCommand SaveCommand { get; private set; }

        public BasicCommand InstallLicenseCommand { get; private set; }

        /// <summary>
        /// Opens the kind of a navigation item: its workspace, when it is open already; else a new
        /// one of its view model.
        /// </summary>
        public void OpenNavigationItem(WorkspaceItemModel item)
        {
            WorkspaceViewModel workspace = GetWorkspace(item.Id);
            if (workspace == null)
            {
                workspace = (WorkspaceViewModel)Activator.CreateInstance(item.ModelType, true);
                workspace.WorkspaceItem = item;
            }
            ShowWorkspace(workspace);
        }

        /// <summary>
        /// Opens the menu chosen in the menus' list in the menu designer (one designer, which
        /// switches to the menu chosen).
        /// </summary>
        public void OpenMenuDesigner(MenuItemUIModel menu)
        {
            MenuDesignViewModel designer = _workspaces.OfType<MenuDesignViewModel>().FirstOrDefault() ?? new MenuDesignViewModel();
            designer.InitializeViewModel(menu);
            ShowWorkspace(designer);
        }

        #region Workspaces

        public static void ShowWorkspace(WorkspaceViewModel workspace)
        {
            if (!_workspaces.Contains(workspace))
                _workspaces.Add(workspace);
            _activeWorkspace = workspace;
            if (_current != null)
                _current.OnPropertyChanged(() => _current.ActiveWorkspace);
        }

        /// <summary>
        /// Closes the active workspace; the one it was opened from (else the last one open) becomes
        /// the active one.
        /// </summary>
        public static void CloseActiveWorkspace()
        {
            WorkspaceViewModel closed = _activeWorkspace;
            if (closed == null)
                return;
            _workspaces.Remove(closed);
            _activeWorkspace = closed.ParentWorkspace != null && _workspaces.Contains(closed.ParentWorkspace)
                ? closed.ParentWorkspace
                : _workspaces.LastOrDefault();
            if (_current != null)
                _current.OnPropertyChanged(() => _current.ActiveWorkspace);
        }

        /// <summary>
        /// The open workspace of the given item (its WorkspaceItem's id), or the one that edits the
        /// alert of that id; null when none is open.
        /// </summary>
        public static WorkspaceViewModel GetWorkspace(Guid id)
        {
            return _workspaces.FirstOrDefault(workspace =>
                (workspace.WorkspaceItem != null && workspace.WorkspaceItem.Id == id) ||
                (workspace.ContentViewModel is AlertViewModel && ((AlertViewModel)workspace.ContentViewModel).AlertModel.IdAlert == id));
        }

        #endregion

        #region IShell

        public bool HasUnsavedChanges
        {
            get { return _hasUnsavedChanges; }
        }

        public void NotifyDataChanged()
        {
            SetHasUnsavedChanges(RepositoryChanges.Pending);
        }

        public void SetHasUnsavedChanges(bool hasUnsavedChanges)
        {
            _hasUnsavedChanges = hasUnsavedChanges;
            OnPropertyChanged(() => HasUnsavedChanges);
        }

        /// <summary>
        /// The menus were changed or saved: the menus' workspace reads them again.
        /// </summary>
        public void RefreshMenuList()
        {
            _menus.UpdateList();
        }

        #endregion

        /// <summary>
        /// The save button: the active workspace saves (its own checks and preparations first, see
        /// WorkspaceViewModel.ExecuteSaveCommand); with none open, the changes are saved as they are.
        /// An error is shown and the changes stay pending.
        /// </summary>
        public void Save()
        {
            try
            {
                if (_activeWorkspace != null)
                    _activeWorkspace.ExecuteSaveCommand();
                else
                    SaveChanges();
            }
            catch (Exception ex)
            {
                ExceptionViewer.Show(ex, LocalisationProvider.GetLocalisedText(TextResources.Error));
            }
        }

        /// <summary>
        /// Saves every pending change of the repository to the system database; the shell learns
        /// there is nothing left to save and the menus' list is read again.
        /// </summary>
        public static void SaveChanges()
        {
            if (RepositoryChanges.Pending)
                RepositoryChanges.Save();
            AppManager.NotifyDataChanged();
            AppManager.UpdateMenuDesignList();
        }

        /// <summary>
        /// Asks for the licence id and the licence server and installs what the server gives.
        /// </summary>
        public void InstallLicense()
        {
            var dialog = new InstallLicenseDialogViewModel(typeof(InstallLicenseDialogView));
            if (dialog.ShowDialog() != true)
                return;
            try
            {
                LicenseInstaller.Install(dialog.LicenseId, dialog.ServerName);
                MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.LicenseActivated));
            }
            catch (Exception ex)
            {
                ExceptionViewer.Show(ex, LocalisationProvider.GetLocalisedMessage(MessageResources.LicenseInstallationError));
            }
        }
    }
}
