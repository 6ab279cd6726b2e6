using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for MachinesDetailView.xaml
	/// </summary>
	public partial class MachinesDetailView : UserControl
	{
		public MachinesDetailView()
		{
			// Builds four combo boxes; each field is null before this call.
			this.InitializeComponent();
		}
	}
}
