using System.Windows;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for ClassListView.xaml
	/// </summary>
	public partial class ClassListView : Window
	{
		/// <summary>
		/// Window with an empty grid; no behaviour is defined in this class.
		/// </summary>
		public ClassListView()
		{
			InitializeComponent();
		}
	}
}
