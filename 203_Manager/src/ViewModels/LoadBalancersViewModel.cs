/*
 * Workspace that lists load balancers from the model repository as LoadBalancerUIModel items and
 * exposes the selected item's Machine value for editing and validation. The constructor loads the
 * list once into a ListCollectionView. Each selection change re-raises Machine so that bound
 * editors follow the selection. Filtering matches on Machine only, and a new item is added to the
 * list behind the view, selected, and then filtered again.
 */
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Data;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    public class LoadBalancersViewModel : FilterableWorkspaceViewModel
    {
        //--------------------------------------------------------------------------------------
        public LoadBalancerUIModel SelectedLoadBalancer
        {
            get { return SelectedItem as LoadBalancerUIModel; }
            set { SelectedItem = value; }
        }

        //--------------------------------------------------------------------------------------
        public LoadBalancersViewModel()
        {
            LoadDataList();
        }

        //--------------------------------------------------------------------------------------
        protected override void LoadDataList()
        {

            // Each LoadBalance is wrapped in a new UI model and the list is sorted by Name, so
            // every load creates fresh wrappers.
            List<LoadBalancerUIModel> loadBalancers = ModelRepository.GetList<LoadBalance>()
                                                                     .Select(balancer => new LoadBalancerUIModel(balancer))
                                                                     .OrderBy(item => item.Name)
                                                                     .ToList();
            DataList = new ListCollectionView(loadBalancers);
        }

        //--------------------------------------------------------------------------------------
        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();

            // Machine reads from the selected item, so its binding has to be told whenever the
            // selection moves.
            OnPropertyChanged(() => Machine);
        }
        //--------------------------------------------------------------------------------------
        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.LoadBalancers);
        }

        //--------------------------------------------------------------------------------------
        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            List<string> filterableProperties = GetFilterableProperties();

            // The compiled filter matches LoadBalancerUIModel items on the property names that
            // GetFilterableProperties returns.
            this.Filter = FilterMachine.CompileFilterLambda(typeof(LoadBalancerUIModel), filterableProperties);
        }

        //--------------------------------------------------------------------------------------
        protected override List<string> GetFilterableProperties()
        {
            return new List<string>
                       {
                           "Machine"
                       };
        }

        //--------------------------------------------------------------------------------------
        public override string ValidateProperty(string propertyName)
        {
            ValidationError = null;

            // A null propertyName means the whole object is being validated, so Machine is checked
            // then as well. An empty Machine, which includes having no selection, yields the
            // localised compulsory-field message.
            if (ValidationError == null)
                if (propertyName == null || propertyName == "Machine")
                {
                    if (string.IsNullOrEmpty(Machine))
                        ValidationError = LocalisationProvider.GetLocalisedText(TextResources.MachineNameIsCompulsory);
                }

            return ValidationError;
        }

        //--------------------------------------------------------------------------------------
        protected override void AddNewEntityBase()
        {
            // The cast of SourceCollection relies on LoadDataList having built DataList from a
            // List<LoadBalancerUIModel>; any other source type would fail the cast.
            var newLoadBalancerItem = new LoadBalancerUIModel();
            newLoadBalancerItem.InitialiseNewData();
            ((IList<LoadBalancerUIModel>)DataList.SourceCollection).Add(newLoadBalancerItem);

            // The new item is selected first, and then the current filter text is applied again so
            // the view is evaluated with the item present. NotifyDataChanged then reports the
            // change.
            SelectedLoadBalancer = newLoadBalancerItem;
            ApplyFilter(this.Filter.FilterText);
            NotifyDataChanged();
        }

        //--------------------------------------------------------------------------------------
        public override bool CanExecuteDeleteCommand()
        {
            // DataList.Count is the view's count after filtering, so deletion stays disabled when
            // the filter hides every item.
            return DataList.Count > 0 && SelectedLoadBalancer != null;
        }

        //--------------------------------------------------------------------------------------
        public string Machine
        {
            get
            {
                // With nothing selected, the getter yields an empty string, which validation
                // reports as missing, and the setter discards the value.
                return SelectedLoadBalancer == null ? string.Empty : SelectedLoadBalancer.Machine;
            }
            set {
                if (SelectedLoadBalancer!=null)
                    SelectedLoadBalancer.Machine = value;
            }
        }
    }
}
