/*
 * Code-behind for a user control whose MessagesList scrolls to the selected message whenever the
 * selection changes.
 */
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for MessagesView.xaml
    /// </summary>
    public partial class MessagesView : UserControl
    {
        public MessagesView()
        {
            this.InitializeComponent();
            // This line needs InitializeComponent to have run first, since MessagesList is built
            // by the markup.
            this.MessagesList.SelectionChanged += new System.Windows.Controls.SelectionChangedEventHandler(OnMessagesListSelectionChanged);
        }

        private void OnMessagesListSelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // A selection made from code also reaches this handler.
            MessagesList.ScrollIntoView(MessagesList.SelectedItem);
        }
    }
}
