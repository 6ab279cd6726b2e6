using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for GroupsDetailView.xaml
    /// </summary>
    public partial class GroupsDetailView : UserControl
    {
        public GroupsDetailView()
        {
            // Builds the layout with five lists, none of which gets a selection handler.
            this.InitializeComponent();
        }
    }
}
