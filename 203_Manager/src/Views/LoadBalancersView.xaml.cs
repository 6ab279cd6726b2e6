/*
 * Code-behind for a user control whose LoadBalancersList scrolls to keep the current selection on
 * screen.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for LoadBalancersView.xaml
    /// </summary>
    public partial class LoadBalancersView : UserControl
    {
        public LoadBalancersView()
        {
            this.InitializeComponent();

            // The subscription must follow InitializeComponent, since LoadBalancersList is only
            // created by the markup that call loads.
            this.LoadBalancersList.SelectionChanged += new System.Windows.Controls.SelectionChangedEventHandler(OnLoadBalancersListSelectionChanged);
        }

        private void OnLoadBalancersListSelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // A selection changed from code or a binding is scrolled to as well.
            LoadBalancersList.ScrollIntoView(LoadBalancersList.SelectedItem);
        }
    }
}
