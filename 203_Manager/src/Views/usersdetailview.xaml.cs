/*
 * Detail form for a user whose password box copies every edit into the UsersViewModel held as
 * DataContext, because a PasswordBox's Password property cannot be data-bound.
 */
namespace Manager.Views {
    using Manager.ViewModels;
    using System.Windows;
    using System.Windows.Controls;
    
    
    /// <summary>
    /// UsersDetailView
    /// </summary>
    public partial class UsersDetailView : System.Windows.Controls.UserControl, System.Windows.Markup.IComponentConnector {
        
        /// <summary>
        /// UsersDetailView
        /// </summary>
        public UsersDetailView() {
            this.InitializeComponent();
        }

        private void PasswordBox_PasswordChanged(object sender, System.Windows.RoutedEventArgs e)
        {
            PasswordBox passwordBox = sender as PasswordBox;
            // The as-cast yields null for any sender that is not a PasswordBox, and such events
            // are ignored.
            if (passwordBox != null)
            {
                // DataContext must be a UsersViewModel at this point, because the explicit cast
                // throws otherwise.
                var viewModel = (UsersViewModel)this.DataContext;
                viewModel.Password = passwordBox.Password;
            }
        }
    }
}
