/*
 * Code-behind for the session audit list; it loads its markup and adds no selection handling.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class SessionAuditView : UserControl
    {
        public SessionAuditView()
        {
            this.InitializeComponent();
        }
    }
}
