/*
 * Code-behind for the task picker that lets a double-click in the list run the view model's
 * select-task command.
 */
using System.Windows.Controls;
using System.Windows.Input;
using Manager.ViewModels;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for SelectTaskView.xaml
    /// </summary>
    public partial class SelectTaskView
    {
        #region Constructors

        public SelectTaskView()
        {
            InitializeComponent();
        }

        #endregion

        #region Handlers

        private void ListView_MouseDoubleClick( object sender, MouseButtonEventArgs e )
        {
            var viewModel = DataContext as SelectTaskViewModel;

            // The command gets a null parameter, so whatever it does must rely on state the view
            // model already holds.
            if ( viewModel != null )
                viewModel.SelectTaskCommand.Execute( null );
        }

        #endregion
    }
}
