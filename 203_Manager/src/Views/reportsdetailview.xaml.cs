/*
 * Code-behind for the report detail control, which holds no logic of its own; its constructor only
 * loads the content declared in XAML.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// ReportsDetailView
    /// </summary>
    public partial class ReportsDetailView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// ReportsDetailView
        /// </summary>
        public ReportsDetailView() {
            this.InitializeComponent();
        }
    }
}
