/*
 * Lists entity access log entries and filters them by criteria the user enters. GetEntityList
 * loads every EntityAccessLogView from ModelRepository, wraps each in an
 * EntityAccessLogViewUIModel and sorts by Name. FitsFilter then tests one item against each text
 * field and its selected operator, through FitsCustomFilter and FitsCustomDateFilter, and rejects
 * the item at the first check that fails. The access and status checks take their value from the
 * selected operator item, not from a text field. ExecuteEmptyFilterCriteriaCommand clears the text
 * fields and resets each operator to the first entry of its list.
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
    public class EntityAuditViewModel : AuditBaseViewModel {
        /// <summary>
        /// Filter text typed by the user, one field per column. The setters only store the value
        /// and raise a change notice.
        /// </summary>
        private string _userNameFilterField;
        private string _machineFilterField;
        private string _entityFilterField;
        private string _databaseFilterField;
        private string _programFilterField;
        private string _dateFilterField;
        private string _accessFilterField;
        private string _registryAccessedField;

        /// <summary>
        /// Selected combo entries, held as object and turned into an int by GetEnumValue when
        /// FitsFilter uses them. ExecuteEmptyFilterCriteriaCommand sets each one to the first entry
        /// of its list.
        /// </summary>
        private object _userNameFilterOperator;
        private object _machineFilterOperator;
        private object _entityFilterOperator;
        private object _databaseFilterOperator;
        private object _programFilterOperator;
        private object _dateFilterOperator;
        private object _accessFilterOperator;
        private object _registryAccessedFilterOperator;
        private object _statusFilterOperator;

        #region properties

        /// <summary>
        /// The as cast gives null when SelectedItem is empty or holds another UIModelBase type.
        /// </summary>
        public EntityAccessLogViewUIModel SelectedAudit {
            get { return SelectedItem as EntityAccessLogViewUIModel; }
            set { SelectedItem = value; }
        }

        public string UserNameFilterField {
            get { return _userNameFilterField; }
            set { _userNameFilterField = value; OnPropertyChanged(() => UserNameFilterField); }
        }

        public string MachineFilterField {
            get { return _machineFilterField; }
            set { _machineFilterField = value; OnPropertyChanged(()=> MachineFilterField); }
        }

        public string EntityFilterField {
            get { return _entityFilterField; }
            set { _entityFilterField = value; OnPropertyChanged(()=> EntityFilterField); }
        }

        public string DatabaseFilterField {
            get { return _databaseFilterField; }
            set { _databaseFilterField = value; OnPropertyChanged(()=> DatabaseFilterField); }
        }

        public string ProgramFilterField {
            get { return _programFilterField; }
            set { _programFilterField = value; OnPropertyChanged(()=> ProgramFilterField); }
        }

        public string DateFilterField {
            get { return _dateFilterField; }
            set { _dateFilterField = value; OnPropertyChanged(()=> DateFilterField); }
        }

        public string AccessFilterField {
            get { return _accessFilterField; }
            set { _accessFilterField = value; OnPropertyChanged(()=> AccessFilterField); }
        }

        public string RegistryAccessedField {
            get { return _registryAccessedField; }
            set { _registryAccessedField = value; OnPropertyChanged(()=> RegistryAccessedField); }
        }

        public object UserNameFilterOperator {
            get { return _userNameFilterOperator; }
            set { _userNameFilterOperator = value; OnPropertyChanged(() => UserNameFilterOperator); }
        }

        public object MachineFilterOperator {
            get { return _machineFilterOperator; }
            set { _machineFilterOperator = value; OnPropertyChanged(()=> MachineFilterOperator); }
        }

        public object EntityFilterOperator {
            get { return _entityFilterOperator; }
            set { _entityFilterOperator = value; OnPropertyChanged(()=> EntityFilterOperator); }
        }

        public object DatabaseFilterOperator {
            get { return _databaseFilterOperator; }
            set { _databaseFilterOperator = value; OnPropertyChanged(()=> DatabaseFilterOperator); }
        }

        public object ProgramFilterOperator {
            get { return _programFilterOperator; }
            set { _programFilterOperator = value; OnPropertyChanged(()=> ProgramFilterOperator); }
        }

        public object DateFilterOperator {
            get { return _dateFilterOperator; }
            set { _dateFilterOperator = value; OnPropertyChanged(()=> DateFilterOperator); }
        }

        public object AccessFilterOperator {
            get { return _accessFilterOperator; }
            set { _accessFilterOperator = value; OnPropertyChanged(()=> AccessFilterOperator); }
        }

        public object RegistryAccessedFilterOperator {
            get { return _registryAccessedFilterOperator; }
            set { _registryAccessedFilterOperator = value; OnPropertyChanged(()=> RegistryAccessedFilterOperator); }
        }

        public object StatusFilterOperator {
            get { return _statusFilterOperator; }
            set { _statusFilterOperator = value; OnPropertyChanged(()=> StatusFilterOperator); }
        }
        #endregion

        #region protected methods

        /// <summary>
        /// Every row is loaded and wrapped. The Select type argument makes the result a list of
        /// UIModelBase, as the override's return type needs, and OrderBy sorts by Name in the
        /// default culture-sensitive string order.
        /// </summary>
        protected override IEnumerable<UIModelBase> GetEntityList() {
            var accessLogList = ModelRepository.GetList<EntityAccessLogView>().ToList();

            var list =
                accessLogList.Select<EntityAccessLogView, UIModelBase>(
                    entityAccessLogView => new EntityAccessLogViewUIModel(entityAccessLogView)).OrderBy(item => item.Name).ToList();
            
            return list;
        }

        /// <summary>
        /// The cast result is used without a null check, so each item must be an
        /// EntityAccessLogViewUIModel, as GetEntityList produces. Checks run in a fixed order and
        /// stop at the first miss, so an item is kept only when every criterion passes.
        /// </summary>
        protected override bool FitsFilter(UIModelBase item) {
            var entityAccessLogViewUIModel = item as EntityAccessLogViewUIModel;

            // Each operator entry is converted by GetEnumValue and cast to StringFilterOperator,
            // so the string operator list must hold values of that enum.
            var fits = FitsCustomFilter(entityAccessLogViewUIModel.User, (StringFilterOperator)GetEnumValue(UserNameFilterOperator), UserNameFilterField);

            if (!fits)
                return false;

            fits = FitsCustomFilter(entityAccessLogViewUIModel.Machine, (StringFilterOperator)GetEnumValue(MachineFilterOperator), MachineFilterField);

            if (!fits)
                return false;

            fits = FitsCustomFilter(entityAccessLogViewUIModel.Entity, (StringFilterOperator)GetEnumValue(EntityFilterOperator), EntityFilterField);

            if (!fits)
                return false;

            fits = FitsCustomFilter(entityAccessLogViewUIModel.Database, (StringFilterOperator)GetEnumValue(DatabaseFilterOperator), DatabaseFilterField);

            if (!fits)
                return false;

            fits = FitsCustomFilter(entityAccessLogViewUIModel.Program, (StringFilterOperator)GetEnumValue(ProgramFilterOperator), ProgramFilterField);

            if (!fits)
                return false;

            // The date column uses FitsCustomDateFilter with a DateFilterOperator cast. Here this.
            // selects the property, which shares its name with the enum type.
            fits = FitsCustomDateFilter(entityAccessLogViewUIModel.DateTime, (DateFilterOperator)GetEnumValue(this.DateFilterOperator), DateFilterField);

            if (!fits)
                return false;

            fits = FitsCustomFilter(entityAccessLogViewUIModel.RegistryAccessed, (StringFilterOperator)GetEnumValue(RegistryAccessedFilterOperator), RegistryAccessedField);

            if (!fits)
                return false;

            // Access has no text field: the selected operator's value is itself the value compared
            // with Equals. A value of 4 is passed as null instead, and any other value, e.g. 2, is
            // passed as 2.
            int accessFilter = GetEnumValue(AccessFilterOperator);
            int? accessIntFilter = null;

            if(accessFilter != 4) {
                accessIntFilter = accessFilter;
            }

            fits = FitsCustomFilter(entityAccessLogViewUIModel.Access, StringFilterOperator.Equals, accessIntFilter);
            if (!fits)
                return false;
            
            // Status follows the same pattern: 7 is passed as null, and any other value is passed
            // as itself and compared with Equals.
            int statusFilter = GetEnumValue(this.StatusFilterOperator);
            int? statusIntFilter = null;

            if(statusFilter != 7) {
                statusIntFilter = statusFilter;
            }

            fits = FitsCustomFilter(entityAccessLogViewUIModel.Status, StringFilterOperator.Equals, statusIntFilter);
            if (!fits)
                return false;

            return true;
        }

        protected override void InitialiseHeader() {
            // Sets the header from localised text without calling the base implementation.
            Header = LocalisationProvider.GetLocalisedText(TextResources.EntityAccessRegistry);
        }

        /// <summary>
        /// The base reset runs first, then each text field is emptied and each operator is set to
        /// the first entry of its list. The casts need those lists to be List&lt;EnumUIModel&gt;,
        /// and First throws if a list is empty.
        /// </summary>
        protected override void ExecuteEmptyFilterCriteriaCommand(object param) {
            base.ExecuteEmptyFilterCriteriaCommand(param);

            UserNameFilterField = string.Empty;
            MachineFilterField = string.Empty;
            EntityFilterField = string.Empty;
            DatabaseFilterField = string.Empty;
            ProgramFilterField = string.Empty;
            DateFilterField = string.Empty;
            RegistryAccessedField = string.Empty;

            UserNameFilterOperator = ((List<EnumUIModel>)StringFilterOperators).First();
            MachineFilterOperator = ((List<EnumUIModel>)StringFilterOperators).First();
            EntityFilterOperator = ((List<EnumUIModel>)StringFilterOperators).First();
            DatabaseFilterOperator = ((List<EnumUIModel>)StringFilterOperators).First();
            ProgramFilterOperator = ((List<EnumUIModel>)StringFilterOperators).First();
            DateFilterOperator = ((List<EnumUIModel>)DateFilterOperators).First();
            AccessFilterOperator = ((List<EnumUIModel>)AccessFilterOperators).First();
            RegistryAccessedFilterOperator = ((List<EnumUIModel>)StringFilterOperators).First();
            StatusFilterOperator = ((List<EnumUIModel>)StatusFilterOperators).First();
        }

        #endregion
    }
}
