using System.Windows;

namespace Manager.Views
{
    /// <summary>
    /// The menu designer's dialog window; its model (CompleteMenuDeleteDialogViewModel) sets itself as its
    /// data context.
    /// </summary>
    public partial class CompleteMenuDeleteDialogView : Window
    {
        public CompleteMenuDeleteDialogView()
        {
            this.InitializeComponent();
        }
    }
}
