using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for LanguagesDetailView.xaml
	/// </summary>
	public partial class LanguagesDetailView : UserControl
	{
		public LanguagesDetailView()
		{
			// Loads an empty grid, so this view has no named controls to reach.
			this.InitializeComponent();
		}
	}
}
