/*
 * Code-behind for the header title control; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
	public partial class HeaderTitleView : UserControl
    {
        public HeaderTitleView()
        {
            this.InitializeComponent();
        }
    }
}
