/*
 * Hosts the programs list and keeps whatever item becomes selected scrolled into view, including
 * selections made from code or by a binding rather than by a click.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// ProgramsView
    /// </summary>
    public partial class ProgramsView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// ProgramsView
        /// </summary>
        public ProgramsView() {
            this.InitializeComponent();

            // Subscribe only after InitializeComponent, because that call assigns ProgramsList.
            this.ProgramsList.SelectionChanged += ProgramsList_SelectionChanged;
        }

        private void ProgramsList_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ProgramsList.ScrollIntoView(ProgramsList.SelectedItem);
        }
    }
}
