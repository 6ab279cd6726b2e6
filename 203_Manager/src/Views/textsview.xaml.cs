/*
 * Hosts the texts list and brings each newly selected text into the visible area, so a selection
 * changed from code or a binding is not left off-screen.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// TextsView
    /// </summary>
    public partial class TextsView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// TextsView
        /// </summary>
        public TextsView() {
            this.InitializeComponent();

            // Subscribe only after InitializeComponent, because that call assigns TextsList.
            this.TextsList.SelectionChanged += new SelectionChangedEventHandler(OnReportsListSelectionChanged);
        }

        private void OnReportsListSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            TextsList.ScrollIntoView(TextsList.SelectedItem);
        }
    }
}
