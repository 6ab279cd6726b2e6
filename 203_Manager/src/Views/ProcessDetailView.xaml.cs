/*
 * Code-behind for the process detail panel; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class ProcessDetailView : UserControl
    {
        public ProcessDetailView()
        {
            this.InitializeComponent();
        }
    }
}
