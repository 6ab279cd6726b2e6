/*
 * Code-behind for the database detail panel; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class DatabasesDetailView : UserControl
    {
        public DatabasesDetailView()
        {
            this.InitializeComponent();
        }
    }
}
