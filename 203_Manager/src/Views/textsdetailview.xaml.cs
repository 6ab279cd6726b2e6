/*
 * Code-behind for the text detail control, which holds no logic of its own; its constructor only
 * loads the content declared in XAML.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// TextsDetailView
    /// </summary>
    public partial class TextsDetailView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// TextsDetailView
        /// </summary>
        public TextsDetailView() {
            this.InitializeComponent();
        }
    }
}
