using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for GeneralDesignDetailView.xaml
    /// </summary>
    public partial class GeneralDesignDetailView : UserControl
    {
        public GeneralDesignDetailView()
        {
            // TranslationList is this class's own field, even though other views reuse the name.
            this.InitializeComponent();
        }
    }
}
