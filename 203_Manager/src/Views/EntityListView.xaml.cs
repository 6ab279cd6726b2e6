using System.Windows;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for EntityListView.xaml
	/// </summary>
	public partial class EntityListView : Window
	{
		/// <summary>
		/// Window with an empty grid; no behaviour is defined in this class.
		/// </summary>
		public EntityListView()
		{
			InitializeComponent();
		}
	}
}
