/*
 * Code-behind for the process configuration view that uses a checkable button to switch between
 * two layouts: the task list with its editing buttons, or the change-process grid with a save
 * button. The handler sets each element's Visibility directly.
 */
using System.Windows;
using System.Windows.Controls;
using Manager.ViewModels;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for ProcessConfigView.xaml
    /// </summary>
    public partial class ProcessConfigView
    {
        #region Constructors

        public ProcessConfigView()
        {
            InitializeComponent();
        }

        #endregion

        #region UI Logic

        private void changeProcessButton_Click( object sender, RoutedEventArgs e )
        {
            bool? isChecked = changeProcessButton.IsChecked;

            // Checked shows the change-process grid and the save button. Unchecked or
            // indeterminate (null) falls to the else branch and restores the task list.
            if ( isChecked.HasValue && changeProcessButton.IsChecked == true )
            {
                tasksTextBlock.Visibility = Visibility.Collapsed;
                tasksListBox.Visibility = Visibility.Collapsed;
                // The task buttons are set to Hidden rather than Collapsed, so they keep their
                // layout space while the text block and list box give theirs up.
                disableTaskButton.Visibility = Visibility.Hidden;
                insertFirstTaskButton.Visibility = Visibility.Hidden;
                insertTaskBeforeButton.Visibility = Visibility.Hidden;
                insertTaskAfterButton.Visibility = Visibility.Hidden;
                insertLastTaskButton.Visibility = Visibility.Hidden;
                changeProcessGrid.Visibility = Visibility.Visible;
                saveChangesButton.Visibility = Visibility.Visible;
            }
            else
            {
                // This branch is the exact reverse of the checked branch, so both must be kept in
                // step when elements are added.
                changeProcessGrid.Visibility = Visibility.Collapsed;
                saveChangesButton.Visibility = Visibility.Collapsed;
                tasksTextBlock.Visibility = Visibility.Visible;
                tasksListBox.Visibility = Visibility.Visible;
                disableTaskButton.Visibility = Visibility.Visible;
                insertFirstTaskButton.Visibility = Visibility.Visible;
                insertTaskBeforeButton.Visibility = Visibility.Visible;
                insertTaskAfterButton.Visibility = Visibility.Visible;
                insertLastTaskButton.Visibility = Visibility.Visible;
            }
        }

        #endregion

        #region Handlers

        protected override void OnVisualParentChanged( DependencyObject oldParent )
        {
            // VisualParent already holds the new parent, so null means the view has just been
            // detached and the base handling is skipped.
            if( VisualParent == null )
                return;

            base.OnVisualParentChanged(oldParent);
        }

        #endregion
    }
}
