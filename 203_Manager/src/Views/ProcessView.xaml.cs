/*
 * Code-behind for a user control with a process list that can scroll its selected entry into view.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for ProcessView.xaml
    /// </summary>
    public partial class ProcessView : UserControl
    {
        public ProcessView()
        {
            this.InitializeComponent();
        }

        private void ProcessList_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // ProcessList scrolls until its SelectedItem is visible.
            ProcessList.ScrollIntoView(ProcessList.SelectedItem);
        }
    }
}
