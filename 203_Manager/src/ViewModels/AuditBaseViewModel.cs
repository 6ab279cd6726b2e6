/*
 * Provides the shared behaviour of read-only audit list screens. Derived classes supply
 * GetEntityList and FitsFilter, and ExecuteLoadDataList, run by the filter command, pulls the
 * entities, keeps those that pass the filter and exposes them as DataList through a
 * ListCollectionView. FitsCustomFilter and FitsCustomDateFilter are helpers for FitsFilter
 * overrides; each compares a property against a user criterion by its string form and treats a
 * blank criterion as a match. The constructor fills the operator lists and creates both filter
 * commands, while add and delete are always disabled.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Data;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.BE;

namespace Manager.ViewModels
{
    public class AuditBaseViewModel : MasterDetailViewModel
    {
        private BasicCommand _emptyFilterCriteriaCommand;
        private BasicCommand _executeFilterCommand;

        #region Custom Virtual Methods

        /// <summary>
        /// Returns null here, and ExecuteLoadDataList calls ToList on the result, so any derived
        /// class whose filter command runs must override this.
        /// </summary>
        protected virtual IEnumerable<UIModelBase> GetEntityList()
        {
            return null;
        }

        /// <summary>
        /// The default keeps every item, so without an override the full entity list is shown.
        /// </summary>
        protected virtual bool FitsFilter(UIModelBase item)
        {
            return true;
        }

        protected virtual void ExecuteEmptyFilterCriteriaCommand(object param)
        {

        }

        protected virtual bool CanExecuteEmptyFilterCriteriaCommand(object param)
        {
            return true;
        }

        /// <summary>
        /// Filtering happens during the load, so running the filter simply reloads the list with
        /// the current criteria.
        /// </summary>
        protected virtual void ExecuteExecuteFilterCommand(object param)
        {
            ExecuteLoadDataList();
        }

        protected virtual bool CanExecuteExecuteFilterCommand(object param)
        {
            return true;
        }

        #endregion


        protected virtual void ExecuteLoadDataList()
        {

            // The whole list is materialised before filtering, and each reload replaces DataList
            // with a new view rather than refreshing the old one.
            var list = GetEntityList().ToList();
            
            //  apply filter
            list = list.Where(item => FitsFilter(item)).ToList();

            DataList = new ListCollectionView(list);
        }

        /// <summary>
        /// Returns true when the criterion is null or its text is empty, so unset fields never
        /// exclude an item; otherwise both sides are compared lowercased through ToString.
        /// </summary>
        protected bool FitsCustomFilter(object propertyValue, StringFilterOperator filterOperator, object filterValue)
        {
            if (filterValue == null || filterValue.ToString() == string.Empty)
            {
                return true;
            }
            switch (filterOperator)
            {

                // Contains is a case-insensitive substring test: a property "Admin" with criterion
                // "adm" matches, and a null property never matches.
                case StringFilterOperator.Contains:
                    if (propertyValue == null && filterValue == null)
                    {
                        return true;
                    }
                    if (propertyValue == null && filterValue != null)
                    {
                        return false;
                    }
                    return propertyValue.ToString().ToLower().Contains(filterValue.ToString().ToLower());
                  

                // Equals compares the whole lowercased texts, so "ADMIN" equals "admin".
                case StringFilterOperator.Equals:
                    if (propertyValue == null && filterValue == null)
                    {
                        return true;
                    }
                    if ((propertyValue != null && filterValue == null) || (propertyValue == null && filterValue != null))
                    {
                        return false;
                    }
                    return propertyValue.ToString().ToLower() == filterValue.ToString().ToLower();


                // Not is the reverse of Equals, so a null property counts as different and
                // matches.
                case StringFilterOperator.Not:
                    if (propertyValue == null && filterValue == null)
                    {
                        return false;
                    }
                    if ((propertyValue != null && filterValue == null) || (propertyValue == null && filterValue != null))
                    {
                        return true;
                    }

                    return propertyValue.ToString().ToLower() != filterValue.ToString().ToLower();

                // Operator values not handled here exclude every item.
                default:
                    return false;
            }
            
        }

        /// <summary>
        /// Uses the same blank-criterion rule as FitsCustomFilter. BiggerThan and SmallerThan parse
        /// both sides with DateTime.TryParse, and a side that fails to parse becomes
        /// DateTime.MinValue, so it compares as the earliest possible date.
        /// </summary>
        protected bool FitsCustomDateFilter(object propertyValue, DateFilterOperator filterOperator, object filterValue)
        {
            if (filterValue == null || filterValue.ToString() == string.Empty)
            {
                return true;
            }

            DateTime propertyBiggerValueParse, filterBiggerValueParse, propertySmallerValueParse, filterSmallerValueParse;

            switch (filterOperator)
            {

                case DateFilterOperator.Equals:
                    if (propertyValue == null && filterValue == null)
                    {
                        return true;
                    }
                    if ((propertyValue != null && filterValue == null) || (propertyValue == null && filterValue != null))
                    {
                        return false;
                    }
                    // Compares texts, not parsed dates, so values that denote the same moment in
                    // different formats do not match.
                    return propertyValue.ToString().ToLower() == filterValue.ToString().ToLower();


                case DateFilterOperator.BiggerThan:
                    if (propertyValue == null && filterValue == null)
                    {
                        return false;
                    }
                    if ((propertyValue != null && filterValue == null) || (propertyValue == null && filterValue != null))
                    {
                        // A null property passes both BiggerThan and SmallerThan, unlike Equals,
                        // where it fails.
                        return true;
                    }
                    propertyBiggerValueParse = new DateTime();
                    DateTime.TryParse(propertyValue.ToString(), out propertyBiggerValueParse);
                    filterBiggerValueParse = new DateTime();
                    DateTime.TryParse(filterValue.ToString(), out filterBiggerValueParse);
                    // Only strictly later dates pass, so a property equal to the criterion is
                    // excluded; SmallerThan below likewise keeps only strictly earlier dates.
                    return (propertyBiggerValueParse.CompareTo(filterBiggerValueParse) > 0);


                case DateFilterOperator.SmallerThan:

                    if (propertyValue == null && filterValue == null)
                    {
                        return false;
                    }
                    if ((propertyValue != null && filterValue == null) || (propertyValue == null && filterValue != null))
                    {
                        return true;
                    }
                    DateTime.TryParse(propertyValue.ToString(), out propertySmallerValueParse);
                    DateTime.TryParse(filterValue.ToString(), out filterSmallerValueParse);
                    return (propertySmallerValueParse.CompareTo(filterSmallerValueParse) < 0);
                default:
                    return false;
            }
        }

        /// <summary>
        /// Audit data is only viewed here: both this and CanExecuteAddCommand return false for
        /// every derived screen.
        /// </summary>
        public override bool CanExecuteDeleteCommand()
        {
            return false;
        }

        public override bool CanExecuteAddCommand()
        {
            return false;
        }
        
        // Comandos
        public BasicCommand EmptyFilterCriteriaCommand
        {
            get { return _emptyFilterCriteriaCommand; }
            set
            {
                _emptyFilterCriteriaCommand = value;
                OnPropertyChanged(() => EmptyFilterCriteriaCommand);
            }
        }
        public BasicCommand ExecuteFilterCommand
        {
            get { return _executeFilterCommand; }
            set
            {
                _executeFilterCommand = value;
                OnPropertyChanged(() => ExecuteFilterCommand);
            }
        }
        /// <summary>
        /// The commands wrap virtual methods, so the overrides in derived classes are what run when
        /// the commands fire.
        /// </summary>
        private void LoadCommands()
        {
            EmptyFilterCriteriaCommand = new BasicCommand(ExecuteEmptyFilterCriteriaCommand, CanExecuteEmptyFilterCriteriaCommand);
            ExecuteFilterCommand = new BasicCommand(ExecuteExecuteFilterCommand, CanExecuteExecuteFilterCommand);
        }

        public IEnumerable AccessFilterOperators { get; set; }
        public IEnumerable StringFilterOperators { get; set; }
        public IEnumerable DateFilterOperators { get; set; }
        public IEnumerable StatusFilterOperators { get; set; }

        /// <summary>
        /// Fills the list of choices for each filter operator enum through EnumerateHelper.
        /// </summary>
        protected void LoadEnumsSource()
        {
            AccessFilterOperators = EnumerateHelper.GetEnumList<EntityAccessModeForSearch>();
            StringFilterOperators = EnumerateHelper.GetEnumList<StringFilterOperator>();
            DateFilterOperators = EnumerateHelper.GetEnumList<DateFilterOperator>();
            StatusFilterOperators = EnumerateHelper.GetEnumList<AccessStatusForSearch>();
        }

        /// <summary>
        /// Reads the numeric value of a selected EnumUIModel; null or any other object yields 0,
        /// the same result as an enum member whose value is 0.
        /// </summary>
        protected int GetEnumValue(object enumerate)
        {
            var enumUImodel = enumerate as EnumUIModel;
            return enumUImodel == null ? 0 : enumUImodel.Value;
        }

        /// <summary>
        /// Operator lists and commands are created here, before any derived constructor body runs.
        /// </summary>
        public AuditBaseViewModel()
        {
            LoadEnumsSource();
            LoadCommands();
        }
    }
}
