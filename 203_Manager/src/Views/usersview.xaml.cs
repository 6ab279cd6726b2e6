/*
 * Hosts the users list and brings each newly selected user into the visible area, so a selection
 * changed from code or a binding is not left off-screen.
 */
namespace Manager.Views {
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// UsersView
    /// </summary>
    public partial class UsersView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// UsersView
        /// </summary>
        public UsersView() {
            this.InitializeComponent();

            // Subscribe only after InitializeComponent, because that call assigns UsersList.
            UsersList.SelectionChanged += new SelectionChangedEventHandler(OnUserListSelectionChanged);
        }

        private void OnUserListSelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            UsersList.ScrollIntoView(UsersList.SelectedItem);
        }
    }
}
