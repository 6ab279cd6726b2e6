/*
 * Code-behind for a header user control with no logic of its own: its constructor only loads the
 * control's content from its XAML.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// HeaderView
    /// </summary>
    public partial class HeaderView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// HeaderView
        /// </summary>
        public HeaderView() {
            this.InitializeComponent();
        }
    }
}
