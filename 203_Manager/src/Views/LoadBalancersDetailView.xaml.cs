using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for LoadBalancersDetailView.xaml
	/// </summary>
	public partial class LoadBalancersDetailView : UserControl
	{
		public LoadBalancersDetailView()
		{
			// Loads an empty grid; there are no named controls in this view.
			this.InitializeComponent();
		}
	}
}
