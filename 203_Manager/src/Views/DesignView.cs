using System.Windows.Controls;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for DesignView.xaml
	/// </summary>
	public partial class DesignView : UserControl
	{
		public DesignView()
		{
			// Generated from the x:Class in DesignView.xaml, whatever this file is named.
			this.InitializeComponent();
		}
	}
}
