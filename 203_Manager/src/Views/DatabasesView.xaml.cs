/*
 * Loads the database list markup and subscribes to the list's selection changes, so that each
 * newly selected item, whether picked by the user or set through bound data, is scrolled into
 * view.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class DatabasesView : UserControl
    {
        public DatabasesView()
        {
            this.InitializeComponent();
            this.DatabasesList.SelectionChanged += new SelectionChangedEventHandler(OnDatabasesListSelectionChanged);
        }

        private void OnDatabasesListSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            this.DatabasesList.ScrollIntoView(this.DatabasesList.SelectedItem);
        }
    }
}
