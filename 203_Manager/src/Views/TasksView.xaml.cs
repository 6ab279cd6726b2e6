using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for TasksView.xaml
	/// </summary>
	public partial class TasksView : UserControl
	{
		public TasksView()
		{
			// Unlike most list views here, no selection handler is attached to TasksList.
			this.InitializeComponent();
		}
	}
}
