using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for MessagesDetailView.xaml
	/// </summary>
	public partial class MessagesDetailView : UserControl
	{
		public MessagesDetailView()
		{
			// Builds a single TranslationList, which gets no selection handler here.
			this.InitializeComponent();
		}
	}
}
