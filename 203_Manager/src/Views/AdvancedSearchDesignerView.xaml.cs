/*
 * Code-behind for the advanced search designer control, whose constructor only loads the layout
 * defined in its XAML.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for AdvancedSearchDesignerView.xaml
    /// </summary>
    public partial class AdvancedSearchDesignerView : UserControl
    {
        #region Constructors

        public AdvancedSearchDesignerView()
        {
            InitializeComponent();
        }

        #endregion

    }
}
