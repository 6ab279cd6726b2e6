/*
 * Hosts the reports list and brings each newly selected report into the visible area, so a
 * selection changed from code or a binding is not left off-screen.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// ReportsView
    /// </summary>
    public partial class ReportsView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// ReportsView
        /// </summary>
        public ReportsView() {
            this.InitializeComponent();

            // Subscribe only after InitializeComponent, because that call assigns ReportsList.
            this.ReportsList.SelectionChanged += new SelectionChangedEventHandler(OnReportsListSelectionChanged);
        }

        private void OnReportsListSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            ReportsList.ScrollIntoView(ReportsList.SelectedItem);
        }
    }
}
