/*
 * Presents every Business record as a sorted, filterable list of BusinessUIModel wrappers and
 * edits the Assembly value of the selected one. LoadDataList builds the list view over a plain
 * List, and both AddNewEntityBase and ValidateProperty rely on that List being the view's source
 * collection. Assembly reads and writes through SelectedBusiness, so a selection change must
 * announce Assembly again. Validation compares Assembly against every item's value to reject
 * blanks and duplicates, and Save All stops while an error stands.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows.Data;
using Manager.Models;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    class BusinessesViewModel : FilterableWorkspaceViewModel
    {
        public BusinessUIModel SelectedBusiness
        {
            // Null when nothing is selected or when the selected item is not a BusinessUIModel.
            get { return SelectedItem as BusinessUIModel; }
            set { SelectedItem = value; }
        }

        public BusinessesViewModel()
            : base()
        {
            LoadDataList();
        }

        protected override void LoadDataList()
        {
            // The List built here becomes DataList.SourceCollection, and the later casts to
            // IList<BusinessUIModel> depend on it staying this type.
            List<BusinessUIModel> list = ModelRepository.GetList<Business>().Select(business => new BusinessUIModel(business))
                .OrderBy(item => item.Name).ToList();
            DataList = new ListCollectionView(list);
        }
        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(Properties.TextResources.Business);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            var fields = GetFilterableProperties();
            // Compiles the filter over the BusinessUIModel property names from
            // GetFilterableProperties, which is only Assembly here.
            Filter = FilterMachine.CompileFilterLambda(typeof(BusinessUIModel), fields);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string>() { "Assembly" };
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();
            // Assembly is read through the selection, so bindings must read it again whenever the
            // selection moves.
            OnPropertyChanged(() => Assembly);
        }
        public override void ExecuteSaveAllCommand()
        {
            // Save All does nothing while validation reports an error.
            if (!IsValid)
                return;
            base.ExecuteSaveAllCommand();
        }

        public string Assembly
        {
            get 
            {
                if (SelectedBusiness != null)
                    return SelectedBusiness.Assembly;
                // With no selection this returns an empty string rather than null, so validation
                // reports the value as missing.
                return string.Empty;
            }
            set
            {
                // An assignment made with no selection is dropped.
                if (SelectedBusiness != null)
                    SelectedBusiness.Assembly = value;
            }
        }

        protected override void AddNewEntityBase()
        {
            BusinessUIModel newBusiness = new BusinessUIModel();
            newBusiness.InitialiseNewData();
            ((IList<BusinessUIModel>)DataList.SourceCollection).Add(newBusiness);

            SelectedBusiness = newBusiness;
            // Applies the current filter text again so the new entry is tested against the active
            // filter like every other item.
            ApplyFilter(Filter.FilterText);

            // The new item was appended to the source list, so the last position is where it sits.
            DataList.MoveCurrentToLast();
            NotifyDataChanged();
        }

        public override string ValidateProperty(string propertyName)
        {
            ValidationError = null;

            // A null propertyName means a whole-object check, so Assembly is validated in that
            // case too.
            if (ValidationError == null && (propertyName == null || propertyName == "Assembly"))
            {
                if (string.IsNullOrEmpty(Assembly))
                    ValidationError = LocalisationProvider.GetLocalisedText(Properties.TextResources.AssemblyIsCompulsory);
                else
                {
                    List<BusinessUIModel> list = ((IList<BusinessUIModel>)DataList.SourceCollection).Where(item => item.Assembly.Equals(Assembly)).ToList();
                    // The selected item is itself in the list, so only a count above one means
                    // another business shares the value. For example, two items with Assembly "X"
                    // give a count of 2 and the ExistsAlready message. String Equals is
                    // case-sensitive here.
                    if (list.Count() > 1)
                        ValidationError = LocalisationProvider.GetLocalisedText(Properties.TextResources.ExistsAlready);
                }
            }

            return ValidationError;
        }
    }
}
