/*
 * Code-behind for the running processes list that passes the list's current selection to its view
 * model each time the selection changes.
 */
using System.Windows.Controls;
using Manager.ViewModels;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for RunningProcessesView.xaml
    /// </summary>
    public partial class RunningProcessesView
    {
        #region Constructors

        public RunningProcessesView()
        {
            InitializeComponent();
        }

        #endregion

        #region Handlers

        private void RunningProcessesList_SelectionChanged( object sender, SelectionChangedEventArgs e )
        {
            var viewModel = DataContext as RunningProcessesViewModel;

            // Nothing is passed when the DataContext is absent or of another type. The selection
            // is read from the element named ActiveSessionsList.
            if ( viewModel != null )
                viewModel.SelectedItems = ActiveSessionsList.SelectedItems;
        }

        #endregion
    }
}
