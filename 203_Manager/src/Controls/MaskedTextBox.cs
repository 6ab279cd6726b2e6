using System.Windows.Controls;

namespace Manager.Controls
{
    /// <summary>
    /// The text box of the alert's execution time (hh:mm), as AlertView.xaml names it.
    /// </summary>
    public class MaskedTextBox : TextBox
    {
    }
}
