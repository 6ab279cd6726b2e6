/*
 * Code-behind for the program detail control, which holds no logic of its own; its constructor
 * only loads the content declared in XAML.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// ProgramsDetailView
    /// </summary>
    public partial class ProgramsDetailView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// ProgramsDetailView
        /// </summary>
        public ProgramsDetailView() {
            this.InitializeComponent();
        }
    }
}
