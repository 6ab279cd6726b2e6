/*
 * Keeps the selected entry of GroupsList scrolled into view.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for GroupsView.xaml
    /// </summary>
    public partial class GroupsView : UserControl
    {
        public GroupsView()
        {
            this.InitializeComponent();
            // GroupsList exists only once InitializeComponent has built the markup, so the handler
            // is attached afterwards.
            this.GroupsList.SelectionChanged += new System.Windows.Controls.SelectionChangedEventHandler(OnGroupListSelectionChanged);

        }

        private void OnGroupListSelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // This runs for every selection change, including one made from code.
            GroupsList.ScrollIntoView(GroupsList.SelectedItem);
        }
    }
}
