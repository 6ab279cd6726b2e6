using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for GeneralDesignView.xaml
    /// </summary>
    public partial class GeneralDesignView : UserControl
    {
        public GeneralDesignView()
        {
            // Builds the layout; DesignsList has no selection handler attached.
            this.InitializeComponent();
        }
    }
}
