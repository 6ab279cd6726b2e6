using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for DllUpdatesView.xaml
	/// </summary>
	public partial class DllUpdatesView : UserControl
	{
		/// <summary>
		/// The combo box and buttons come from markup; no handlers are attached here.
		/// </summary>
		public DllUpdatesView()
		{
			InitializeComponent();
		}
	}
}
