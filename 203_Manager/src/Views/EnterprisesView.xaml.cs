/*
 * Hosts the enterprise list and scrolls each new selection into view. Once the list has loaded, it
 * narrows the grid columns when the view model reports a non-SaaS setup.
 */
using System.Windows;
using System.Windows.Controls;
using Manager.ViewModels;

namespace Manager.Views
{
    public partial class EnterprisesView : UserControl
    {
        public EnterprisesView()
        {
            this.InitializeComponent();
            EnterprisesList.SelectionChanged += new SelectionChangedEventHandler(OnEnterpriseListSelectionChanged);
            EnterprisesList.Loaded += new RoutedEventHandler(EnterprisesList_Loaded);
        }

        private void EnterprisesList_Loaded(object sender, RoutedEventArgs e)
        {
            // Requires the DataContext to already be an EnterprisesViewModel when the list loads,
            // and the grid to have at least three columns.
            if (!((EnterprisesViewModel)DataContext).IsSaas)
            {
                GridView gridView = EnterprisesList.View as GridView;
                // Columns from index 3 onward get width 0, which hides them. For example, with six
                // columns, indexes 3 to 5 collapse and column 2 is set to 200.
                for (int i = 3; i < gridView.Columns.Count; i++)
                {
                    gridView.Columns[i].Width = 0;
                }
                gridView.Columns[2].Width = 200;
            }
        }

        private void OnEnterpriseListSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            EnterprisesList.ScrollIntoView(EnterprisesList.SelectedItem);
        }
    }
}
