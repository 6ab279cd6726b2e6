/*
 * Loads the business list markup and keeps its selected row visible: every selection change,
 * whether made by the user or through bound data, scrolls that item into view.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class BusinessesView : UserControl
    {
        public BusinessesView()
        {
            this.InitializeComponent();
            BusinessList.SelectionChanged += new SelectionChangedEventHandler(OnBusinessListSelectionChanged);
        }

        private void OnBusinessListSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            BusinessList.ScrollIntoView(BusinessList.SelectedItem);
        }
    }
}
