using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for HeaderDetailFilterView.xaml
	/// </summary>
	public partial class HeaderDetailFilterView : UserControl
	{
		/// <summary>
		/// InitializeComponent assigns searchBox, which stays null until this call runs.
		/// </summary>
		public HeaderDetailFilterView()
		{
			this.InitializeComponent();
		}
	}
}
