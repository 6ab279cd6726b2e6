/*
 * Code-behind for a user control whose constructor only loads the layout defined in its XAML,
 * adding no behavior.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for ActionsDetailView.xaml
    /// </summary>
    public partial class ActionsDetailView : UserControl
    {
        #region Constructors

        public ActionsDetailView()
        {
            this.InitializeComponent();
        }

        #endregion
    }
}
