using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for EntityAuditView.xaml
    /// </summary>
    public partial class EntityAuditView : UserControl
    {
        /// <summary>
        /// Audit list view whose code-behind only loads its XAML.
        /// </summary>
        public EntityAuditView()
        {
            InitializeComponent();
        }
    }
}
