/*
 * Shows the active sessions returned by ManagerService and lets the user end them. The constructor
 * wraps each session in an ActiveSessionModel and assigns the list to DataList. The DataList
 * setter selects the first row and runs the inherited filtering, which builds the filter the first
 * time through SetFilterMachine. Adding is disabled. Deleting works on the multi-selection in
 * SelectedItems: it asks for confirmation, logs each session out through ApplicationService and
 * removes its row.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Data;
using Manager.Models;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.ViewModels
{
    public class ActiveSessionsViewModel : FilterableWorkspaceViewModel
    {
        /// <summary>
        /// Set from outside this class; null or empty disables deletion, and every entry must be an
        /// ActiveSessionModel or the cast in ExecuteDeleteCommand throws.
        /// </summary>
        public IList SelectedItems { get; set; }

        public ActiveSessionsViewModel()
        {
            // Runs after the base constructors, which have already called InitialiseHeader through
            // virtual dispatch, so Header and FilterContent exist when the list arrives.
            LoadDataList();
        }

        protected override void LoadDataList()
        {
            // get data
            var list = GetSessions();

            DataList = new ListCollectionView(list);
        }

        private List<ActiveSessionModel> GetSessions()
        {
            var managerService = new ManagerService();
            var items = managerService.GetSessions();
            return items.Select(data => new ActiveSessionModel(data)).ToList();
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(Properties.TextResources.ActiveSessions);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();

            var filterable = GetFilterableProperties();
            // The filter machine is built once, on the first ApplyFilter, against
            // ActiveSessionModel and the property names returned below.
            Filter = FilterMachine.CompileFilterLambda(typeof(ActiveSessionModel), filterable);
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string>() { "Machine", "UserName", "ActiveSessionbase", "ApplicationName" };
        }

        public override bool CanExecuteAddCommand()
        {
            return false;
        }

        public override bool CanExecuteDeleteCommand()
        {
            return SelectedItems != null && SelectedItems.Count != 0;
        }

        public override void ExecuteDeleteCommand()
        {
            if (CanExecuteDeleteCommand())
            {
                // ask for confirmation
                var sessionsToDelete = SelectedItems.Cast<ActiveSessionModel>().ToList();

                // More than one session uses the plural confirmation text; a single one uses the
                // singular text.
                if (sessionsToDelete.Count > 1)
                {
                    if (DataList == null ||
                        MessageBox.Show(LocalisationProvider.GetLocalisedMessage(
                            Properties.MessageResources.ConfirmDeleteElements), LocalisationProvider.GetLocalisedText(
                                Properties.TextResources.Delete), MessageBoxButton.YesNo) != MessageBoxResult.Yes)
                        return;
                }
                else
                {
                    if (DataList == null ||
                        MessageBox.Show(LocalisationProvider.GetLocalisedMessage(
                            Properties.MessageResources.ConfirmDeleteElement), LocalisationProvider.GetLocalisedText(
                                Properties.TextResources.Delete), MessageBoxButton.YesNo) != MessageBoxResult.Yes)
                        return;
                }

                // This override does not call the base delete, so the filter is not reapplied
                // afterwards; each session is logged out by its Token before its row leaves the
                // view.
                foreach (var session in sessionsToDelete)
                {
                    // close session and remove it from list
                    CloseSession(session.Token);
                    DataList.Remove(session);
                }
            }
        }

        void CloseSession(Guid sessionId)
        {
            var appService = new ApplicationService();

            appService.Logout(sessionId);
        }
    }
}
