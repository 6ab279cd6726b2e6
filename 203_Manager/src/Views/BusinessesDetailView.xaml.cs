/*
 * Code-behind for the business detail panel; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class BusinessesDetailView : UserControl
    {
        public BusinessesDetailView()
        {
            this.InitializeComponent();
        }
    }
}
