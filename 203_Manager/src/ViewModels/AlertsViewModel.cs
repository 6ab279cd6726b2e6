/*
 * Lists alerts from the model repository as AlertUIModel wrappers sorted by name, in a
 * ListCollectionView that a filter over the Description property narrows. The constructor fills
 * the list. Adding an alert appends a wrapper to that same source list, selects it, reapplies the
 * current filter text and opens an AlertViewModel workspace for it. The edit command opens or
 * reuses a workspace for the alert passed as its parameter.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Input;
using System.Windows.Data;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Cyrinex.Expertis.Engine.UI;
using Manager.UIModels;
using Manager.Properties;

namespace Manager.ViewModels
{
    public class AlertsViewModel : FilterableWorkspaceViewModel
    {
        public AlertUIModel SelectedAlert
        {
            // Returns null when the selected item is not an AlertUIModel.
            get { return SelectedItem as AlertUIModel; }
            set { SelectedItem = value; }
        }

        public AlertsViewModel()
        {

            this.LoadDataList();

        }

        protected override void LoadDataList()
        {
            base.LoadDataList();

            var query = from alert in ModelRepository.GetList<Alert>()
                        select new AlertUIModel(alert)
                        into item
                        orderby item.Name
                        select item;

            // ToList yields a List<AlertUIModel>, which AddNewEntityBase depends on when it casts
            // SourceCollection back to IList<AlertUIModel> to append new alerts.
            var lista_to_list = query.ToList();

            this.DataList = new ListCollectionView(lista_to_list);

        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();

            this.Header = LocalisationProvider.GetLocalisedText(TextResources.Alert);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            var properties = GetFilterableProperties();

            // Filtering matches only on Description, while the list is ordered by Name.
            this.Filter = FilterMachine.CompileFilterLambda(typeof(AlertUIModel), properties);
        }

        protected override List<string> GetFilterableProperties()
        {
            var properties = new List<string>
            {
                "Description"
            };

            return properties;
        }

        protected override void AddNewEntityBase()
        {
            var newAlert = ModelRepository.GetNewModel<Alert>();

            // A new alert gets a fresh Guid, the Message alert type and the current user's ID
            // before it is wrapped.
            newAlert.IdAlert = Guid.NewGuid();
            newAlert.AlertType = (Int32)Cyrinex.Expertis.Engine.AlertType.Message;
            newAlert.IdUsuario = ExpertisApp.Token.UserID;

            // Create view model for new entity
            var newAlertUIModel = new AlertUIModel(newAlert);
            newAlertUIModel.InitialiseNewData();
            ((IList<AlertUIModel>)DataList.SourceCollection).Add(newAlertUIModel);

            // Select the new item
            this.SelectedAlert = newAlertUIModel;

            // Make sure that it is visible
            this.ApplyFilter(Filter.FilterText);

            // Edit the new item
            this.NotifyDataChanged();
            string nuevoAlertTitle = LocalisationProvider.GetLocalisedText(TextResources.NewAlert);
            var item = new WorkspaceItemModel { DisplayName = nuevoAlertTitle };
            // The raw Alert model is passed, not the wrapper, with this list as parent workspace.
            var workspace = new WorkspaceViewModel(item) { ContentViewModel = new AlertViewModel(newAlert, this), ParentWorkspace = this };
            workspace.ShowWorkspace();
            
            
        }

        #region Commands

        public ICommand EditCommand
        {
            // Each read creates a new BasicCommand instance.
            get { return new BasicCommand(OnEditCommand); }
        }

        public void OnEditCommand(object obj)
        {
            // Parameters that are not AlertUIModel are ignored.
            if (obj is AlertUIModel)
            {
                var alert = (AlertUIModel)obj;
                // An open workspace found by the alert's Id is reused. A new one is built only
                // when the lookup returns null.
                var workspace = MainViewModel.GetWorkspace(alert.Id);
                if (workspace == null)
                {
                    string alertTitle = string.Format("{0}: {1}", LocalisationProvider.GetLocalisedText(TextResources.Alert), alert.Name);
                    var item = new WorkspaceItemModel { DisplayName = alertTitle };
                    workspace = new WorkspaceViewModel(item) { ContentViewModel = new AlertViewModel(alert.Data, this), ParentWorkspace = this };
                }

                workspace.ShowWorkspace();
                
            }
        }
      


        #endregion
    }
}
