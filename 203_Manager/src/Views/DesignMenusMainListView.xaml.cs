using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for DesignMenusMainListView.xaml
    /// </summary>
    public partial class DesignMenusMainListView : UserControl
    {
        public DesignMenusMainListView()
        {
            // Builds the search box, clear button and menu list; none of them is wired here.
            this.InitializeComponent();
        }
    }
}
