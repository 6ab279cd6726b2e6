using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for UpdateSystemDBView.xaml
    /// </summary>
    public partial class UpdateSystemDBView : Window
    {
        /// <summary>
        /// InitializeComponent assigns lblDataBase and DataBaseList, which stay null until it runs.
        /// </summary>
        public UpdateSystemDBView()
        {
            InitializeComponent();
        }
    }
}
