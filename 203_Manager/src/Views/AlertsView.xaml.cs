using System.Windows;
using System.Windows.Controls;


using Manager;
using Manager.Models;
using Manager.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Lógica de interacción para AlertsView.xaml
    /// </summary>
    public partial class AlertsView : UserControl
    {
        /// <summary>
        /// Only builds the XAML tree; nothing here fills AlertsList or attaches handlers to it.
        /// </summary>
        public AlertsView()
        {
            InitializeComponent();
        }
    }
}
