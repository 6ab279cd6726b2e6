/*
 * Presents the database list as a filterable workspace. LoadDataList wraps every DataBase from
 * ModelRepository in a DatabaseUIModel, sorts them by name and shows them through a
 * ListCollectionView. The flat properties such as DataBaseName or ConnectionString read and write
 * through the current selection, and return empty or default values when nothing is selected. When
 * the selection changes, OnSelectedItemChanged re-announces those properties and calls
 * LazyLoadInternal, which fills Users from the UserDb link rows of the selected database. Adding
 * or removing users in that tab creates or deletes UserDb links, and deleting a database can move
 * its users to a replacement the user picks.
 */
using Manager.Models;
using Manager.UIModels;
using Manager.ViewModels.Dialogs;
using Cyrinex.Expertis.Engine.UI;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Data;
using Manager.Properties;
using Manager.Views.userControls.dialogs;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    public class DatabasesViewModel : FilterableWorkspaceViewModel
    {
        #region Private Field
        /// <summary>
        /// Cached on the first read of ImageModes and kept for the life of the view model.
        /// </summary>
        private IEnumerable _imageModes;

        /// <summary>
        /// Rebuilt on every LoadDataList. The SelectedMenu setter treats a chosen key as either
        /// Nothing.Value, meaning no menu, or a menu Guid.
        /// </summary>
        private Dictionary<object, string> _menuList;

        /// <summary>
        /// The user picked in the users tab; DeleteCurrentDetailSelectedItem removes this user's
        /// link to the selected database.
        /// </summary>
        private UserUIModel _selectedUser;

        /// <summary>
        /// Stays null until LazyLoadInternal runs with the users tab open, and is replaced rather
        /// than refilled on each load.
        /// </summary>
        private ObservableCollection<UserUIModel> _users;

        #endregion
        /// <summary>
        /// Loads at once so that DataList and MenuList are already filled when the view binds to
        /// them.
        /// </summary>
        public DatabasesViewModel()
        {
            LoadDataList();
        }

        public DatabaseUIModel SelectedDatabase
        {
            get
            {
                // The as-cast yields null for any item that is not a DatabaseUIModel, so every
                // wrapper property then falls back to its default.
                return SelectedItem as DatabaseUIModel;
            }
            set
            {
                SelectedItem = value;
            }
        }

        public override Type CurrentDetailType
        {
            get
            {
                // The tab's Tag carries the detail type; a missing tab, or a Tag that is not a
                // Type, gives null.
                if(SelectedTabItem == null) return null;
                return SelectedTabItem.Tag as Type;
            }
        }

        protected override void LoadDataList()
        {
            // Refreshed on every load, so RefreshView also picks up menus changed elsewhere.
            this.MenuList = Util.GetCompleteMenuListWithNullValue();
            // Select is deferred; the UI models are created only once, by ToList below.
            var databaseItems = ModelRepository.GetList<DataBase>()
                .Select(database => new DatabaseUIModel(database))
                ;
            // ToList makes the view's source a List, which AddNewEntityBase later casts to
            // IList<DatabaseUIModel> so it can append to it.
            var orderedDbItems =
                databaseItems.OrderBy(item => item.DataBaseName).ToList();
            this.DataList = new ListCollectionView(orderedDbItems);
        }

        public override void RefreshView()
        {
            base.RefreshView();
            // The base refresh runs first, then the list and menus are rebuilt from the
            // repository.
            LoadDataList();
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            this.Header =
                LocalisationProvider.GetLocalisedText(TextResources.Databases);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> filterableProperties = this.GetFilterableProperties();
            // Each name in the list must match a property of DatabaseUIModel for the compiled
            // filter to test it.
            this.Filter = FilterMachine.CompileFilterLambda(
                typeof(DatabaseUIModel), filterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string> { "DataBaseName", "DataBaseDescription", "ConnectionString", "EnterpriseDisplay", "MenuDisplay" };
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();
            // The wrappers read through SelectedDatabase, so each must be raised again for
            // bindings to show the new item's values.
            OnPropertyChanged(() => DataBaseName);
            OnPropertyChanged(() => DataBaseDescription);
            OnPropertyChanged(() => ConnectionString);
            OnPropertyChanged(() => Image);
            OnPropertyChanged(() => ImageMode);
            OnPropertyChanged(() => SelectedMenu);
            OnPropertyChanged(() => StatusBarColor);
            OnPropertyChanged(() => StatusBarIcon);
            // Reloads the open detail tab, such as the users, for the new selection.
            LazyLoadInternal();
        }

        public override string ValidateProperty(string propertyName)
        {
            // Cleared first, so any property without a rule, or one that passes its rule, returns
            // null.
            this.ValidationError = null;
            // With no selection the getters return empty strings, so all three cases report an
            // error; for example, DataBaseName "" yields the NameIsCompulsory text.
            switch (propertyName)
            {
                case "DataBaseName":
                    if (string.IsNullOrEmpty(this.DataBaseName))
                    {
                        this.ValidationError =
                            LocalisationProvider.GetLocalisedText(TextResources.NameIsCompulsory);
                    }
                    break;
                case "ConnectionString":
                    if (string.IsNullOrEmpty(this.ConnectionString))
                    {
                        this.ValidationError =
                            LocalisationProvider.GetLocalisedText(TextResources.ConnectionStringIsCompulsory);
                    }
                    break;
                case "DataBaseDescription":
                    if (string.IsNullOrEmpty(this.DataBaseDescription))
                    {
                        this.ValidationError =
                            LocalisationProvider.GetLocalisedText(TextResources.DescriptionIsCompulsory);
                    }
                    break;
            }
            return this.ValidationError;
        }

        protected override void AddNewEntityBase()
        {
            var db = new DatabaseUIModel();
            // The cast on the next line holds only while the view's source is the List built in
            // LoadDataList.
            db.InitialiseNewData();
            ((IList<DatabaseUIModel>)this.DataList.SourceCollection).Add(db);
            this.SelectedDatabase = db;
            // Re-running the filter makes the view re-evaluate the collection with the new item in
            // it.
            this.ApplyFilter(this.Filter.FilterText);
            // The item was appended to the end of the source, so moving to the last position puts
            // it in focus, provided it passes the filter.
            this.DataList.MoveCurrentToLast();
            AppManager.NotifyDataChanged();
        }

        protected override IList GetTypeRelatedElements(Type type)
        {
            // Only the users tab offers related elements; any other type gets null.
            if (type == typeof(UserUIModel))
            {
                return WorkspaceHelper.GetTypeRelatedElements<UserUIModel, User>(Users);
            }

            return null;
        }

        protected override void AddNewEntityDetail(IList iList)
        {
            // With no selection there is no database to link to, so the picked items are ignored.
            if(SelectedDatabase == null) return;
            foreach (var obj in iList)
            {
                // Items that are not users are skipped.
                if (obj is UserUIModel)
                {
                    // Each picked user gets a new UserDb row linking it to the selected database,
                    // and is added to Users so the tab shows it without a reload.
                    var newUserDb = ModelRepository.GetNewModel<UserDb>();
                    newUserDb.IdUsuario = ((UserUIModel)obj).UserID;
                    newUserDb.IDBaseDatos = SelectedDatabase.IDBasedatos;
                    WorkspaceHelper.AddItemToList<UserUIModel>(Users, (UserUIModel)obj);
                }
            }
        }

        protected override void DeleteCurrentDetailSelectedItem()
        {
            // The base deletion runs first. The link removal below applies only when the users tab
            // is open and a user is picked.
            base.DeleteCurrentDetailSelectedItem();
            if (SelectedTabItem == null)
                return;
            Type type = SelectedTabItem.Tag as Type;
            if (type == null)
                return;
            if (type == typeof(UserUIModel) && SelectedUser != null)
            {
                // The link row is found by both ids, so the user's links to other databases are
                // left untouched.
                UserDb userDb = ModelRepository.GetModel<UserDb>(
                    (du => du.IdUsuario == SelectedUser.UserID
                        && du.IDBaseDatos == SelectedDatabase.IDBasedatos)
                    );
                ModelRepository.DeleteModel(userDb);
                // Removes the user from the in-memory list so the tab updates without a reload.
                this.Users.Remove(SelectedUser);
                AppManager.NotifyDataChanged();
            }
        }

        protected override void DeleteCurrentSelectedItem()
        {
            // Every other database in the view is offered as a replacement. ToList on the next
            // line enumerates the query, and this needs SelectedDatabase to be non-null.
            var filteredList = this.DataList.Cast<DatabaseUIModel>().Where(item => item.IDBasedatos != this.SelectedDatabase.IDBasedatos);
            List<UIModelBase> dependencieList = filteredList.Cast<UIModelBase>().ToList();
            var viewModel = new DeleteWithDependenciesConfirmationViewModel(typeof(DeleteWithDependenciesConfirmationView), this.SelectedDatabase, false);
            viewModel.Title = LocalisationProvider.GetLocalisedText(TextResources.DeleteMenu);
            viewModel.UIModelList = dependencieList;
            viewModel.ShowDialog();
            // If the dialog is cancelled or closed (false or null), nothing is deleted.
            if (viewModel.DialogResult == false || viewModel.DialogResult == null)
                return;

            // The id is captured first, so the reassignment below does not depend on what
            // SelectedDatabase is after the removal.
            Guid databaseToDelete = this.SelectedDatabase.IDBasedatos;
            ModelRepository.DeleteModel(this.SelectedDatabase.Data);
            this.DataList.Remove(SelectedDatabase);
            var selectedDb = viewModel.SelectedUIModel as DatabaseUIModel;
            // Without a chosen replacement the database is still deleted, and its users keep the
            // old id.
            if (selectedDb == null) return;
            // For example, users with IDBaseDatos equal to A's id become linked to B when A is
            // deleted and B is picked.
            var usersOfDelete = ModelRepository.GetList<User>(us => us.IDBaseDatos.Equals(databaseToDelete));
            foreach (var user in usersOfDelete)
            {
                user.IDBaseDatos = selectedDb.IDBasedatos;
            }
            if (Users != null)
            {
                // Users listed the deleted database's users, so the list is emptied rather than
                // reloaded.
                Users.Clear();
            }
            AppManager.NotifyDataChanged();
        }

        public IEnumerable ImageModes
        {
            get
            {
                if (this._imageModes == null)
                {
                    this._imageModes = EnumerateHelper.GetEnumList<BackgroundImageMode>();
                }
                return this._imageModes;
            }
        }

        public string DataBaseName
        {
            get
            {
                // Each wrapper here returns a default when nothing is selected and ignores writes
                // in that case.
                return this.SelectedDatabase == null
                           ? string.Empty
                           : this.SelectedDatabase.DataBaseName;
            }
            set
            {
                if (this.SelectedDatabase != null)
                {
                    this.SelectedDatabase.DataBaseName = value;
                }
            }
        }

        public string DataBaseDescription
        {
            get
            {
                return this.SelectedDatabase == null
                           ? string.Empty
                           : this.SelectedDatabase.DataBaseDescription;
            }
            set
            {
                if (this.SelectedDatabase != null)
                {
                    this.SelectedDatabase.DataBaseDescription = value;
                }
            }
        }

        public string ConnectionString
        {
            get
            {
                return this.SelectedDatabase == null
                           ? string.Empty
                           : this.SelectedDatabase.ConnectionString;
            }
            set
            {
                if (this.SelectedDatabase != null)
                {
                    this.SelectedDatabase.ConnectionString = value;
                }
            }
        }

        public string Image
        {
            get
            {
                return this.SelectedDatabase == null
                           ? string.Empty
                           : this.SelectedDatabase.Image;
            }

            set
            {
                if (this.SelectedDatabase != null)
                {
                    this.SelectedDatabase.Image = value;
                }
            }
        }

        public int ImageMode
        {
            get
            {
                // -1 marks "no selection", as distinct from any image mode value the selected item
                // holds.
                return this.SelectedDatabase == null
                           ? -1
                           : this.SelectedDatabase.ImageMode;
            }

            set
            {
                if (this.SelectedDatabase != null)
                {
                    this.SelectedDatabase.ImageMode = value;
                }
            }
        }

        public object SelectedMenu
        {
            get
            {
                // MenuID may itself be null, which is how an item without a menu appears.
                return this.SelectedDatabase == null
                           ? null
                           : this.SelectedDatabase.MenuID;
            }
            set
            {
                // A null value is ignored, so clearing the menu requires Nothing.Value.
                if (value == null || this.SelectedDatabase == null) return;
                // Any other value must be a menu Guid, or the cast throws.
                if (value == Nothing.Value)
                {
                    this.SelectedDatabase.MenuID = null;
                }
                else
                {
                    this.SelectedDatabase.MenuID = (Guid)value;
                }
                // Raised here because the bound key may differ from the value assigned.
                OnPropertyChanged(() => SelectedMenu);
            }
        }

        public Dictionary<object, string> MenuList
        {
            get { return this._menuList; }
            set
            {
                _menuList = value;
                OnPropertyChanged(() => MenuList);
            }
        }

        public int? StatusBarColor
        {
            get
            {
                return
                    this.SelectedDatabase == null ? null :
                    this.SelectedDatabase.StatusBarColor;
            }

            set
            {
                if (this.SelectedDatabase != null)
                {
                    this.SelectedDatabase.StatusBarColor = value;
                }
            }
        }

        public string StatusBarIcon
        {
            get
            {
                return
                    this.SelectedDatabase == null
                        ? null
                        : this.SelectedDatabase.StatusBarIcon;
            }

            set
            {
                if (this.SelectedDatabase != null)
                {
                    this.SelectedDatabase.StatusBarIcon = value;
                }
            }
        }



        public UserUIModel SelectedUser
        {
            get
            {
                return _selectedUser;
            }
            set
            {
                _selectedUser = value;
                OnPropertyChanged(() => SelectedUser);
            }
        }

        public ObservableCollection<UserUIModel> Users
        {

            get
            {
                return this._users;
            }
            set
            {
                _users = value;
                OnPropertyChanged(() => Users);
            }
        }

        protected override void LazyLoadInternal()
        {
            // Without a selected database or an open tab there is nothing to load.
            if (this.SelectedDatabase == null)
                return;
            if (this.SelectedTabItem == null)
                return;
            Type type = SelectedTabItem.Tag as Type;

            if (type == typeof(UserUIModel))
            {
                // Finds the users through the UserDb rows of the selected database, matching
                // UserDb.IdUsuario against User.IDUsuario.
                var selecUsuario = ModelRepository.GetRelationalModels<User, UserDb>((UserDb ap) => ap.IDBaseDatos.Equals(SelectedDatabase.IDBasedatos), ap => ap.IdUsuario, p => p.IDUsuario);
                // A new collection is assigned through the setter so that bindings to Users get
                // notified.
                this.Users = new ObservableCollection<UserUIModel>
                    (selecUsuario.Select(itemUser => new UserUIModel(itemUser)).ToList());
            }


        }
    }
}
