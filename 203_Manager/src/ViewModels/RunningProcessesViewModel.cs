/*
 * Shows the processes the application service reports as running and lets the user end them. The
 * list is loaded once, at construction, and can be filtered on machine, user and caption; adding
 * is always off. Deleting works on SelectedItems: after confirmation, each selected process is
 * aborted through the service with the application token and removed from the view.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Manager.Models;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Cyrinex.Expertis.Engine.UI;
using Manager.Properties;

namespace Manager.ViewModels
{
    public class RunningProcessesViewModel : FilterableWorkspaceViewModel
    {
        /// <summary>
        /// Nothing here fills this; delete is enabled only when it holds at least one item.
        /// </summary>
        public IList SelectedItems { get; set; }

        public RunningProcessesViewModel()
        {
            LoadDataList();
        }

        #region implementation of abstract methods

        protected override void LoadDataList()
        {
            var list = GetRunningProcesses();
            // The service result is cast to the non-generic IList that ListCollectionView takes.
            DataList = new System.Windows.Data.ListCollectionView((IList)list);
        }

        private IList<ProcessInfo> GetRunningProcesses()
        {
            var appSrv = new ApplicationService();
            return appSrv.GetAllProcessInfo();
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.RunningProcesses);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            var filterableProperties = GetFilterableProperties();
            Filter = FilterMachine.CompileFilterLambda(typeof(ProcessInfo), filterableProperties);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string>
                       {
                           "Machine",
                           "UserName",
                           "Caption",
                       };
        }

        public override bool CanExecuteAddCommand()
        {
            return false;
        }

        public override bool CanExecuteDeleteCommand()
        {
            return SelectedItems!=null && SelectedItems.Count>0;
        }


        public override void ExecuteDeleteCommand()
        {
            if (CanExecuteDeleteCommand())
            {
                // The selection is copied to a list first, because removing rows from DataList
                // below can change SelectedItems while it is still being enumerated.
                var processToCloseList = SelectedItems.Cast<ProcessInfo>().ToList();
                
                // Several items get the plural confirmation and a single item the singular one.
                // Any answer but Yes cancels the whole delete.
                if (processToCloseList.Count > 1)
                {
                    if (DataList != null && MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.ConfirmDeleteElements), LocalisationProvider.GetLocalisedText(TextResources.Delete), MessageBoxButton.YesNo) != MessageBoxResult.Yes)
                        return;
                }
                else if (DataList != null  && MessageBox.Show(LocalisationProvider.GetLocalisedMessage(MessageResources.ConfirmDeleteElement), LocalisationProvider.GetLocalisedText(TextResources.Delete), MessageBoxButton.YesNo) != MessageBoxResult.Yes)
                    return;

                foreach (var process in processToCloseList)
                {
                    // Each session is aborted before its row is removed from the view.
                    CloseSession(process.ProcessId);
                    DataList.Remove(process);
                }
            }
        }

        private void CloseSession(Guid processId)
        {
            var appService = new ApplicationService();
            appService.AbortProcess(processId, ExpertisApp.Token);
        }
        #endregion
    }
}
