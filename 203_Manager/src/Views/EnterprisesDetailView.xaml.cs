/*
 * Code-behind for the enterprise detail panel; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class EnterprisesDetailView : UserControl
    {
        public EnterprisesDetailView()
        {
            this.InitializeComponent();
        }
    }
}
