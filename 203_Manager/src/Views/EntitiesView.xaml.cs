/*
 * Loads the entity list markup and subscribes to its selection changes. Each change scrolls the
 * newly selected entity into view, so a selection set through bound data stays visible even in a
 * long list.
 */
using System.Windows;
using System.Windows.Controls;
using Manager.ViewModels;
using System.Windows.Threading;

namespace Manager.Views
{
    public partial class EntitiesView : UserControl
    {
        public EntitiesView()
        {
            this.InitializeComponent();
            EntitiesList.SelectionChanged += new SelectionChangedEventHandler(OnEntitiesListSelectionChanged);
        }

        private void OnEntitiesListSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            EntitiesList.ScrollIntoView(EntitiesList.SelectedItem);
        }
    }
}
