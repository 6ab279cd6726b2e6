/*
 * Edits one alert in the designer. The constructor calls AlertHelper.DeserializeAlert to fill
 * fresh recipient, table, condition and message collections from the model, and AcceptChanges
 * calls AlertHelper.SerializeAlert to write them back. Most scalar properties read and write the
 * Alert model directly and raise notifications through the local OnPropertyChanged overload, which
 * also marks the alert as changed; that flag is what enables the Accept and Cancel commands. The
 * trigger flags are kept consistent so that Time never coexists with Insert, Update or Delete.
 * Cancelling either drops a new alert or passes the stored copy to the repository, and IsValid
 * gates acceptance on the master fields, the selected fields and the assembly/class pair.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Resources;
using System.Text.RegularExpressions;
using Cyrinex.Expertis.Engine.BE.Alerts;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using System.Collections.ObjectModel;
using Cyrinex.Expertis.Engine;
using System.Windows;
using Manager.UIModels;
using System.ComponentModel;
using System.Linq.Expressions;

namespace Manager.ViewModels
{
    /// <summary>
    /// Defines the AlertViewModel class
    /// </summary>
    public class AlertViewModel : ViewModelBase, IAlertDesigner
    {
        /// <summary>
        /// Brush names for the trigger area: red while ActionTrigger is 0 and light gray once any
        /// trigger bit is set. SetValueActionTriggerBrush chooses between them after each trigger
        /// change.
        /// </summary>
        private const string notSetActionTrigerBrush = "Red";
        private const string setActionTrigerBrush = "LightGray";
        #region Data Members
        /// <summary>
        /// The list workspace that opened this editor; its DataList and view are updated after a
        /// delete and refreshed after a cancel.
        /// </summary>
        private AlertsViewModel _parentWorkSpace;
        /// <summary>
        /// Set by AlertDesignerChanged and read by both CanExecute methods. The constructor resets
        /// it to false at its end so that loading does not count as an edit.
        /// </summary>
        private bool _isAlertChanged;
        /// <summary>
        /// Set once CancelChanges runs so that IsValid reports true while the workspace closes.
        /// </summary>
        private bool _isCancel;
        private List<Type> _classItemsSource;
        private int _selectedAlarmIndex;
        /// <summary>
        /// Holds only addresses that passed ValidateEmail; OnAddRecipientExecuted reads this field
        /// rather than the property.
        /// </summary>
        private string _recipientEmailAddress;
        private string _recipientEmailListSelectedItem;
        private string _recipientUserListSelectedItem;
        /// <summary>
        /// The user picked in the user list; OnAddRecipientUsertExecuted adds its CUsuario value,
        /// not the User object, to Recipients.
        /// </summary>
        private User _userListSelectedItem;
        private string _actionTriggerBrush;
        #endregion Data Members

        #region Public Properties
        /// <summary>
        /// Get the current view model associated alert object instance;
        /// </summary>
        public Alert AlertModel { get; private set; }
        /// <summary>
        /// Raises the NotifyPropertyChanged event
        /// </summary>
        /// <typeparam name="T"></typeparam>
        /// <param name="propertyExpression"></param>
        void OnPropertyChanged<T>(Expression<Func<T>> propertyExpression)
        {
            // Marking the change before notifying means every setter routed through this overload
            // enables Accept and Cancel, while setters that bypass it, such as the selection
            // properties, do not.
            AlertDesignerChanged();
            base.OnPropertyChanged(propertyExpression);
        }

        #endregion Public Methods

        #region Constructors
        /// <summary>
        /// Constructs an object from a <see cref="Alert"/> and Alert list work space
        /// </summary>
        /// <param name="alertModel">selected alert</param>
        /// <param name="parentWorkSpace">parent alert list work space</param>
        public AlertViewModel(Cyrinex.Expertis.Engine.SystemDataObjects.Alert alertModel, AlertsViewModel parentWorkSpace)
        {
            AlertModel = alertModel;
            _parentWorkSpace = parentWorkSpace;
            // LoadAlert needs AlertModel already assigned, because it creates the collections and
            // then deserializes the model into them.
            LoadAlert();
            CancelCommand = new BasicCommand(CancelChanges, CanExecuteCancelCommand);
            AcceptCommand = new BasicCommand(AcceptChanges, CanExecuteAcceptCommand);
            AppManager.InitAlertDesigner(this);
            // Clears any change flag raised by property setters while the alert was loaded or
            // passed to InitAlertDesigner.
            _isAlertChanged = false;
        }
        #endregion Constructors

        #region Commnad Support Methods
        /// <summary>
        /// Supports the UI Command mechanism for command execution
        /// </summary>
        /// <param name="obj"></param>
        public override void OnExecuteCommand(object obj)
        {
            // Dispatches on the string form of the command parameter; names not listed here fall
            // through to the base view model.
            switch (obj.ToString())
            {
                case "LoadEntities":
                    OnLoadEntitiesExecuted();
                    break;

                case "AddRecipientEmailAddress":
                    OnAddRecipientExecuted();
                    break;

                case "DeleteRecipientEmailAddress":
                    OnDeleteRecipientExecuted();
                    break;
                case "AddRecipientUser":
                    OnAddRecipientUsertExecuted();
                    break;

                case "DeleteRecipientUser":
                    OnDeleteRecipientUserExecuted();
                    break;
                default:
                    base.OnExecuteCommand(obj);
                    break;
            }
        }

        public override bool CanExecuteAddCommand()
        {
            // Adding is disabled from inside a single alert's editor.
            return false;
        }

        public override void ExecuteDeleteCommand()
        {
            Alert alert = this.AlertModel;
            // Asks for confirmation first; any answer other than Yes leaves the alert untouched.
            if (alert == null) return;

            if (MessageBox.Show(LocalisationProvider.GetLocalisedMessage(Manager.Properties.MessageResources.ConfirmDeleteElement),
                LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.Delete) + " " + alert.Description, MessageBoxButton.YesNo) != MessageBoxResult.Yes) return;

            ModelRepository.DeleteModel(alert);
            // A new alert was never stored, so it just disappears; an existing one is marked
            // deleted and the user is told to save, and other views are notified.
            if (alert.State != Cyrinex.Expertis.Engine.DataObjects.DataObjectState.New)
            {
                MessageBox.Show(string.Concat(alert.Description, " ", LocalisationProvider.GetLocalisedMessage(Manager.Properties.TextResources.DeletedClickSave)));
                AppManager.NotifyDataChanged();
            }
            // The parent list is optional here: the alert is removed from its DataList and the
            // view refreshed only when a parent exists.
            if (_parentWorkSpace != null)
            {
                if (_parentWorkSpace.DataList != null) _parentWorkSpace.DataList.Remove(alert);
                _parentWorkSpace.RefreshView();
            }

            MainViewModel.CloseActiveWorkspace();
        }

        public void OnLoadEntitiesExecuted()
        {
            var searchEntityWindow = new EntityListViewModel(typeof(Manager.Views.EntityListView))
            {
                ItemsSource = EntityItemsSource,
                Title = LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.Entities)
            };
            // Entity is set only when the dialog returns true and an item is selected. Its setter
            // raises notifications for both Entity and EntityName.
            var r = searchEntityWindow.ShowDialog();
            if (r != true || searchEntityWindow.SelectedItem == null) return;
            this.Entity = searchEntityWindow.SelectedItem.IDEntidad;
        }

        /// <summary>
        /// Loads the assembly file and keeps the exported types that implement an interface whose
        /// simple name equals IAlertExtension's, because GetInterface matches by name rather than
        /// by type identity. An empty or null path yields null, which empties the class list.
        /// </summary>
        private List<Type> GetAssemblyClasses(string fileName)
        {
            if (String.IsNullOrEmpty(fileName)) return null;
            var assembly = Assembly.LoadFrom(fileName);
            var typeArray = assembly.GetExportedTypes();

            return typeArray.Where(objType => objType.GetInterface(typeof(Cyrinex.Expertis.Engine.BE.Alerts.IAlertExtension).Name) != null).ToList();
        }
        #endregion

        #region Commnad Methods
        public BasicCommand AcceptCommand
        {
            get;
            set;
        }

        public BasicCommand CancelCommand
        {
            get;
            set;
        }

        private void AcceptChanges(object o)
        {
            // An invalid alert is left open with no message; the command simply does nothing.
            if (!IsValid) return;

            // Copies the designer collections and settings back into the alert before other views
            // are told that data changed.
            AlertHelper.SerializeAlert(this);

            AppManager.NotifyDataChanged();

            MainViewModel.CloseActiveWorkspace();
        }

        public void CancelChanges(object o)
        {
            // A new alert is removed from the repository. An existing one is reloaded from storage
            // and passed to UpdateModel together with the edited instance.
            if (AlertModel.State.Equals(Cyrinex.Expertis.Engine.DataObjects.DataObjectState.New))
            {
                ModelRepository.DeleteModel(AlertModel);
            }
            else
            {
                var alert = this.GetOriginalAlert();
                ModelRepository.UpdateModel(AlertModel, alert);
            }
            // Must be set before the workspace closes so that IsValid does not block closing an
            // alert whose edits were abandoned.
            _isCancel = true;
            _parentWorkSpace.RefreshView();
            AppManager.NotifyDataChanged();
            MainViewModel.CloseActiveWorkspace();
        }
        private Cyrinex.Expertis.Engine.SystemDataObjects.Alert GetOriginalAlert()
        {
            // Looks up the stored alert by its IdAlert through ManagerService.
            var f = new Filter();
            var i = new GuidFilterItem("IdAlert", AlertModel.IdAlert);
            f.Add(i);
            return GetSystemDataObject<Cyrinex.Expertis.Engine.SystemDataObjects.Alert>(i);

        }

        private T GetSystemDataObject<T>(Cyrinex.Expertis.Engine.IFilter filter)
        {
            // A new ManagerService is created for each call, and the untyped result is cast to T.
            var service = new Cyrinex.Expertis.Engine.BE.ManagerService();
            return (T)service.GetSystemDataObject(typeof(T), filter);
        }

        public void OnAddRecipientExecuted()
        {
            // Adds the typed address only when one is present, the list exists and the address is
            // not already listed. Recipients.Add does not pass through OnPropertyChanged, so the
            // change is marked explicitly.
            if (_recipientEmailAddress != null)
                if (this.Recipients != null)
                    if (this.Recipients.IndexOf(_recipientEmailAddress) == -1)
                    {
                        this.Recipients.Add(_recipientEmailAddress);
                        // Clears the input box. Null passes ValidateEmail, so no warning is shown.
                        this.RecipientEmailAddress = null;
                        AlertDesignerChanged();
                    }
        }

        public void OnDeleteRecipientExecuted()
        {
            // Removes the address selected in the email list, if it is still present, and marks
            // the alert changed.
            if (_recipientEmailListSelectedItem != null)
                if (this.Recipients != null)
                    if (this.Recipients.IndexOf(_recipientEmailListSelectedItem) != -1)
                    {
                        this.Recipients.Remove(_recipientEmailListSelectedItem);
                        AlertDesignerChanged();
                    }
        }

        public void OnAddRecipientUsertExecuted()
        {
            // The user's CUsuario goes into the same Recipients list as email addresses, and an
            // entry already present is not added twice.
            if (_userListSelectedItem != null)
                if (this.Recipients != null)
                    if (this.Recipients.IndexOf(_userListSelectedItem.CUsuario) == -1)
                    {
                        this.Recipients.Add(_userListSelectedItem.CUsuario);
                        AlertDesignerChanged();
                    }
        }

        public void OnDeleteRecipientUserExecuted()
        {
            // Removes the selected user entry from Recipients, if it is still present, and marks
            // the alert changed.
            if (_recipientUserListSelectedItem != null)
                if (this.Recipients != null)
                    if (this.Recipients.IndexOf(_recipientUserListSelectedItem) != -1)
                    {
                        this.Recipients.Remove(_recipientUserListSelectedItem);
                        AlertDesignerChanged();
                    }
        }
        #endregion
        #region Properties
        /// <summary>
        /// Gets or sets the scheduled execution time within a day;
        /// </summary>
        public string ExecuteAtMinuteOfDay
        {
            get
            {
                // A null minute-of-day is shown as an empty string rather than as a time.
                string hour = string.Empty;
                if (AlertModel.ExecuteAtMinuteOfDay != null)
                {
                    hour = AlertUIModel.ConvertMinutesToHours(AlertModel.ExecuteAtMinuteOfDay.Value);
                }
                return hour;
            }
            set
            {
                // An empty entry converts to 0, so after clearing the box the model holds 0 rather
                // than null.
                AlertModel.ExecuteAtMinuteOfDay = ConvertHoursToMinutes(value);
                OnPropertyChanged(() => ExecuteAtMinuteOfDay);
            }
        }
        /// <summary>
        /// Radio-style selector. The value 1 selects Email and 2 selects Message, and any other
        /// value leaves the type as it was.
        /// </summary>
        public int AlertTypeEmailMessage
        {
            get
            {
                return Convert.ToInt16(AlertModel.AlertType);
            }
            set
            {
                switch (value)
                {
                    case 1:
                        AlertModel.AlertType = (int)Cyrinex.Expertis.Engine.AlertType.Email;
                        break;
                    case 2:
                        AlertModel.AlertType = (int)Cyrinex.Expertis.Engine.AlertType.Message;
                        break;
                }
                // Recipients are cleared on every type change, including an unrecognised value,
                // because email addresses and user codes share one list.
                if (this.Recipients != null)
                {
                    this.Recipients.Clear();
                }
                // The two flag properties are derived from the same model field, so they are
                // notified as well.
                OnPropertyChanged(() => AlertTypeEmailMessage);
                OnPropertyChanged(() => AlertTypeEmail);
                OnPropertyChanged(() => AlertTypeMessage);
            }
        }
        /// <summary>
        /// The property shares its name with the enum, so AlertType.Email in the setters below
        /// binds to the enum member, and AlertType on its own reads or writes the model's int
        /// field.
        /// </summary>
        private AlertType AlertType
        {
            get
            {
                return (AlertType)AlertModel.AlertType;
            }
            set
            {
                AlertModel.AlertType = (int)value;
            }
        }
        public bool AlertTypeEmail
        {
            get
            {
                // True when the Email bit is present in the stored type.
                return Convert.ToBoolean(AlertType & Cyrinex.Expertis.Engine.AlertType.Email);
            }
            set
            {
                // Replaces the whole type with Email rather than adding the bit, so this setter
                // and AlertTypeMessage's overwrite each other.
                AlertType = AlertType.Email;
                OnPropertyChanged(() => AlertTypeEmail);
            }
        }
        public bool AlertTypeMessage
        {
            get
            {
                return Convert.ToBoolean(AlertType & Cyrinex.Expertis.Engine.AlertType.Message);
            }
            set
            {
                AlertType = AlertType.Message;
                OnPropertyChanged(() => AlertTypeMessage);
            }
        }
        /// <summary>
        /// Gets or sets alert trigger type
        /// </summary>
        public Cyrinex.Expertis.Engine.AlertTrigger Trigger
        {
            get
            {
                // ActionTrigger is stored as an int and read here as the flags enum. A value of 0
                // means that no trigger is set.
                return (Cyrinex.Expertis.Engine.AlertTrigger)AlertModel.ActionTrigger;
            }
            set
            {
                AlertModel.ActionTrigger = (int)value;
            }
        }
        /// <summary>
        /// Gets or sets the 'Insert' trigger type
        /// </summary>
        public bool ActionTriggerInsert
        {
            get
            {
                return Convert.ToBoolean(Trigger & Cyrinex.Expertis.Engine.AlertTrigger.Insert);
            }
            set
            {
                // Turning Insert on replaces a pure Time trigger and is OR-ed into any other
                // combination; for example, Update becomes Update|Insert. Turning it off removes
                // only the Insert bit, so clearing the last bit leaves 0 and the brush turns red.
                if (value)
                {
                    if (Trigger == Cyrinex.Expertis.Engine.AlertTrigger.Time)
                        Trigger = Cyrinex.Expertis.Engine.AlertTrigger.Insert;
                    else
                        Trigger = Trigger | Cyrinex.Expertis.Engine.AlertTrigger.Insert;

                    // Clearing Time here removes the Time bit and empties ExecuteAtMinuteOfDay, so
                    // the model's minute becomes 0. Because ActionTriggerTime's off branch does
                    // not set Insert again, this does not recurse.
                    ActionTriggerTime = false;

                }
                else
                {
                    Trigger &= ~Cyrinex.Expertis.Engine.AlertTrigger.Insert;
                }
                OnPropertyChanged(() => ActionTriggerInsert);
                SetValueActionTriggerBrush();
            }
        }
        /// <summary>
        /// Gets or sets the 'Update' trigger type
        /// </summary>
        public bool ActionTriggerUpdate
        {
            get
            {
                return Convert.ToBoolean(Trigger & Cyrinex.Expertis.Engine.AlertTrigger.Update);
            }
            set
            {
                // Same rules as Insert. Time alone is replaced by Update, other bits are kept, and
                // the scheduled time is cleared.
                if (value)
                {
                    if (Trigger == Cyrinex.Expertis.Engine.AlertTrigger.Time)
                        Trigger = Cyrinex.Expertis.Engine.AlertTrigger.Update;
                    else
                        Trigger = Trigger | Cyrinex.Expertis.Engine.AlertTrigger.Update;

                    ActionTriggerTime = false;

                }
                else
                {
                    Trigger &= ~Cyrinex.Expertis.Engine.AlertTrigger.Update;
                }
                OnPropertyChanged(() => ActionTriggerUpdate);
                SetValueActionTriggerBrush();
            }
        }
        /// <summary>
        /// Gets or sets the 'Delete' trigger type
        /// </summary>
        public bool ActionTriggerDelete
        {
            get
            {
                return Convert.ToBoolean(Trigger & Cyrinex.Expertis.Engine.AlertTrigger.Delete);
            }
            set
            {
                // Same rules as Insert and Update, applied to the Delete bit.
                if (value)
                {
                    if (Trigger == Cyrinex.Expertis.Engine.AlertTrigger.Time)
                        Trigger = Cyrinex.Expertis.Engine.AlertTrigger.Delete;
                    else
                        Trigger = Trigger | Cyrinex.Expertis.Engine.AlertTrigger.Delete;

                    ActionTriggerTime = false;
                }
                else
                {
                    Trigger &= ~Cyrinex.Expertis.Engine.AlertTrigger.Delete;
                }
                OnPropertyChanged(() => ActionTriggerDelete);
                SetValueActionTriggerBrush();
            }
        }
        /// <summary>
        /// Gets or sets the 'Time' trigger type
        /// </summary>
        public bool ActionTriggerTime
        {
            get
            {
                return Convert.ToBoolean(Trigger & Cyrinex.Expertis.Engine.AlertTrigger.Time);
            }
            set
            {
                // Time is exclusive: the trigger is set to Time alone, and the three action
                // setters are then called with false. Each one only clears an already absent bit
                // and raises its own notification and brush update.
                if (value)
                {
                    Trigger = Cyrinex.Expertis.Engine.AlertTrigger.Time;

                    ActionTriggerUpdate = false;
                    ActionTriggerInsert = false;
                    ActionTriggerDelete = false;
                }
                else
                {
                    // Turning Time off also clears the scheduled minute, because
                    // ExecuteAtMinuteOfDay converts the empty string to 0.
                    Trigger &= ~Cyrinex.Expertis.Engine.AlertTrigger.Time;
                    ExecuteAtMinuteOfDay = string.Empty;

                }
                OnPropertyChanged(() => ActionTriggerTime);
                SetValueActionTriggerBrush();
            }
        }

        public Guid Owner
        {
            get
            {
                return AlertModel.IdUsuario;
            }
            set
            {
                AlertModel.IdUsuario = value;
                OnPropertyChanged(() => Owner);
            }
        }

        public Guid? Database
        {
            get
            {
                return AlertModel.IdBaseDatos;
            }
            set
            {
                AlertModel.IdBaseDatos = value;
                OnPropertyChanged(() => Database);
            }
        }

        /// <summary>
        /// Created empty by LoadAlert and filled by DeserializeAlert. Only this class replaces the
        /// instance, and the add and delete methods change its contents.
        /// </summary>
        public ObservableCollection<string> Recipients
        {
            get; private set;
        }

        /// <summary>
        /// The table and condition designers for recipients and for filters are likewise created
        /// empty in LoadAlert before deserialization fills them. RecipientTables is also what
        /// IsValidSelectedFields checks.
        /// </summary>
        public ObservableCollection<DesignAlertTable> RecipientTables
        {
            get; private set;
        }

        public ObservableCollection<DesignAlertTable> RecipientTablesMany
        {
            get; private set;
        }

        public DesignAlertConditions RecipientConditions
        {
            get; private set;
        }

        public ObservableCollection<DesignAlertTable> FilterTables { get; private set; }
        public ObservableCollection<DesignAlertTable> FilterTablesMany { get; private set; }

        public DesignAlertConditions FilterConditions
        {
            get; private set;
        }

        /// <summary>
        /// The message designer is created in LoadAlert and filled from the model, like the
        /// collections above.
        /// </summary>
        public DesignAlertMessage Message
        {
            get;
            private set;
        }

        public string AssemblyName
        {
            get { return AlertModel.AssemblyName; }
            set
            {
                AlertModel.AssemblyName = value;
                // A new assembly replaces the previously listed classes with its own and resets
                // any class already chosen.
                ClassItemsSource = GetAssemblyClasses(value);
                ClassFullName = null;
                OnPropertyChanged(() => AssemblyName);
            }
        }

        public string ClassFullName
        {
            // ClassFullName is set to null whenever AssemblyName changes, so a class chosen from
            // an earlier assembly is never kept.
            get { return AlertModel.ClassFullName; }
            set
            {
                AlertModel.ClassFullName = value;
                OnPropertyChanged(() => ClassFullName);
            }
        }

        /// <summary>
        /// Gets or sets the classes to show in the UI associated with the selected assembly;
        /// </summary>
        public List<Type> ClassItemsSource
        {
            get { return _classItemsSource; }
            private set
            {
                // Only this class sets the list, which happens on an assembly change; a null value
                // leaves the class list empty.
                _classItemsSource = value;
                OnPropertyChanged(() => ClassItemsSource);
            }
        }
        public int SelectedAlarmIndex
        {
            get { return _selectedAlarmIndex; }
            set
            {
                // Selection properties store the UI's choice without raising notifications or
                // marking the alert changed.
                if (Equals(value, _selectedAlarmIndex)) return;
                _selectedAlarmIndex = value;
            }
        }
        public string RecipientEmailAddress
        {
            get { return _recipientEmailAddress; }
            set
            {
                if (Equals(value, _recipientEmailAddress)) return;
                // An invalid address is rejected with a warning and the previous value is kept.
                // Null and empty strings are accepted, so the box can be cleared.
                if (ValidateEmail(value))
                {
                    _recipientEmailAddress = value;
                    OnPropertyChanged(() => RecipientEmailAddress);
                }
                else
                {
                    MessageBox.Show(LocalisationProvider.GetLocalisedMessage(Manager.Properties.MessageResources.InvalidEmail),
                        LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.Notice), System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Warning);
                }
            }
        }
        public string RecipientEmailListSelectedItem
        {
            get { return _recipientEmailListSelectedItem; }
            set
            {
                if (Equals(value, _recipientEmailListSelectedItem)) return;
                _recipientEmailListSelectedItem = value;
            }
        }

        public string RecipientUserListSelectedItem
        {
            get { return _recipientUserListSelectedItem; }
            set
            {
                if (Equals(value, _recipientUserListSelectedItem)) return;
                _recipientUserListSelectedItem = value;
                
            }
        }
        public User UserListSelectedItem
        {
            get { return _userListSelectedItem; }
            set
            {
                if (Equals(value, _userListSelectedItem)) return;
                _userListSelectedItem = value;
               
            }
        }

        public List<DataBase> DataBaseItemsSource
        {
            get
            {
                // This list and the two below are fetched from AlertHelper each time the property
                // is read, not cached.
                return AlertHelper.GetDataBaseList();
            }
        }

        public List<Cyrinex.Expertis.Engine.SystemDataObjects.User> UserItemsSource
        {
            get
            {
                return AlertHelper.GetUserList();
            }
        }

        public List<Entity> EntityItemsSource
        {
            get
            {
                return AlertHelper.GetEntityList();
            }
        }

        #endregion

        private void LoadAlert()
        {
            // The collections must exist before DeserializeAlert runs, because it fills them from
            // the model.
            Recipients = new ObservableCollection<string>();
            RecipientTables = new ObservableCollection<DesignAlertTable>();
            RecipientTablesMany = new ObservableCollection<DesignAlertTable>();
            RecipientConditions = new DesignAlertConditions();
            FilterTables = new ObservableCollection<DesignAlertTable>();
            FilterTablesMany = new ObservableCollection<DesignAlertTable>();
            FilterConditions = new DesignAlertConditions();
            Message = new DesignAlertMessage();

            AlertHelper.DeserializeAlert(this);
            // Only the unset case is handled here. When a trigger is already stored, the brush
            // field stays null until a trigger setter calls SetValueActionTriggerBrush.
            if (AlertModel.ActionTrigger == 0)
            {
                this._actionTriggerBrush = notSetActionTrigerBrush;
            }
        }

        private int ConvertHoursToMinutes(string hour)
        {
            // Expects an "hh:mm" string. Underscores left by masked input become zeros, so "1_:3_"
            // becomes "10:30", which gives 10 * 60 + 30 = 630, and "08:15" gives 495. An empty or
            // null string gives 0.
            if (string.IsNullOrEmpty(hour)) return 0;
            hour = hour.Replace("_", "0");
            string[] hours = hour.Split(':');

            int minutes = Convert.ToInt32(hours[0]) * 60 + Convert.ToInt32(hours[1]);

            return minutes;
        }

        #region IAlertDesigner Members

        public string Description
        {
            get { return AlertModel.Description; }
            set
            {
                // Ignores a missing model and an unchanged value, so an unchanged description
                // neither notifies nor marks the alert changed.
                if (AlertModel == null || Equals(value, AlertModel.Description)) return;
                AlertModel.Description = value;
                OnPropertyChanged(() => Description);
            }
        }

        public Guid Entity
        {
            get { return AlertModel.IdEntidad; }
            set
            {
                AlertModel.IdEntidad = value;
                OnPropertyChanged(() => Entity);
                OnPropertyChanged(() => EntityName);
            }
        }

        public string EntityName
        {
            get
            {
                // Guid.Empty means no entity is chosen. Any other id is resolved through the
                // repository to the entity's Entidad text.
                if (Entity == Guid.Empty) return string.Empty;

                var model = ModelRepository.GetModel<Entity>(e => e.IDEntidad.Equals(Entity));

                return model.Entidad;
            }
        }

        public string ActionTriggerBrush
        {
            // Bound as the trigger area's colour and also used as the property name under which
            // ValidateProperty reports a missing trigger.
            get { return _actionTriggerBrush; }
            set
            {
                _actionTriggerBrush = value;
                OnPropertyChanged(() => ActionTriggerBrush);
            }
        }

        public override string ValidateProperty(string propertyName)
        {
            // Returns null when the property is valid or is not one of the three that are checked
            // here.
            string errorMessage = null;
            switch (propertyName)
            {
                case "Description":
                    if (string.IsNullOrEmpty(AlertModel.Description))
                        errorMessage = LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.DescriptionIsCompulsory);
                    break;
                case "EntityName":
                    if (Entity == Guid.Empty)
                        errorMessage = LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.EntityIsCompulsory);
                    break;
                case "ActionTriggerBrush":
                    if (AlertModel.ActionTrigger == 0)
                        errorMessage = LocalisationProvider.GetLocalisedText(Manager.Properties.TextResources.ExecutionActionIsCompulsory);
                    break;
            }
            return errorMessage;
        }
        /// <summary>
        /// Validates master fields
        /// </summary>
        /// <returns></returns>
        public bool IsValidMasterField()
        {
            // Applies the same three rules as ValidateProperty to the model: a description, an
            // entity and at least one trigger bit.
            return !String.IsNullOrEmpty(AlertModel.Description) && AlertModel.IdEntidad != Guid.Empty && AlertModel.ActionTrigger != 0;
        }

        /// <summary>
        /// Validates select fields
        /// </summary>
        /// <returns></returns>
        public bool IsValidSelectedFields()
        {
            // An alert without recipient tables passes. With tables, at least one field in any
            // table must be selected before or after.
            if (this.RecipientTables == null || this.RecipientTables.Count == 0) return true;
            var f = SelectedFields(this.RecipientTables);
            return f.Length != 0;
        }

        private string SelectedFields(IList<DesignAlertTable> tables)
        {
            // Builds "Alias.DisplayName" for every field selected before or after. For example,
            // table alias A with X selected and Y not gives "A.X", and nothing selected gives an
            // empty string.
            var selected = from table in tables
                           from field in table.Fields
                           let a = new { table, field }
                           where a.field.IsSelectedAfter || a.field.IsSelectedBefore
                           select (a.table.Alias + "." + a.field.DisplayName);
            return string.Join(", ", selected.ToArray());
        }

        public bool IsValidExtensibility()
        {
            // Extension settings are optional but must be given as a pair. Both empty passes,
            // exactly one empty fails, and both set passes.
            if (string.IsNullOrEmpty(AlertModel.AssemblyName) && string.IsNullOrEmpty(AlertModel.ClassFullName))
                return true;

            if (string.IsNullOrEmpty(AlertModel.AssemblyName) && !string.IsNullOrEmpty(AlertModel.ClassFullName) ||
                !string.IsNullOrEmpty(AlertModel.AssemblyName) && string.IsNullOrEmpty(AlertModel.ClassFullName))
                return false;
            return true;

        }

        #endregion

        public override bool IsValid
        {
            get
            {
                // After a cancel, and when no model exists, validation is skipped.
                if (_isCancel) return true;
                if (AlertModel == null) { return true; }
                // An alert marked deleted skips the field checks so that it can still be accepted.
                if (!AlertModel.State.Equals(Cyrinex.Expertis.Engine.DataObjects.DataObjectState.Deleted))
                {
                    if (!IsValidMasterField()) { return false; }
                    if (!IsValidSelectedFields()) { return false; }
                    if (!IsValidExtensibility()) { return false; }
                }
                return true;
            }
        }

        private void SetValueActionTriggerBrush()
        {
            // Red when no trigger bit is set and light gray otherwise, which keeps the brush in
            // line with the "ActionTriggerBrush" validation message.
            if (this.AlertModel.ActionTrigger == 0)
            {
                this.ActionTriggerBrush = notSetActionTrigerBrush;
            }
            else
            {
                this.ActionTriggerBrush = setActionTrigerBrush;
            }
        }

        static bool ValidateEmail(string email)
        {
            if (String.IsNullOrEmpty(email)) return true;
            var re = new Regex(@"^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase);
            return re.IsMatch(email);
        }

        public void AlertDesignerChanged()
        {
            // Only sets the flag and never clears it, so once an edit is marked, Accept and Cancel
            // stay enabled for this editor.
            _isAlertChanged = true;
        }

        public bool CanExecuteAcceptCommand(object obj)
        {
            // Accept and Cancel share this condition: both become available only after the first
            // marked edit.
            return _isAlertChanged;
        }
        public bool CanExecuteCancelCommand(object obj)
        {
            return _isAlertChanged;
        }
    }
}
