/*
 * Code-behind for the enum detail panel; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{

    public partial class EnumsDetailView : UserControl
    {
        public EnumsDetailView()
        {
            this.InitializeComponent();
        }
    }
}
