/*
 * Edits machine records, loaded from the model repository as MachineUIModel items sorted by name.
 * The selected machine's fields appear as flat properties that return defaults and ignore writes
 * while nothing is selected. Combo sources come from enum lists cached on first read and from a
 * user dictionary that is rebuilt on every read, whose Nothing.Value entry stands for no user.
 * Setting a description checks it case-insensitively against every stored machine. A clash stores
 * null as the description and sets a flag that ValidateProperty reports until the selection
 * changes or a name passes the check.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using Manager.Models;
using Manager.UIModels;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.ViewModels.Dialogs;
using Manager.Properties;
using System.Linq.Expressions;

using TextResources = Manager.Properties.TextResources;
using Cyrinex.Expertis.Engine.UI;

namespace Manager.ViewModels
{
    public class MachinesViewModel : FilterableWorkspaceViewModel
    {
        /// <summary>
        /// These enum lists are built on first read and then reused for the life of the view model.
        /// </summary>
        private IEnumerable _authenticationModes;
        private IEnumerable _useReportServices;
        private IEnumerable _reportExecutionModes;

        public MachineUIModel SelectedMachine
        {
            get { return (SelectedItem as MachineUIModel); }
            set
            {
                SelectedItem = value;
            }
        }

        /// <summary>
        /// Cleared by IsValidMachineName when a name already exists. It is set back to true on each
        /// selection change, so a newly selected machine does not inherit the previous error.
        /// </summary>
        private bool _isValidMachineName = true;
        public MachinesViewModel()
            : base()
        {
            LoadDataList();
        }

        public object SelectedUser
        {
            // Reads the machine's Guid? UserID, while the setter receives keys from the Users
            // dictionary: either Nothing.Value or a Guid written as a string.
            get { return (SelectedMachine != null) ? SelectedMachine.UserID : null; }
            set
            {
                // A null value is ignored and does not clear the user. Clearing happens only
                // through Nothing.Value, and any other value must be the string form of a Guid, or
                // the Guid constructor throws.
                if (value == null)
                    return;

                if (SelectedMachine == null)
                    return;

                if (value == Nothing.Value)
                    SelectedMachine.UserID = null;
                else
                    SelectedMachine.UserID = new Guid(value.ToString());

                OnPropertyChanged(() => SelectedUser);
            }
        }

        protected override void LoadDataList()
        {
            List<MachineUIModel> machines = ModelRepository.GetList<Machine>()
                .Select(program => new MachineUIModel(program))
                .OrderBy(item => item.Name)
                .ToList();

            DataList = new ListCollectionView(machines);
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            // The duplicate-name flag belongs to the item being edited, so it is reset before the
            // new item's fields are announced.
            _isValidMachineName = true;

            // Every flat property reads through SelectedMachine, so each one is raised for its
            // bound control to reload.
            OnPropertyChanged(() => MachineDescription);

            OnPropertyChanged(() => AuthenticationMode);

            OnPropertyChanged(() => UserID);

            OnPropertyChanged(() => UseReportService);

            OnPropertyChanged(() => SessionIdleTimeout);

            OnPropertyChanged(() => ReportExecutionMode);

            OnPropertyChanged(() => SelectedUser);

            OnPropertyChanged(() => UseFastData);

        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Machines);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            List<string> properties = GetFilterableProperties();
            // The filter is compiled from the string property names listed in
            // GetFilterableProperties, read against MachineUIModel.
            Filter = FilterMachine.CompileFilterLambda(typeof(MachineUIModel), properties);

        }

        protected override List<string> GetFilterableProperties()
        {
            List<string> filterProperties = new List<string>()
                                                { "MachineDescription",
                                                  "AuthenticationModeDisplay",
                                                  "UserDisplay",
                                                  "EnterpriseDisplay",
                                                  "ReportPath",
                                                  "UseReportServiceDisplay",
                                                  "ReportExecutionModeDisplay" };

            return filterProperties;
        }

        protected override void AddNewEntityBase()
        {
            MachineUIModel machine = new MachineUIModel();
            // The cast of SourceCollection below relies on LoadDataList having wrapped a List of
            // MachineUIModel. Any other source type would make the cast throw.
            machine.InitialiseNewData();

            ((IList<MachineUIModel>)(DataList.SourceCollection)).Add(machine);

            // The new machine is selected before the filter is reapplied with the current text and
            // the view's position is moved to the last item.
            SelectedMachine = machine;

            ApplyFilter(Filter.FilterText);
            DataList.MoveCurrentToLast();
            NotifyDataChanged();

        }

        public IEnumerable AuthenticationModes
        {
            get
            {
                if (_authenticationModes == null)
                {
                    _authenticationModes = EnumerateHelper.GetEnumList<Cyrinex.Expertis.Engine.AuthenticationMode>();
                }

                return _authenticationModes;
            }
        }

        public Dictionary<object, string> Users
        {
            get
            {
                // Queried again from the repository on each read, so every binding refresh builds
                // a fresh dictionary ordered by CUsuario.
                List<User> users = ModelRepository.GetList<User>().OrderBy(u => u.CUsuario).ToList();

                Dictionary<object, string> source = new Dictionary<object, string>();

                // The first key pairs Nothing.Value with empty text to give an empty choice. User
                // keys are IDUsuario converted to strings, which the SelectedUser setter parses
                // back into a Guid.
                source.Add(Nothing.Value, string.Empty);

                foreach (User user in users)
                {
                    source.Add(user.IDUsuario.ToString(), user.CUsuario);
                }
                return source;
            }
        }

        public IEnumerable UseReportServices
        {
            get
            {
                if (_useReportServices == null)
                {
                    _useReportServices = EnumerateHelper.GetEnumList<UseReportServiceValue>();
                }

                return _useReportServices;
            }
        }

        public IEnumerable ReportExecutionModes
        {
            get
            {
                if (_reportExecutionModes == null)
                {
                    _reportExecutionModes = EnumerateHelper.GetEnumList<Cyrinex.Expertis.Engine.ReportExecutionMode>();
                }

                return _reportExecutionModes;
            }
        }

        public string MachineDescription
        {
            get
            {
                if (SelectedMachine != null)
                    return SelectedMachine.MachineDescription;
                else
                    return string.Empty;
            }
            set
            {
                if (SelectedMachine != null)
                {
                    // A name that clashes is stored as null rather than kept, so the item does not
                    // hold the duplicate. Example: with "Server1" stored, typing "server1" stores
                    // null and ValidateProperty reports MachineNameExists.
                    if (IsValidMachineName(value))
                        SelectedMachine.MachineDescription = value;
                    else
                        SelectedMachine.MachineDescription = null;
                }
            }
        }

        public int AuthenticationMode
        {
            get
            {
                // Returns -1 while nothing is selected. The same default is used for
                // UseReportService and ReportExecutionMode, while SessionIdleTimeout defaults to 0
                // and UseFastData to false.
                if (SelectedMachine != null)
                    return SelectedMachine.AuthenticationMode;
                else
                    return -1;
            }
            set
            {
                if (SelectedMachine != null)
                    SelectedMachine.AuthenticationMode = value;
            }
        }

        public Guid? UserID
        {
            get
            {
                if (SelectedMachine != null)
                    return SelectedMachine.UserID;
                else
                    return null;
            }
            set
            {
                if (SelectedMachine != null)
                    SelectedMachine.UserID = value;
            }
        }

        public int UseReportService
        {
            get
            {
                if (SelectedMachine != null)
                    return SelectedMachine.UseReportService;
                else
                    return -1;
            }
            set
            {
                if (SelectedMachine != null)
                    SelectedMachine.UseReportService = value;
            }
        }
        
        public bool UseFastData
        {
            get
            {
                if (SelectedMachine == null)
                    return false;
                else
                    return SelectedMachine.UseFastData;
            }
            set
            {
                if (SelectedMachine != null)
                    SelectedMachine.UseFastData = value;
            }
        }

        public int SessionIdleTimeout
        {
            get
            {
                if (SelectedMachine != null)
                    return SelectedMachine.SessionIdleTimeout;
                else
                    return 0;
            }
            set
            {
                if (SelectedMachine != null)
                    SelectedMachine.SessionIdleTimeout = value;
            }
        }

        public int ReportExecutionMode
        {
            get
            {
                if (SelectedMachine != null)
                    return SelectedMachine.ReportExecutionMode;
                else
                    return -1;
            }
            set
            {
                if (SelectedMachine != null)
                    SelectedMachine.ReportExecutionMode = value;
            }
        }

        #region IDataErrorInfo Members

        public override string ValidateProperty(string propertyName)
        {
            // The duplicate flag takes priority and returns its message before ValidationError is
            // reset. Only when no clash is pending does the empty-name check run.
            if (!_isValidMachineName && (propertyName == null || propertyName == "MachineDescription"))
                return ValidationError = LocalisationProvider.GetLocalisedText(TextResources.MachineNameExists);

            ValidationError = null;

            if (ValidationError == null)
            {
                if (propertyName == null || propertyName == "MachineDescription")
                {
                    if (string.IsNullOrEmpty(MachineDescription))
                    {
                        ValidationError = LocalisationProvider.GetLocalisedText(TextResources.MachineNameIsCompulsory);
                    }
                }
            }

            return ValidationError;
        }

        private bool IsValidMachineName(string name)       
        {
            // Compares against every machine in the repository after lowercasing both sides,
            // skipping entries whose DescMaquina is null.
            IEnumerable<Machine> machines = ModelRepository.GetList<Machine>();

            foreach (Machine item in machines)
            {

                if (item.DescMaquina != null && item.DescMaquina.ToLower() == name.ToLower())
                {
                    // Records the error both in ValidationError and in the flag, because
                    // ValidateProperty clears ValidationError on each call and relies on the flag
                    // to report the clash again.
                    ValidationError = LocalisationProvider.GetLocalisedText(TextResources.MachineNameExists);
                    _isValidMachineName = false;
                    return false;
                }
            }
            // A passing name resets the flag and clears any earlier clash message.
            _isValidMachineName = true;
            ValidationError = null;
            return true;
        }
        #endregion
    }

}
