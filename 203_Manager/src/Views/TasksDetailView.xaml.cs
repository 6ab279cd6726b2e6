using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for TasksDetailView.xaml
	/// </summary>
	public partial class TasksDetailView : UserControl
	{
		public TasksDetailView()
		{
			// Builds the layout; the named text blocks and label stay null until this returns.
			this.InitializeComponent();
		}
	}
}
