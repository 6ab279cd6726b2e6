/*
 * Presents the enterprise list as a filterable workspace. LoadDataList wraps every Enterprise in
 * an EnterpriseUIModel, sorted by Name, and properties such as IsAdmin, EnterpriseDescription, CIF
 * and SelectedMenu read and write through the current selection. IsSaas, set in the constructor
 * from ExpertisApp.IsSaasClient, drives both IsSaasVisible and whether the add command can run.
 * Saving is skipped while the view model is invalid. Deleting an enterprise asks for a replacement
 * and, if one is chosen, moves that enterprise's databases, groups, machines and users to it.
 */
using Manager.UIModels;
using Cyrinex.Expertis.Engine.UI;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using Manager.Properties;
using Manager.Views.userControls.dialogs;
using Cyrinex.Expertis.Engine;
using Manager.ViewModels.Dialogs;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.ViewModels
{
    internal class EnterprisesViewModel : FilterableWorkspaceViewModel
    {
        private bool _isSaas;
        /// <summary>
        /// Kept in step with _isSaas by the IsSaas setter.
        /// </summary>
        private Visibility _isSaasVisible;

        public EnterpriseUIModel SelectedEnterprise
        {
            get
            {
                return this.SelectedItem as EnterpriseUIModel;
            }
            set
            {
                this.SelectedItem = value;
            }
        }

        public Dictionary<object, string> MenuList
        {
            get
            {
                // Builds a new dictionary on every read instead of caching it.
                return Util.GetCompleteMenuListWithNullValue();
            }
        }

        public bool IsSaas
        {
            get { return _isSaas; }
            set
            {
                _isSaas = value;
                // Hidden rather than Collapsed, so the hidden controls still keep their layout
                // space.
                IsSaasVisible = _isSaas ? Visibility.Visible : Visibility.Hidden;
                OnPropertyChanged(() => IsSaas);
            }
        }

        public Visibility IsSaasVisible
        {
            get { return _isSaasVisible; }
            set
            {
                _isSaasVisible = value;
                OnPropertyChanged(() => IsSaasVisible);
            }
        }
        public EnterprisesViewModel()
        {
            // Set before loading, so the visibility and the add-command state are in place from
            // the start.
            IsSaas = ExpertisApp.IsSaasClient;
            this.LoadDataList();
        }

        public object SelectedMenu
        {
            get
            {
                return this.SelectedEnterprise == null
                           ? null
                           : this.SelectedEnterprise.MenuID;
            }
            set
            {
                // A null value is ignored. Nothing.Value clears the menu, and any other value is
                // cast to a menu Guid, which throws if the value is of another type.
                if (value == null) return;
                if (value == Nothing.Value)
                {
                    this.SelectedEnterprise.MenuID = null;
                }
                else
                {
                    this.SelectedEnterprise.MenuID = (Guid)value;
                }
                OnPropertyChanged(() => SelectedMenu);
            }
        }

        protected override void LoadDataList()
        {
            var enterpriseItems = ModelRepository.GetList<Enterprise>()
                .Select(enterprise => new EnterpriseUIModel(enterprise))
                ;
            // ToList gives a List source, which AddNewEntityBase casts to IList<EnterpriseUIModel>
            // when it appends.
            var orderedEntItems =
                enterpriseItems.OrderBy(item => item.Name).ToList();
            this.DataList = new ListCollectionView(orderedEntItems);
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            this.Header =
                LocalisationProvider.GetLocalisedText(TextResources.Enterprise);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            List<string> filterableProperties = this.GetFilterableProperties();
            this.Filter = FilterMachine.CompileFilterLambda(
                typeof(EnterpriseUIModel), filterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            // Only the name is searchable in this workspace.
            return new List<string> { "Name" };
        }

        protected override void OnSelectedItemChanged()
        {
            base.OnSelectedItemChanged();
            // The wrappers read through SelectedEnterprise, so they are raised again when the
            // selection moves.
            OnPropertyChanged(() => IsAdmin);
            OnPropertyChanged(() => EnterpriseDescription);
            OnPropertyChanged(() => CIF);
            OnPropertyChanged(() => SelectedMenu);
        }

        public override bool CanExecuteAddCommand()
        {
            // New enterprises can only be added for SaaS clients.
            return IsSaas;
        }

        public bool IsAdmin
        {
            get
            {
                // False when nothing is selected, and writes are ignored in that case.
                return this.SelectedEnterprise != null &&
                       this.SelectedEnterprise.IsAdmin;
            }
            set
            {
                if (this.SelectedEnterprise != null)
                {
                    this.SelectedEnterprise.IsAdmin = value;
                }
            }
        }

        public string EnterpriseDescription
        {
            get
            {
                return this.SelectedEnterprise == null
                           ? string.Empty
                           : this.SelectedEnterprise.EnterpriseDescription;
            }
            set
            {
                if (this.SelectedEnterprise != null)
                {
                    this.SelectedEnterprise.EnterpriseDescription = value;
                }
            }
        }

        public string CIF
        {
            get
            {
                return this.SelectedEnterprise == null
                           ? string.Empty
                           : this.SelectedEnterprise.CIF;
            }
            set
            {
                if (this.SelectedEnterprise != null)
                {
                    this.SelectedEnterprise.CIF = value;
                }
                
                // Unlike the other wrappers, CIF raises its own change even when nothing is
                // selected.
                OnPropertyChanged(() => CIF);
            }
        }

        public override void ExecuteSaveAllCommand()
        {
            // When the view model is invalid the save does not run at all, and no message is given
            // here.
            if (this.IsValid)
            {
                base.ExecuteSaveAllCommand();
            }
        }

        protected override void AddNewEntityBase()
        {
            EnterpriseUIModel ent = new EnterpriseUIModel();
            ent.InitialiseNewData();
            ((IList<EnterpriseUIModel>)this.DataList.SourceCollection).Add(ent);
            this.SelectedEnterprise = ent;
            this.ApplyFilter(this.Filter.FilterText);
            this.DataList.MoveCurrentToLast();
            NotifyDataChanged();
        }

        public override string ValidateProperty(string propertyName)
        {
            this.ValidationError = null;
            switch (propertyName)
            {
                case "EnterpriseDescription":
                    // Only the description is validated, and its error reuses the NameIsCompulsory
                    // text.
                    if (string.IsNullOrEmpty(this.EnterpriseDescription))
                    {
                        this.ValidationError =
                            LocalisationProvider.GetLocalisedText(TextResources.NameIsCompulsory);
                    }
                    break;
            }
            return this.ValidationError;
        }

        protected override void DeleteCurrentSelectedItem()
        {
            // Every other enterprise in the view is offered as a replacement; this needs
            // SelectedEnterprise to be non-null.
            var filteredList = this.DataList.Cast<EnterpriseUIModel>().Where(item => item.EnterpriseID != this.SelectedEnterprise.EnterpriseID);
            List<UIModelBase> dependencieList = filteredList.Cast<UIModelBase>().ToList();
            var viewModel = new DeleteWithDependenciesConfirmationViewModel(typeof(DeleteWithDependenciesConfirmationView), this.SelectedEnterprise, false);
            viewModel.Title = LocalisationProvider.GetLocalisedText(TextResources.DeleteMenu);
            viewModel.UIModelList = dependencieList;
            viewModel.ShowDialog();
            // If the dialog is cancelled or closed, nothing is deleted.
            if (viewModel.DialogResult == false || viewModel.DialogResult == null)
                return;
            // The id is captured before the model and list entry are removed.
            Guid enterpriseToDelete = this.SelectedEnterprise.EnterpriseID;
            ModelRepository.DeleteModel(this.SelectedEnterprise.Data);
            this.DataList.Remove(SelectedEnterprise);
            var selectedEnterprise = viewModel.SelectedUIModel as EnterpriseUIModel;
            // Without a chosen replacement the enterprise is still deleted, and its dependants
            // keep the old id.
            if (selectedEnterprise == null) return;
            // For example, deleting E with F picked sets IDEmpresa from E's id to F's on
            // databases, and then on groups, machines and users below.
            var databases = ModelRepository.GetList<DataBase>(item => item.IDEmpresa.Equals(enterpriseToDelete));
            foreach (var database in databases)
            {
                database.IDEmpresa = selectedEnterprise.EnterpriseID;
            }

            var groups = ModelRepository.GetList<Group>(item => item.IDEmpresa.Equals(enterpriseToDelete));
            foreach (var group in groups)
            {
                group.IDEmpresa = selectedEnterprise.EnterpriseID;
            }

            var maquinas = ModelRepository.GetList<Machine>(item => item.IDEmpresa.Equals(enterpriseToDelete));
            foreach (var maquina in maquinas)
            {
                maquina.IDEmpresa = selectedEnterprise.EnterpriseID;
            }

            var users = ModelRepository.GetList<User>(item => item.IDEmpresa.Equals(enterpriseToDelete));
            foreach (var user in users)
            {
                user.IDEmpresa = selectedEnterprise.EnterpriseID;
            }

            // Reports the change once, after all four reassignments.
            AppManager.NotifyDataChanged();
        }
    }
}
