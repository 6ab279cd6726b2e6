/*
 * Code-behind for the session audit detail panel; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class SessionAuditDetailView : UserControl
    {
        public SessionAuditDetailView()
        {
            this.InitializeComponent();
        }
    }
}
