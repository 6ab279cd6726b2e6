/*
 * Edits the single Application configuration record as a workspace: LoadData takes the first
 * Application from ModelRepository into Data, and most public properties read and write straight
 * through to it. Those setters return early when the value is unchanged and otherwise call
 * NotifyDataChanged. The four assembly setters also clear their matching class name and, when set
 * to null, their full-name field, which lives only in the view model. Enum lists for the combo
 * boxes are filled once in the constructor before Data is loaded. RefreshView reloads Data and
 * raises a general change notice, and adding and deleting are turned off.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels {
    /// <summary>
    /// Takes workspace behaviour such as Header, RefreshView and the add and delete command checks
    /// from WorkspaceViewModel, and overrides those below.
    /// </summary>
    public class ApplicationConfigViewModel : WorkspaceViewModel {

        /// <summary>
        /// These hold assembly full names for display only and are never written to Data. They
        /// start as empty strings, and the matching assembly setter resets one to null when its
        /// assembly is set to null.
        /// </summary>
        private string _profileassemblyFullName = string.Empty;
        private string _loginActionAssemblyFullName = string.Empty;
        private string _dBActionAssemblyFullName = string.Empty;
        private string _cryptoAssemblyFullName = string.Empty;

        /// <summary>
        /// Interface types offered through LoginActionAssemblyFilter and ProfileAssemblyFilter.
        /// They start as ILoginAction and IProfile and can be replaced through those properties,
        /// which raises a change notice.
        /// </summary>
        private Type _loginActionAssemblyFilter = typeof (ILoginAction);
        private Type _profileAssemblyFilter = typeof (IProfile);

        private Application _data;

        /// <summary>
        /// Setting Data raises a notice for Data only. The wrapper properties below are not
        /// re-announced, which is why RefreshView raises its own notice afterwards.
        /// </summary>
        public Application Data {
            get { return _data; }
            set { _data = value; OnPropertyChanged(() => Data); }
        }

        public bool AllowChangePwd {
            get { return Data.AllowChangePwd; }
            set { if (Data.AllowChangePwd == value) return; Data.AllowChangePwd = value; NotifyDataChanged(() => AllowChangePwd); }
        }

        public string AssemblyPath {
            get { return Data.AssemblyPath; }
            set { if (Data.AssemblyPath == value) return; Data.AssemblyPath = value; NotifyDataChanged(() => AssemblyPath); }
        }

        public string CryptoAssembly {
            get { return Data.CryptoAssembly; }
            set {
                if (Data.CryptoAssembly == value) return;
                Data.CryptoAssembly = value;
                // Changing the assembly clears any class chosen from the old one, through
                // CryptoClass's own setter, so that notice comes before this one. The full name is
                // cleared only when the assembly becomes null. Example: switching from assembly A
                // to B sets CryptoClass to null but leaves CryptoAssemblyFullName as it was.
                CryptoClass = null;
                if(value == null)
                    CryptoAssemblyFullName = null;
                NotifyDataChanged(() => CryptoAssembly);
            }
        }

        public string CryptoClass {
            get { return Data.CryptoClass; }
            set { if (Data.CryptoClass == value) return; Data.CryptoClass = value; NotifyDataChanged(() => CryptoClass); }
        }

        public string DBActionAssembly {
            get { return Data.DBActionAssembly; }
            set {
                if (Data.DBActionAssembly == value) return;
                Data.DBActionAssembly = value;
                // Same rule as CryptoAssembly: the class is cleared on any change, and the full
                // name is cleared only when the new assembly is null.
                DBActionClass = null;
                if(value == null)
                    DBActionAssemblyFullName = null;

                NotifyDataChanged(() => DBActionAssembly);
            }
        }

        public string DBActionClass {
            get { return Data.DBActionClass; }
            set { if (Data.DBActionClass == value) return; Data.DBActionClass = value; NotifyDataChanged(() => DBActionClass); }
        }

        public DateTime? DictionaryVersion {
            get { return Data.DictionaryVersion; }
            set { if (Data.DictionaryVersion == value) return; Data.DictionaryVersion = value; NotifyDataChanged(() => DictionaryVersion); }
        }

        public int HostChannel {
            // Null is reported as -1, which matches the extra entry that LoadEnumsSource adds to
            // HostChannels, so a binding has an item to select.
            get { return Data.HostChannel ?? -1; }
            set {
                // A null Data.HostChannel compares as -1, so picking -1 again while it is already
                // null returns here without a notification.
                if ((Data.HostChannel ?? -1) == value) return;
                // Through this setter, -1 is stored as null and any other value, e.g. 2, is stored
                // as 2.
                if (value == -1)
                    Data.HostChannel = null;
                else
                    Data.HostChannel = value;
                NotifyDataChanged(() => HostChannel);
            }
        }

        public int? HostPort {
            get { return Data.HostPort; }
            set { if (Data.HostPort == value) return; Data.HostPort = value; NotifyDataChanged(() => HostPort); }
        }

        public string IconsPath {
            get { return Data.IconsPath; }
            set { if (Data.IconsPath == value) return; Data.IconsPath = value; NotifyDataChanged(() => IconsPath); }
        }

        /// <summary>
        /// Backed by Data.IDAutentication, but the notice names AuthenticationMode so that bindings
        /// to this property update.
        /// </summary>
        public int AuthenticationMode {
            get { return Data.IDAutentication; }
            set {
                if (Data.IDAutentication == value) return; Data.IDAutentication = value; NotifyDataChanged(() => AuthenticationMode);
            }
        }

        public string LoginActionAssembly {
            get { return Data.LoginActionAssembly; }
            set
            {
                if (Data.LoginActionAssembly == value) return;
                Data.LoginActionAssembly = value;
                // Same rule as CryptoAssembly: the class is cleared on any change, and the full
                // name is cleared only on null.
                LoginActionClass = null;
                if(value == null)
                    LoginActionAssemblyFullName = null;
                NotifyDataChanged(() => LoginActionAssembly);
            }
        }

        public string LoginActionClass {
            get { return Data.LoginActionClass; }
            set { if (Data.LoginActionClass == value) return; Data.LoginActionClass = value; NotifyDataChanged(() => LoginActionClass); }
        }

        public int LoginAttempts {
            get { return Data.LoginAttempts; }
            set { if (Data.LoginAttempts == value) return; Data.LoginAttempts = value; NotifyDataChanged(() => LoginAttempts); }
        }

        public string MailServer {
            get { return Data.MailServer; }
            set { if (Data.MailServer == value) return; Data.MailServer = value; NotifyDataChanged(() => MailServer); }
        }

        public string MailServerPassword {
            get { return Data.MailServerPassword; }
            set { if (Data.MailServerPassword == value) return; Data.MailServerPassword = value; NotifyDataChanged(() => MailServerPassword); }
        }

        public int? MailServerPort {
            get { return Data.MailServerPort; }
            set { if (Data.MailServerPort == value) return; Data.MailServerPort = value; NotifyDataChanged(() => MailServerPort); }
        }

        public string MailServerUser {
            get { return Data.MailServerUser; }
            set { if (Data.MailServerUser == value) return; Data.MailServerUser = value; NotifyDataChanged(() => MailServerUser); }
        }

        public bool MailServerSSL {
            get { return Data.MailServerSSL; }
            set { if (Data.MailServerSSL == value) return; Data.MailServerSSL = value; NotifyDataChanged(() => MailServerSSL); }
        }

        public bool OverrideProcesses {
            get { return Data.OverrideProcesses; }
            set { if (Data.OverrideProcesses == value) return; Data.OverrideProcesses = value; NotifyDataChanged(() => OverrideProcesses); }
        }

        public string ProfileAssembly {
            get { return Data.ProfileAssembly; }
            set {
                if (Data.ProfileAssembly == value) return;
                Data.ProfileAssembly = value;
                // Same rule as CryptoAssembly: the class is cleared on any change, and the full
                // name is cleared only on null.
                ProfileClass = null;
                if(value == null)
                    ProfileAssemblyFullName = null;
                NotifyDataChanged(() => ProfileAssembly);
            }
        }

        public string ProfileClass {
            get { return Data.ProfileClass; }
            set { if (Data.ProfileClass == value) return; Data.ProfileClass = value; NotifyDataChanged(() => ProfileClass); }
        }

        public int PwdExpireDays {
            get { return Data.PwdExpireDays; }
            set { if (Data.PwdExpireDays == value) return; Data.PwdExpireDays = value; NotifyDataChanged(() => PwdExpireDays); }
        }

        public int PwdHistoryCount {
            get { return Data.PwdHistoryCount; }
            set { if (Data.PwdHistoryCount == value) return; Data.PwdHistoryCount = value; NotifyDataChanged(() => PwdHistoryCount); }
        }

        public string PwdValidateDesc {
            get { return Data.PwdValidateDesc; }
            set { if (Data.PwdValidateDesc == value) return; Data.PwdValidateDesc = value; NotifyDataChanged(() => PwdValidateDesc); }
        }

        public string PwdValidateExp {
            get { return Data.PwdValidateExp; }
            set { if (Data.PwdValidateExp == value) return; Data.PwdValidateExp = value; NotifyDataChanged(() => PwdValidateExp); }
        }

        public string ReportPath {
            get { return Data.ReportPath; }
            set { if (Data.ReportPath == value) return; Data.ReportPath = value; NotifyDataChanged(() => ReportPath); }
        }

        public int UseReportService {
            get { return Data.UseReportService; }
            set { if (Data.UseReportService == value) return; Data.UseReportService = value; NotifyDataChanged(() => UseReportService); }
        }

        public int SecurityMode {
            get { return Data.SecurityMode; }
            set { if (Data.SecurityMode == value) return; Data.SecurityMode = value; NotifyDataChanged(() => SecurityMode); }
        }

        public int SessionLifeTime {
            get { return Data.SessionLifeTime; }
            set { if (Data.SessionLifeTime == value) return; Data.SessionLifeTime = value; NotifyDataChanged(() => SessionLifeTime); }
        }

        public int SessionIdleTimeout {
            get { return Data.SessionIdleTimeout; }
            set { if (Data.SessionIdleTimeout == value) return; Data.SessionIdleTimeout = value; NotifyDataChanged(() => SessionIdleTimeout); }
        }

        public int ReportExecutionMode {
            get { return Data.ReportExecutionMode; }
            set { if (Data.ReportExecutionMode == value) return; Data.ReportExecutionMode = value; NotifyDataChanged(() => ReportExecutionMode); }
        }

        public bool ViewSmallMenuIcon {
            get { return Data.ViewSmallMenuIcon; }
            set { if (Data.ViewSmallMenuIcon == value) return; Data.ViewSmallMenuIcon = value; NotifyDataChanged(() => ViewSmallMenuIcon); }
        }

        public string AlertEmailFrom {
            get { return Data.AlertEmailFrom; }
            set { if (Data.AlertEmailFrom == value) return; Data.AlertEmailFrom = value; NotifyDataChanged(() => AlertEmailFrom); }
        }

        public bool UseFastData {
            get { return Data.UseFastData; }
            set { if (Data.UseFastData == value) return; Data.UseFastData = value; NotifyDataChanged(() => UseFastData); }
        }

        public int? FastDataPort {
            get { return Data.FastDataPort; }
            set { if (Data.FastDataPort == value) return; Data.FastDataPort = value; NotifyDataChanged(() => FastDataPort); }
        }

        /// <summary>
        /// Unlike the Data-backed properties, these setters have no equality check and call
        /// OnPropertyChanged. Setting the same value still raises a notice, and nothing is written
        /// to Data.
        /// </summary>
        public string ProfileAssemblyFullName {
            get { return _profileassemblyFullName; }
            set { _profileassemblyFullName = value; OnPropertyChanged(() => ProfileAssemblyFullName); }
        }

        public string LoginActionAssemblyFullName {
            get { return _loginActionAssemblyFullName; }
            set { _loginActionAssemblyFullName = value; OnPropertyChanged(() => LoginActionAssemblyFullName); }
        }

        public string DBActionAssemblyFullName {
            get { return _dBActionAssemblyFullName; }
            set { _dBActionAssemblyFullName = value; OnPropertyChanged(() => DBActionAssemblyFullName); }
        }

        public string CryptoAssemblyFullName {
            get { return _cryptoAssemblyFullName; }
            set { _cryptoAssemblyFullName = value; OnPropertyChanged(() => CryptoAssemblyFullName); }
        }

        /// <summary>
        /// These are plain auto-properties with no change notice, and RefreshView does not refill
        /// them.
        /// </summary>
        public IEnumerable AuthenticationModes { get; set; }

        public IEnumerable HostChannels { get; set; }

        public IEnumerable UseReportServiceValues { get; set; }

        public IEnumerable ReportExecutionModes { get; set; }

        public IEnumerable SecurityModes { get; set; }

        public Type LoginActionAssemblyFilter {
            get { return _loginActionAssemblyFilter; }
            set { _loginActionAssemblyFilter = value; OnPropertyChanged(()=> LoginActionAssemblyFilter); }
        }

        public Type ProfileAssemblyFilter {
            get { return _profileAssemblyFilter; }
            set { _profileAssemblyFilter = value; OnPropertyChanged(() => ProfileAssemblyFilter); }
        }

        /// <summary>
        /// Both loads run during construction, so the lists and Data are in place before a view
        /// binds. The lists raise no notice, so filling them later would not reach an existing
        /// binding.
        /// </summary>
        public ApplicationConfigViewModel() : base() {
            LoadEnumsSource();
            LoadData();
        }

        private void LoadData() {
            // Only the first Application returned is kept. With an empty list Data becomes null,
            // and the wrapper properties, which all dereference Data, cannot then be used.
            Data = ModelRepository.GetList<Application>().FirstOrDefault();
        }

        private void LoadEnumsSource() {
            AuthenticationModes = EnumerateHelper.GetEnumList<AuthenticationMode>();
            // The helper result is cast to IEnumerable<EnumUIModel> and copied into a new list, so
            // adding the -1 entry does not alter what the helper returned. The cast throws if the
            // helper returns another element type.
            var hostChannels = new List<EnumUIModel>((IEnumerable<EnumUIModel>)EnumerateHelper.GetEnumList<HostChannel>());
            // This entry has only Value set and stands for a null HostChannel, as the HostChannel
            // property maps it.
            hostChannels.Add(new EnumUIModel { Value = -1 });
            HostChannels = hostChannels;
            UseReportServiceValues = EnumerateHelper.GetEnumList<UseReportServiceValue>();
            ReportExecutionModes = EnumerateHelper.GetEnumList<ReportExecutionMode>();
            SecurityModes = EnumerateHelper.GetEnumList<SecurityMode>();
        }

        protected override void InitialiseHeader() {
            // The base runs first, so the localised text set here replaces any header the base
            // sets.
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.ApplicationConfiguration);
        }

        public override void RefreshView() {
            base.RefreshView();
            // Data is re-read from the repository. Because the wrapper properties read through
            // Data, the notice that follows is what makes bindings pick up the new values.
            LoadData();
            OnPropertyChanged("");
        }

        /// <summary>
        /// The screen edits the one Application that LoadData picks, so the add and delete commands
        /// are disabled.
        /// </summary>
        public override bool CanExecuteAddCommand() {
            return false;
        }

        public override bool CanExecuteDeleteCommand() {
            return false;
        }
    }
}
