using System.Windows;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for InstallLicenseDialogView.xaml
	/// </summary>
	public partial class InstallLicenseDialogView : Window
	{
		public InstallLicenseDialogView()
		{
			// A Window, not a UserControl, so it cannot be placed inside another view.
			this.InitializeComponent();
		}
	}
}
