/*
 * Code-behind for the entity audit detail control, whose constructor only loads the layout defined
 * in its XAML.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for EntityAuditDetailView.xaml
    /// </summary>
    public partial class EntityAuditDetailView : UserControl
    {
    #region Constructors

        public EntityAuditDetailView()
        {
            InitializeComponent();
        }

    #endregion
        
    }
}
