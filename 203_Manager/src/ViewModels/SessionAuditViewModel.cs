/*
 * Lists access log entries as AccessLogUIModel items sorted by Name and filters them by user name,
 * machine, application, session id, login time, logout time and status. Each criterion pairs a
 * field holding the typed value with an operator object chosen from the StringFilterOperators,
 * DateFilterOperators or StatusFilterOperators lists. FitsFilter tests the criteria one after
 * another and rejects an item at the first one that fails. The empty-criteria command sets every
 * field back to null and every operator back to the first entry of its list, so the two must be
 * reset together.
 */
namespace Manager.ViewModels
{
    using Manager.Models;
    using Manager.UIModels;
    using Cyrinex.Expertis.Engine.SystemDataObjects;
    using System.Collections.Generic;
    using System.Linq;

    public class SessionAuditViewModel : AuditBaseViewModel
    {
        /// <summary>
        /// Null when nothing is selected or when the selection is not an AccessLogUIModel.
        /// </summary>
        public AccessLogUIModel SelectedAudit
        {
            get { return SelectedItem as AccessLogUIModel; }
            set { SelectedItem = value; }
        }

        protected override void ExecuteEmptyFilterCriteriaCommand(object param)
        {
            // Base reset runs first; then this view's own criteria are cleared.
            base.ExecuteEmptyFilterCriteriaCommand(param);

            UserNameFilterField = null;
            MachineFilterField = null;
            ApplicationFilterField = null;
            LoginFilterField = null;
            LogoutFilterField = null;
            SessionIdFilterField = null;

            // First throws if an operator list is empty, so each list needs at least one entry for
            // the reset to work.
            UserNameFilterOperator = StringFilterOperators.Cast<object>().First();
            MachineFilterOperator = StringFilterOperators.Cast<object>().First();
            ApplicationFilterOperator = StringFilterOperators.Cast<object>().First();
            LoginFilterOperator = DateFilterOperators.Cast<object>().First();
            LogoutFilterOperator = DateFilterOperators.Cast<object>().First();
            StatusFilterOperator = StatusFilterOperators.Cast<object>().First();
            SessionIdFilterOperator = StringFilterOperators.Cast<object>().First();
        }

        protected override bool FitsFilter(UIModelBase item)
        {
            // Every check below reads from session, so items passed in are expected to be
            // AccessLogUIModel instances.
            var session = item as AccessLogUIModel;

            // GetEnumValue turns the operator object chosen in the UI into an int, which is cast
            // to the operator enum that FitsCustomFilter takes.
            if (!(FitsCustomFilter(session.UserName, (StringFilterOperator)GetEnumValue(UserNameFilterOperator), UserNameFilterField)))
                return false;

            if (!(FitsCustomFilter(session.Machine, (StringFilterOperator)GetEnumValue(MachineFilterOperator), MachineFilterField)))
                return false;

            if (!(FitsCustomFilter(session.ApplicationName, (StringFilterOperator)GetEnumValue(ApplicationFilterOperator), ApplicationFilterField)))
                return false;

            if (!(FitsCustomFilter(session.SessionId, (StringFilterOperator)GetEnumValue(SessionIdFilterOperator), SessionIdFilterField)))
                return false;

            // Login and logout times go through the date variant, paired with a date operator and
            // the text typed into the matching field.
            if (!(FitsCustomDateFilter(session.LoginTime, (DateFilterOperator)GetEnumValue(LoginFilterOperator), LoginFilterField)))
                return false;

            if (!(FitsCustomDateFilter(session.LogoutTime, (DateFilterOperator)GetEnumValue(LogoutFilterOperator), LogoutFilterField)))
                return false;

            // The status choice holds a status value rather than an operator, and its integer is
            // compared directly with session.Status.
            int selectedStatus = GetEnumValue(StatusFilterOperator);
            int? status = null;
            // When the Empty choice is selected, status stays null instead of carrying Empty's
            // numeric value. Any other choice becomes the value that Equals compares against.
            if (selectedStatus != (int)UIModelStatus.Empty)
                status = selectedStatus;
            if (!(FitsCustomFilter(session.Status, StringFilterOperator.Equals, status)))
                return false;

            // Reached only when every criterion above has passed.
            return true;
        }

