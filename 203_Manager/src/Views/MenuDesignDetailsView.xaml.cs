using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for MenuDesignDetailsView.xaml
	/// </summary>
	public partial class MenuDesignDetailsView : UserControl
	{
		public MenuDesignDetailsView()
		{
			// Builds the layout; its TranslationList belongs to this instance alone.
			this.InitializeComponent();
		}
	}
}
