/*
 * Code-behind for the actions list that loads its layout and keeps whichever action is selected
 * scrolled into view.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for ActionsView.xaml
    /// </summary>
    public partial class ActionsView
    {
        #region Constructors

        public ActionsView()
        {
            InitializeComponent();
            // The handler is attached after InitializeComponent because ActionsList exists only
            // once the XAML has been loaded.
            ActionsList.SelectionChanged += OnActionsListSelectionChanged;
        }

        #endregion

        #region Handlers

        private void OnActionsListSelectionChanged( object sender, SelectionChangedEventArgs e )
        {
            // This runs on every selection change, including changes made from code, so the list
            // follows the selected item.
            ActionsList.ScrollIntoView( ActionsList.SelectedItem );
        }

        #endregion
    }
}
