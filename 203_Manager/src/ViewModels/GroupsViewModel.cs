/*
 * Provides the workspace for editing groups. LoadDataList wraps each stored Group in a
 * GroupUIModel, sorts them by name and places them in a ListCollectionView. Selecting a group
 * re-announces the properties that are computed from SelectedGroup. LazyLoadInternal then fills
 * only the detail collection whose UI model type matches the current tab's Tag. Adding or removing
 * detail rows creates or deletes the group's link records through ModelRepository and updates that
 * collection to match. Deleting a group can move its users and user databases to another group,
 * and copying a group duplicates its link records under a new ID.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Data;
using Manager.Models;
using Manager.UIModels;
using Manager.ViewModels.Dialogs;
using Manager.Views.userControls.dialogs;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Action = Cyrinex.Expertis.Engine.SystemDataObjects.Action;
using Manager.Properties;

namespace Manager.ViewModels
{
    /// <summary>
    /// Each detail tab is identified by a UI model type held in its Tag. The same five types
    /// (program, report, action, entity, user) are matched in LazyLoadInternal, AddNewEntityDetail,
    /// DeleteCurrentDetailSelectedItem and GetTypeRelatedElements, so a new tab type has to be
    /// handled in all four.
    /// </summary>
    internal class GroupsViewModel : FilterableWorkspaceViewModel
    {
        #region Private Variables
        private BasicCommand _showLicenceCounterListCommand;
        private BasicCommand _clearCounterLicenceCommand;
        private BasicCommand _copyGroupCommand;
        #endregion

        #region Private fields
        private ProgramUIModel _selectedProgram;
        private ActionUIModel _selectedAction;
        private ReportUIModel _selectedReport;
        private EntityUIModel _selectedEntity;
        private UserUIModel _selectedUser;
        private ObservableCollection<ProgramUIModel> _programs;
        private ObservableCollection<ReportUIModel> _reports;
        private ObservableCollection<ActionUIModel> _actions;
        private ObservableCollection<EntityUIModel> _entities;
        private ObservableCollection<UserUIModel> _users;
        /// <summary>
        /// The EnterpriseList getter fills this list, and the SelectedEnterprise setter reads it to
        /// turn a description back into an IDEmpresa. EnterpriseList must therefore have been read
        /// before SelectedEnterprise is set.
        /// </summary>
        private List<Enterprise> _enterprises;
        #endregion


        /// <summary>
        /// Typed view over the base SelectedItem. It returns null when nothing is selected or when
        /// the item is not a GroupUIModel.
        /// </summary>
        public GroupUIModel SelectedGroup
        {
            get { return SelectedItem as GroupUIModel; }
            set { SelectedItem = value; }
        }

        public BasicCommand ShowLicenceCounterListCommand
        {
            get { return _showLicenceCounterListCommand; }
            set
            {
                _showLicenceCounterListCommand = value;
                OnPropertyChanged(() => ShowLicenceCounterListCommand);
            }
        }

        public BasicCommand ClearCounterLicenceCommand
        {
            get { return _clearCounterLicenceCommand; }
            set
            {
                _clearCounterLicenceCommand = value;
                OnPropertyChanged(() => ClearCounterLicenceCommand);
            }
        }

        public BasicCommand CopyGroupCommand
        {
            get { return _copyGroupCommand; }
            set
            {
                _copyGroupCommand = value;
                OnPropertyChanged(() => CopyGroupCommand);
            }
        }

        /// <summary>
        /// Only CopyGroupCommand has a can-execute predicate, and it allows copying only while a
        /// group is selected. LoadDataList builds DataList here, so the view is populated as soon
        /// as the workspace is constructed.
        /// </summary>
        public GroupsViewModel()
        {
            ShowLicenceCounterListCommand = new BasicCommand(ExecuteShowCounterLicenceList);
            ClearCounterLicenceCommand = new BasicCommand(ExecuteClearCounterLicence);
            CopyGroupCommand = new BasicCommand(ExecuteCopyGroup, o => SelectedGroup != null);
            LoadDataList();
        }

        /// <summary>
        /// The cast to IList&lt;GroupUIModel&gt; holds because LoadDataList builds the view over a
        /// List&lt;GroupUIModel&gt;. The new group is appended to the end of that source list, and
        /// the view adds no sorting. As a result, if the group passes the reapplied filter, it is
        /// the last item in the view, which is where MoveCurrentToLast places the current position.
        /// </summary>
        protected override void AddNewEntityBase()
        {
            GroupUIModel newgroup = new GroupUIModel();
            newgroup.InitialiseNewData();
            ((IList<GroupUIModel>)DataList.SourceCollection).Add(newgroup);
            SelectedGroup = newgroup;
            ApplyFilter(Filter.FilterText);
            DataList.MoveCurrentToLast();
            NotifyDataChanged();
        }

        /// <summary>
        /// For each picked element, creates a link record through GetNewModel, fills in the
        /// selected group's ID and the element's ID, and then adds the element to the matching tab
        /// collection. Elements of any other type are skipped. Nothing happens when no group is
        /// selected. Programs take their ID from the wrapped Program's IDPrograma, while the other
        /// types use the UI model's own ID property.
        /// </summary>
        protected override void AddNewEntityDetail(IList iList)
        {
            if (SelectedGroup == null) return;
            foreach (object element in iList)
            {
                if (element is ProgramUIModel)
                {
                    GroupProgram program = ModelRepository.GetNewModel<GroupProgram>();
                    program.IDGrupo = SelectedGroup.GroupID;
                    program.IDPrograma = ((ProgramUIModel)element).Program.IDPrograma;
                    WorkspaceHelper.AddItemToList(Programs, ((ProgramUIModel)element));
                }
                else
                    if (element is ReportUIModel)
                    {
                        GroupReport report = ModelRepository.GetNewModel<GroupReport>();
                        report.IDGrupo = SelectedGroup.GroupID;
                        report.IDInforme = ((ReportUIModel)element).ReportID;
                        WorkspaceHelper.AddItemToList(Reports, ((ReportUIModel)element));
                    }
                    else
                        if (element is ActionUIModel)
                        {
                            ActionGroup action = ModelRepository.GetNewModel<ActionGroup>();
                            action.IDGrupo = SelectedGroup.GroupID;
                            action.IDAction = ((ActionUIModel)element).ActionID;
                            WorkspaceHelper.AddItemToList(Actions, ((ActionUIModel)element));
                        }
                        else
                            if (element is EntityUIModel)
                            {
                                GroupEntity entity = ModelRepository.GetNewModel<GroupEntity>();
                                entity.IDGrupo = SelectedGroup.GroupID;
                                entity.IDEntidad = ((EntityUIModel)element).EntityID;
                                WorkspaceHelper.AddItemToList(Entities, ((EntityUIModel)element));
                            }
                            else
                                if (element is UserUIModel)
                                {
                                    GroupUser user = ModelRepository.GetNewModel<GroupUser>();
                                    user.IDGrupo = SelectedGroup.GroupID;
                                    user.IDUsuario = ((UserUIModel)element).UserID;
                                    WorkspaceHelper.AddItemToList(Users, ((UserUIModel)element));
                                }
            }
        }

        /// <summary>
        /// The base implementation runs first. The tab's Tag then decides which collection is
        /// affected. The link record is found by the pair of group ID and item ID, deleted, and
        /// removed from the collection, and AppManager is notified. The method returns without
        /// doing anything when no tab is selected, when the Tag is not a Type, or when that tab has
        /// no selected item.
        /// </summary>
        protected override void DeleteCurrentDetailSelectedItem()
        {
            base.DeleteCurrentDetailSelectedItem();
            if (SelectedTabItem == null) return;
            // The as-cast yields null for a Tag that is not a Type, and the next line then
            // returns.
            Type tagType = SelectedTabItem.Tag as Type;
            if (tagType == null) return;
            if (tagType == typeof(ProgramUIModel) && SelectedProgram != null)
            {
                GroupProgram program = ModelRepository.GetModel<GroupProgram>(pr =>
                        pr.IDPrograma == SelectedProgram.ProgramID && pr.IDGrupo == SelectedGroup.GroupID);
                ModelRepository.DeleteModel(program);
                Programs.Remove(SelectedProgram);
                AppManager.NotifyDataChanged();
            }
            else if (tagType == typeof(ReportUIModel) && SelectedReport != null)
            {
                GroupReport report = ModelRepository.GetModel<GroupReport>(
                    rpt => rpt.IDGrupo == SelectedGroup.GroupID && rpt.IDInforme == SelectedReport.ReportID);
                ModelRepository.DeleteModel(report);
                Reports.Remove(SelectedReport);
                AppManager.NotifyDataChanged();
            }
            else if (tagType == typeof(ActionUIModel) && SelectedAction != null)
            {
                ActionGroup action = ModelRepository.GetModel<ActionGroup>(
                    ac => ac.IDGrupo == SelectedGroup.GroupID && ac.IDAction == SelectedAction.ActionID);
                ModelRepository.DeleteModel(action);
                Actions.Remove(SelectedAction);
                AppManager.NotifyDataChanged();
            }
            else if (tagType == typeof(EntityUIModel) && SelectedEntity != null)
            {
                GroupEntity entity = ModelRepository.GetModel<GroupEntity>(
                    en => en.IDGrupo == SelectedGroup.GroupID && en.IDEntidad == SelectedEntity.EntityID);
                ModelRepository.DeleteModel(entity);
                Entities.Remove(SelectedEntity);
                AppManager.NotifyDataChanged();
            }
            else if (tagType == typeof(UserUIModel) && SelectedUser != null)
            {
                GroupUser user = ModelRepository.GetModel<GroupUser>(
                    gu => gu.IDGrupo == SelectedGroup.GroupID && gu.IDUsuario == SelectedUser.UserID);
                ModelRepository.DeleteModel(user);
                Users.Remove(SelectedUser);
                AppManager.NotifyDataChanged();
            }
        }

        protected override void LoadDataList()
        {
            // Sorting happens only here. Groups added later through AddNewEntityBase are appended
            // after the sorted ones instead of being placed by name.
            var groupList =  ModelRepository.GetList<Group>()
                .Select(Group => new GroupUIModel(Group))
                .OrderBy(item => item.Name)
                .ToList();
            DataList = new ListCollectionView(groupList);
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            // Replaces whatever header the base set with the localised group caption.
            Header = LocalisationProvider.GetLocalisedText(TextResources.Group);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> propertyNames = GetFilterableProperties();
            // Compiles the filter for GroupUIModel from the names returned by
            // GetFilterableProperties, which is currently only Name.
            Filter = FilterMachine.CompileFilterLambda(typeof(GroupUIModel), propertyNames);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string> { "Name" };
        }

        /// <summary>
        /// These properties have no backing fields and read through SelectedGroup, so they must be
        /// re-announced whenever the selection changes. Any new property derived from SelectedGroup
        /// needs a line here. CounterID is not announced here; only CounterDisplay is.
        /// </summary>
        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();
            OnPropertyChanged(() => IsAdmin);
            OnPropertyChanged(() => GroupName);
            OnPropertyChanged(() => EnterpriseList);
            OnPropertyChanged(() => SelectedMenu);
            OnPropertyChanged(() => SelectedEnterprise);
            OnPropertyChanged(() => MenuList);
            OnPropertyChanged(() => CounterDisplay);
        }

        /// <summary>
        /// Builds only the active tab's collection, and only when a group and a tab are selected.
        /// Each branch assigns a new ObservableCollection through the property setter, which raises
        /// the change notification that rebinds the tab.
        /// </summary>
        protected override void LazyLoadInternal()
        {
            if (SelectedGroup == null) return;
            if (SelectedTabItem == null) return;
            Type tabItemType = SelectedTabItem.Tag as Type;
            if (tabItemType == typeof(ProgramUIModel))
            {
                // All programs are loaded once and matched in memory. Enumerable.First throws
                // InvalidOperationException if a link's IDPrograma has no program, so every link
                // must refer to an existing program.
                IEnumerable<Cyrinex.Expertis.Engine.SystemDataObjects.Program> programs = ModelRepository.GetList<Cyrinex.Expertis.Engine.SystemDataObjects.Program>();
                List<ProgramUIModel> list = new List<ProgramUIModel>();
                IEnumerable<GroupProgram>
                    groupPrograms = ModelRepository.GetList<GroupProgram>(gp => gp.IDGrupo == SelectedGroup.GroupID);
                foreach (GroupProgram groupProgram in groupPrograms)
                {
                    Cyrinex.Expertis.Engine.SystemDataObjects.Program program =
                        programs.First(prg => prg.IDPrograma.Equals(groupProgram.IDPrograma));
                    list.Add(new ProgramUIModel(program));
                }
                Programs = new ObservableCollection<ProgramUIModel>(list);
            }
            else if (tabItemType == typeof(ReportUIModel))
            {
                // Uses the same in-memory matching as the programs branch. Each GroupReport must
                // have a Report with the same IDInforme, or First throws.
                IEnumerable<Report> reports = ModelRepository.GetList<Report>();
                List<ReportUIModel> list = new List<ReportUIModel>();
                IEnumerable<GroupReport>
                    groupReports = ModelRepository.GetList<GroupReport>(gr => gr.IDGrupo == SelectedGroup.GroupID);
                foreach (GroupReport rep in groupReports)
                {
                    Report report = reports.First(item => item.IDInforme == rep.IDInforme);
                    list.Add(new ReportUIModel(report));
                }
                Reports = new ObservableCollection<ReportUIModel>(list);
            }
            else if (tabItemType == typeof(ActionUIModel))
            {
                // Actions, entities and users are fetched with one GetModel call per link record
                // instead of being matched against a preloaded list.
                List<ActionUIModel> list = new List<ActionUIModel>();
                IEnumerable<ActionGroup>
                    groupActions = ModelRepository.GetList<ActionGroup>(ag => ag.IDGrupo == SelectedGroup.GroupID);
                foreach (ActionGroup actgrp in groupActions)
                {
                    Action action = ModelRepository.GetModel<Action>(ac => ac.IDAction == actgrp.IDAction);
                    list.Add(new ActionUIModel(action));
                }
                Actions = new ObservableCollection<ActionUIModel>(list);
            }
            else if (tabItemType == typeof(EntityUIModel))
            {
                List<EntityUIModel> list = new List<EntityUIModel>();
                IEnumerable<GroupEntity>
                    groupEntities = ModelRepository.GetList<GroupEntity>(ge => ge.IDGrupo == SelectedGroup.GroupID);
                foreach (GroupEntity groupEntity in groupEntities)
                {
                    Entity entity = ModelRepository.GetModel<Entity>(ent => ent.IDEntidad == groupEntity.IDEntidad);
                    list.Add(new EntityUIModel(entity));
                }
                Entities = new ObservableCollection<EntityUIModel>(list);
            }
            else if (tabItemType == typeof(UserUIModel))
            {
                List<UserUIModel> list = new List<UserUIModel>();
                IEnumerable<GroupUser> groupUsers = ModelRepository.GetList<GroupUser>(gu => gu.IDGrupo == SelectedGroup.GroupID);
                foreach (GroupUser groupUser in groupUsers)
                {
                    User user = ModelRepository.GetModel<User>(u => u.IDUsuario == groupUser.IDUsuario);
                    list.Add(new UserUIModel(user));
                }
                Users = new ObservableCollection<UserUIModel>(list);
            }
        }

        /// <summary>
        /// Passes the current collection for the requested tab type to WorkspaceHelper and returns
        /// its result. It returns null for any type outside the five tab types.
        /// </summary>
        protected override IList GetTypeRelatedElements(Type type)
        {
            if (type == typeof(ProgramUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<ProgramUIModel, Cyrinex.Expertis.Engine.SystemDataObjects.Program>(Programs);
            }
            else if (type == typeof(ReportUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<ReportUIModel, Report>(Reports);
            }
            else if (type == typeof(ActionUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<ActionUIModel, Action>(Actions);
            }
            else if (type == typeof(EntityUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<EntityUIModel, Entity>(Entities);
            }
            else if (type == typeof(UserUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<UserUIModel, User>(Users);
            }
            return null;
        }


        protected override void DeleteCurrentSelectedItem()
        {
            // The query keeps every group whose GroupID differs from the selected one. This gives
            // the dialog the candidate groups that can take over the deleted group's users.
            IEnumerable<GroupUIModel> groupIEnum = from GroupUIModel item in DataList where item.GroupID != SelectedGroup.GroupID select item;
            //Changes IEnum to List<UIModelBase>
            List<UIModelBase> groupList = (from UIModelBase item in groupIEnum select item).ToList();
            var filterDeleteConfimationDialogViewModel = new DeleteWithDependenciesConfirmationViewModel(typeof(DeleteWithDependenciesConfirmationView), SelectedGroup, false)
                                                         {
                                                             Title = LocalisationProvider.GetLocalisedText(TextResources.DeleteMenu),
                                                             UIModelList = groupList,
                                                         };
            
            filterDeleteConfimationDialogViewModel.ShowDialog();
            // Continues only when the dialog result is true. Both false and null (a dialog closed
            // without a result) stop the deletion before anything is changed.
            if (filterDeleteConfimationDialogViewModel.DialogResult == false || !filterDeleteConfimationDialogViewModel.DialogResult.HasValue)
                return;

            // The ID is captured before the group is deleted and removed from the view.
            // SelectedGroup is not read again after that, and the reassignment queries below
            // depend on this value.
            Guid groupToDelete = SelectedGroup.GroupID;

            ModelRepository.DeleteModel(SelectedGroup.Data);
            DataList.Remove(SelectedGroup);


            // When no replacement group was chosen, the method ends here. In that case the user
            // and user database reassignments and the clearing of the detail collections below do
            // not run.
            GroupUIModel groupSelected = filterDeleteConfimationDialogViewModel.SelectedUIModel as GroupUIModel;

            if (groupSelected == null)
                return;


            #region "Moves user databases of the deleted group to the selected group"
            // Every UserDb whose IDGrupo equals the deleted group's ID is pointed at the chosen
            // group.
            var userDbList = ModelRepository.GetList<UserDb>(item =>  item.IDGrupo.Equals(groupToDelete));
            foreach (var userDb in userDbList)
            {
                userDb.IDGrupo = groupSelected.GroupID;
            }
            #endregion 

            #region "Updates users with deleted id group"

            // Users are moved in the same way. A single AppManager notification then covers both
            // passes.
            var userList = ModelRepository.GetList<User>(item => item.IDGrupo.Equals(groupToDelete));
            foreach (var u in userList)
            {
                u.IDGrupo = groupSelected.GroupID;
            }
            AppManager.NotifyDataChanged();

            
            #endregion
            #region "Clear Selected Groups"

            // Each collection is null until LazyLoadInternal has built it for its tab, which is
            // why every one is checked before Clear.
            if (Programs != null)
                Programs.Clear();
            if (Reports != null)
                Reports.Clear();
            if (Actions != null)
                Actions.Clear();
            if (Entities != null)
                Entities.Clear();
            if (Users != null)
                Users.Clear();
            #endregion
        }

        #region Public properties
        public ProgramUIModel SelectedProgram
        {
            get { return _selectedProgram; }
            set
            {
                _selectedProgram = value;
                OnPropertyChanged(() => SelectedProgram);
            }
        }

        public ActionUIModel SelectedAction
        {
            get { return _selectedAction; }
            set
            {
                _selectedAction = value;
                OnPropertyChanged(() => SelectedAction);
            }
        }

        public ReportUIModel SelectedReport
        {
            get { return _selectedReport; }
            set
            {
                _selectedReport = value;
                OnPropertyChanged(() => SelectedReport);
            }
        }

        public EntityUIModel SelectedEntity
        {
            get { return _selectedEntity; }
            set
            {
                _selectedEntity = value;
                OnPropertyChanged(() => SelectedEntity);
            }
        }

        public UserUIModel SelectedUser
        {
            get { return _selectedUser; }
            set
            {
                _selectedUser = value;
                OnPropertyChanged(() => SelectedUser);
            }
        }

        public ObservableCollection<ProgramUIModel> Programs
        {
            get { return _programs; }
            set
            {
                _programs = value;
                OnPropertyChanged(() => Programs);
            }
        }

        public ObservableCollection<ReportUIModel> Reports
        {
            get { return _reports; }
            set
            {
                _reports = value;
                OnPropertyChanged(() => Reports);
            }
        }

        public ObservableCollection<ActionUIModel> Actions
        {
            get { return _actions; }
            set
            {
                _actions = value;
                OnPropertyChanged(() => Actions);
            }
        }

        public ObservableCollection<EntityUIModel> Entities
        {
            get { return _entities; }
            set
            {
                _entities = value;
                OnPropertyChanged(() => Entities);
            }
        }

        public ObservableCollection<UserUIModel> Users
        {
            get { return _users; }
            set
            {
                _users = value;
                OnPropertyChanged(() => Users);
            }
        }

        /// <summary>
        /// Reads as false when no group is selected. The setter ignores the value in that case and
        /// raises no notification itself.
        /// </summary>
        public bool IsAdmin
        {
            get { return SelectedGroup != null && SelectedGroup.Admin; }
            set
            {
                if (SelectedGroup != null) SelectedGroup.Admin = value;
            }
        }

        /// <summary>
        /// Every read queries the repository again and replaces _enterprises with the enterprises
        /// sorted by DescEmpresa. Only the descriptions are returned to the binding.
        /// </summary>
        public List<string> EnterpriseList
        {
            get
            {
                _enterprises = ModelRepository.GetList<Enterprise>().OrderBy(i => i.DescEmpresa).ToList();
                return _enterprises.Select(item => item.DescEmpresa).ToList();
            }
        }

        /// <summary>
        /// The setter ignores null. It maps the description to the first enterprise with an equal
        /// DescEmpresa, so when two enterprises share a description, the one that sorts first wins.
        /// If none match, FirstOrDefault assigns the default value of IDEmpresa's type.
        /// </summary>
        public string SelectedEnterprise
        {
            get { return SelectedGroup == null ? null : SelectedGroup.EnterpriseDisplay; }
            set
            {
                if (value == null) return;
                if (SelectedGroup != null)
                    SelectedGroup.EnterpriseID = _enterprises.Where(item => item.DescEmpresa.Equals(value)).Select(item => item.IDEmpresa).FirstOrDefault();
                OnPropertyChanged(() => SelectedEnterprise);
            }
        }

        /// <summary>
        /// Calls Util.GetCompleteMenuListWithNullValue on every read instead of caching the result.
        /// </summary>
        public Dictionary<object, string> MenuList
        {
            get { return Util.GetCompleteMenuListWithNullValue(); }
        }

        /// <summary>
        /// The getter exposes the group's MenuID, or null when no group is selected.
        /// </summary>
        public object SelectedMenu
        {
            get
            {
                return SelectedGroup == null ? null : SelectedGroup.MenuID;
            }
            set
            {
                if (value == null) return;
                // Nothing.Value is compared by reference and stands for the "no menu" entry, so it
                // clears MenuID. Any other non-null value is cast to Guid, and the cast throws for
                // a value of any other type.
                if (value == (object)Nothing.Value)
                {
                    SelectedGroup.MenuID = null;
                }
                else
                {
                    SelectedGroup.MenuID = (Guid)value;
                }
                OnPropertyChanged(() => SelectedMenu);
            }
        }

        /// <summary>
        /// Maps to the group's GroupDisplay. The setter ignores null, so ValidateProperty only sees
        /// a missing name when the group itself has none.
        /// </summary>
        public string GroupName
        {
            get { return SelectedGroup == null ? null : SelectedGroup.GroupDisplay; }
            set
            {
                if (value == null) return;
                SelectedGroup.GroupDisplay = value;
                OnPropertyChanged(() => GroupName);
            }
        }

        public Guid? CounterID
        {
            // The conditional yields null both when no group is selected and when the group has no
            // counter.
            get { return SelectedGroup == null ? null : SelectedGroup.CounterID; }
            set
            {
                if (SelectedGroup == null) return;
                SelectedGroup.CounterID = value;
                // Raises the notification for CounterDisplay, which is the property
                // OnSelectedItemChanged announces, so the shown counter text updates after a
                // counter is picked or cleared.
                OnPropertyChanged(() => CounterDisplay);
            }
        }

        public string CounterDisplay
        {
            get { return SelectedGroup == null ? null : SelectedGroup.CounterDisplay; }
        }

        #endregion

        #region Validation

        /// <summary>
        /// Clears ValidationError on every call. Only GroupName is checked, and it fails when null
        /// or empty. Every other property name returns null.
        /// </summary>
        public override string ValidateProperty(string propertyName)
        {
            ValidationError = null;
            switch (propertyName)
            {
                case "GroupName": if (string.IsNullOrEmpty(GroupName)) ValidationError = LocalisationProvider.GetLocalisedText(TextResources.DescriptionIsCompulsory); break;
            }
            return ValidationError;
        }

        #endregion
        #region Commands

        private void ExecuteShowCounterLicenceList(object param)
        {
            Type type = typeof(CounterUIModel);
            // Passes null as the current collection, and the result is handed to
            // WorkspaceHelper.LoadSelector as the elements to choose from.
            IList elements = WorkspaceHelper.GetTypeRelatedElements<CounterUIModel, LicenseCounter>(null);
            GenericListViewModel selectorView = WorkspaceHelper.LoadSelector(type, elements);
            if (selectorView == null || selectorView.ItemCollection == null || selectorView.ItemCollection.Count == 0) return;
            if (selectorView.ShowDialog() != true || selectorView.SelectedItems == null || selectorView.SelectedItems.Count == 0) return;
            var selectedCounter = selectorView.SelectedItems[0] as CounterUIModel;
            // Only the first selected counter is used. Assigning through CounterID, rather than to
            // the group directly, also refreshes CounterDisplay.
            CounterID = selectedCounter.CounterId;
        }

        private void ExecuteClearCounterLicence(object param)
        {
            // Going through CounterID removes the group's counter and refreshes CounterDisplay in
            // one step.
            CounterID = null;
        }

        private void ExecuteCopyGroup(object obj)
        {
            // The source group must be kept here because AddNewEntityBase replaces SelectedGroup
            // with the newly created group.
            GroupUIModel originGroup = SelectedGroup;

            AddNewEntityBase();
            GroupUIModel destG = SelectedGroup;

            // Copies Admin, CounterID, EnterpriseID and MenuID. The name is not copied, so the
            // copy keeps whatever InitialiseNewData set. Group users are not duplicated either;
            // only programs, reports, actions, entities and fields are.
            destG.Admin = originGroup.Admin;
            destG.CounterID = originGroup.CounterID;
            destG.EnterpriseID = originGroup.EnterpriseID;
            // The fresh GroupID is set before any link records are created, so every copied link
            // refers to the new group.
            destG.GroupID = Guid.NewGuid();
            destG.MenuID = originGroup.MenuID;


            // ToArray snapshots the source group's links before new ones are created. Each loop
            // then creates one new record per source record, keeping the linked ID and changing
            // only IDGrupo.
            foreach (GroupProgram item in ModelRepository.GetList<GroupProgram>(gp => gp.IDGrupo == originGroup.GroupID).ToArray())
            {
                GroupProgram newItem = ModelRepository.GetNewModel<GroupProgram>();
                newItem.IDGrupo = destG.GroupID;
                newItem.IDPrograma = item.IDPrograma;
            }

            foreach (GroupReport item in ModelRepository.GetList<GroupReport>(gr => gr.IDGrupo == originGroup.GroupID).ToArray())
            {
                GroupReport newItem = ModelRepository.GetNewModel<GroupReport>();
                newItem.IDGrupo = destG.GroupID;
                newItem.IDInforme = item.IDInforme;
            }

            foreach (ActionGroup item in ModelRepository.GetList<ActionGroup>(ag => ag.IDGrupo == originGroup.GroupID).ToArray())
            {
                ActionGroup newItem = ModelRepository.GetNewModel<ActionGroup>();
                newItem.IDGrupo = destG.GroupID;
                newItem.IDAction = item.IDAction;
            }

            foreach (GroupEntity item in ModelRepository.GetList<GroupEntity>(ge => ge.IDGrupo == originGroup.GroupID).ToArray())
            {
                GroupEntity newItem = ModelRepository.GetNewModel<GroupEntity>();
                newItem.IDGrupo = destG.GroupID;
                newItem.IDEntidad = item.IDEntidad;
                // Entity links also carry their Restriccion value, and field links below carry
                // IDSeguridad.
                newItem.Restriccion = item.Restriccion;
            }

            foreach (GroupField item in ModelRepository.GetList<GroupField>(gf => gf.IDGrupo == originGroup.GroupID).ToArray())
            {
                GroupField newItem = ModelRepository.GetNewModel<GroupField>();
                newItem.IDGrupo = destG.GroupID;
                newItem.IDCampo = item.IDCampo;
                newItem.IDSeguridad = item.IDSeguridad;
            }

            // An empty property name tells WPF bindings that every property of this view model may
            // have changed.
            OnPropertyChanged(string.Empty);
        }

        #endregion

    }
}
