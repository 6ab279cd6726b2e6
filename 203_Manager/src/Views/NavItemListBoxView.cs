using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for NavItemListBoxView.xaml
    /// </summary>
    public partial class NavItemListBoxView : UserControl
    {
        public NavItemListBoxView()
        {
            InitializeComponent();
        }
    }
}
