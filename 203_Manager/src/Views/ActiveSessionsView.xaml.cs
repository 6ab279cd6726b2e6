/*
 * Code-behind for the active sessions list that passes the list's current multi-selection to its
 * view model each time the selection changes.
 */
using System.Windows.Controls;
using Manager.ViewModels;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for ActiveSessionsView.xaml
    /// </summary>
    public partial class ActiveSessionsView
        {
        #region Constructors

        public ActiveSessionsView()
        {
            InitializeComponent();
        }

        #endregion

        #region Handlers

        private void ActiveSessionsList_SelectionChanged( object sender, SelectionChangedEventArgs e )
        {
            var viewModel = DataContext as ActiveSessionsViewModel;

            // The as-cast gives null when the DataContext is missing or of another type, and then
            // the selection is not passed on.
            if ( viewModel != null )
                viewModel.SelectedItems = ActiveSessionsList.SelectedItems;
        }

        #endregion
    }
}
