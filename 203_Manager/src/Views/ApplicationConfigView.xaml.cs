/*
 * Code-behind for the application settings view that keeps the mail server password box and the
 * view model in step by hand, because PasswordBox.Password is not a bindable dependency property.
 * The box is filled once from the first DataContext, and every later edit is written back.
 */
using System.Windows;
using System.Windows.Controls;
using Manager.ViewModels;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for ApplicationConfigView.xaml
    /// </summary>
    public partial class ApplicationConfigView : UserControl
    {
        #region Constructors

        public ApplicationConfigView()
        {
            InitializeComponent();
            this.DataContextChanged += ApplicationConfigView_DataContextChanged;
        }

        void ApplicationConfigView_DataContextChanged( object sender, DependencyPropertyChangedEventArgs e )
        {
            // Unsubscribing first means this runs only for the first DataContext, so a later
            // DataContext does not refill the box.
            DataContextChanged -= ApplicationConfigView_DataContextChanged;
            // The DataContext must be an ApplicationConfigViewModel here, because the direct cast
            // throws otherwise.
            mailServerPassword.Password = ((ApplicationConfigViewModel)this.DataContext).MailServerPassword;
        }

        #endregion

        #region Handlers

        private void mailServerPassword_PasswordChanged(object sender, RoutedEventArgs e)
        {
            ((ApplicationConfigViewModel)this.DataContext).MailServerPassword = mailServerPassword.Password;   
        }

        #endregion

    }
}
