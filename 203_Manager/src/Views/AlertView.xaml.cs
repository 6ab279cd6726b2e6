/*
 * WPF control that, once its XAML is built, fills the databaseCollection element with the database
 * list from AlertHelper.
 */
using System.Windows;
using System.Windows.Controls;


using Manager.Models;
using System.Collections.ObjectModel;

namespace Manager.Views
{
    /// <summary>
    /// Lógica de interacción para AlertView.xaml
    /// </summary>
    public partial class AlertView : UserControl
    {
        public AlertView()
        {
            InitializeComponent();
            // Must follow InitializeComponent, which creates databaseCollection.
            LoadComboData();
        }

        private void LoadComboData()
        {
            databaseCollection.Collection = AlertHelper.GetDataBaseList();
        }
    }
}
