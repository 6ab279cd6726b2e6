/*
 * Loads the enum list markup and keeps its selection visible: each selection change, from the user
 * or from bound data, scrolls the selected enum into view.
 */
using System.Windows;
using System.Windows.Controls;
using Manager.ViewModels;

namespace Manager.Views
{
    public partial class EnumsView : UserControl
    {
        public EnumsView()
        {
            this.InitializeComponent();
            EnumsList.SelectionChanged += new SelectionChangedEventHandler(EnumsList_SelectionChanged);
        }

        private void EnumsList_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            EnumsList.ScrollIntoView(EnumsList.SelectedItem);
        }
    }
}
