/*
 * Code-behind for a confirmation dialog window whose constructor only loads its XAML-defined
 * content.
 */
using System.Windows;

namespace Manager.Views.userControls.dialogs
{
    public partial class DeleteWithDependenciesConfirmationView : Window
    {
        #region Constructors

        public DeleteWithDependenciesConfirmationView()
        {
            InitializeComponent();
        }

        #endregion
    }
}
