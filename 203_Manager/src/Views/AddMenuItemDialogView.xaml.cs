using System.Windows;

namespace Manager.Views
{
    /// <summary>
    /// The menu designer's dialog window; its model (AddMenuItemDialogViewModel) sets itself as its
    /// data context.
    /// </summary>
    public partial class AddMenuItemDialogView : Window
    {
        public AddMenuItemDialogView()
        {
            this.InitializeComponent();
        }
    }
}