        protected override IEnumerable<UIModelBase> GetEntityList()
        {
            // Each AccessLog from the repository is wrapped and then sorted by Name; ToList
            // materialises the result once instead of re-running the query on each enumeration.
            return ModelRepository.GetList<AccessLog>().Select(accessLog => new AccessLogUIModel(accessLog))
                .OrderBy(item => item.Name).ToList();
        }

        protected override void InitialiseHeader()
        {
            // Sets the header only and does not call the base implementation.
            Header = LocalisationProvider.GetLocalisedText(Properties.TextResources.SessionAccessRegistry);
        }

        public string UserNameFilterField
        {
            get { return _userNameFilterField; }
            // These setters raise a change notification on every assignment, even when the value
            // is unchanged, so the reset command always notifies each field.
            set
            {
                _userNameFilterField = value;
                OnPropertyChanged(() => UserNameFilterField);
            }
        }
        public string MachineFilterField
        {
            get { return _machineFilterField; }
            set
            {
                _machineFilterField = value;
                OnPropertyChanged(() => MachineFilterField);
            }
        }
        public string ApplicationFilterField
        {
            get { return _applicationFilterField; }
            set
            {
                _applicationFilterField = value;
                OnPropertyChanged(() => ApplicationFilterField);
            }
        }
        public string LoginFilterField
        {
            get { return _loginFilterField; }
            set
            {
                _loginFilterField = value;
                OnPropertyChanged(() => LoginFilterField);
            }
        }
        public string LogoutFilterField
        {
            get { return _logoutFilterField; }
            set
            {
                _logoutFilterField = value;
                OnPropertyChanged(() => LogoutFilterField);
            }
        }
        public string SessionIdFilterField
        {
            get { return _sessionIdFilterField; }
            set
            {
                _sessionIdFilterField = value;
                OnPropertyChanged(() => SessionIdFilterField);
            }
        }

        /// <summary>
        /// Operators are typed object because they hold whichever entry was picked from the
        /// operator lists; GetEnumValue converts them back into numbers.
        /// </summary>
        public object UserNameFilterOperator
        {
            get { return _userNameFilterOperator; }
            set
            {
                _userNameFilterOperator = value;
                OnPropertyChanged(() => UserNameFilterOperator);
            }
        }
        public object MachineFilterOperator
        {
            get { return _machineFilterOperator; }
            set
            {
                _machineFilterOperator = value;
                OnPropertyChanged(() => MachineFilterOperator);
            }
        }
        public object ApplicationFilterOperator
        {
            get { return _applicationFilterOperatorFilterOperator; }
            set
            {
                _applicationFilterOperatorFilterOperator = value;
                OnPropertyChanged(() => ApplicationFilterOperator);
            }
        }
        /// <summary>
        /// No filter step reads this operator, and the reset command does not touch it.
        /// </summary>
        public object AccessStatusOperator
        {
            get { return _accessStatusOperator; }
            set
            {
                _accessStatusOperator = value;
                OnPropertyChanged(() => AccessStatusOperator);
            }
        }
        public object LoginFilterOperator
        {
            get { return _loginFilterOperator; }
            set
            {
                _loginFilterOperator = value;
                OnPropertyChanged(() => LoginFilterOperator);
            }
        }
        public object LogoutFilterOperator
        {
            get { return _logoutFilterOperator; }
            set
            {
                _logoutFilterOperator = value;
                OnPropertyChanged(() => LogoutFilterOperator);
            }
        }
        public object StatusFilterOperator
        {
            get { return _statusFilterOperator; }
            set
            {
                _statusFilterOperator = value;
                OnPropertyChanged(() => StatusFilterOperator);
            }
        }
        public object SessionIdFilterOperator
        {
            get { return _sessionIdFilterOperator; }
            set
            {
                _sessionIdFilterOperator = value;
                OnPropertyChanged(() => SessionIdFilterOperator);
            }
        }

        /// <summary>
        /// Backing fields for the criteria; all of them start null until the reset command or the
        /// UI assigns them.
        /// </summary>
        private string _userNameFilterField;
        private string _machineFilterField;
        private string _applicationFilterField;
        private string _loginFilterField;
        private string _logoutFilterField;
        private string _sessionIdFilterField;
        private object _userNameFilterOperator;
        private object _machineFilterOperator;
        private object _applicationFilterOperatorFilterOperator;
        private object _accessStatusOperator;
        private object _loginFilterOperator;
        private object _logoutFilterOperator;
        private object _statusFilterOperator;
        private object _sessionIdFilterOperator;
    }
}
