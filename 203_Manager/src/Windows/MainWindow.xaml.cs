/*
 * Code-behind for the main application window. Its constructor only loads the layout defined in
 * markup.
 */
using System.Windows;
using System.Windows.Forms;

using Manager.Views;

using Application = System.Windows.Application;
using MenuItem = System.Windows.Controls.MenuItem;
using Window = System.Windows.Window;

namespace Manager.Windows
{
    public partial class MainWindow : Window
    {
        public MainWindow()
        {
            InitializeComponent();
        }
    }
}
