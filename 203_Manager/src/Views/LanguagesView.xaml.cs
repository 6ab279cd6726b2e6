/*
 * Code-behind for a user control that scrolls LanguagesList so its selected entry stays visible.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for LanguagesView.xaml
    /// </summary>
    public partial class LanguagesView : UserControl
    {
        public LanguagesView()
        {
            this.InitializeComponent();

            // This is attached after InitializeComponent, because LanguagesList is created by the
            // markup that call loads.
            this.LanguagesList.SelectionChanged += new System.Windows.Controls.SelectionChangedEventHandler(OnLanguagesListSelectionChanged);
        }

        private void OnLanguagesListSelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // A selection set through code or a binding also scrolls here.
            LanguagesList.ScrollIntoView(LanguagesList.SelectedItem);
        }
    }
}
