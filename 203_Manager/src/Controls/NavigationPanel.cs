using System.Windows.Controls;

namespace Manager.Controls
{
    /// <summary>
    /// The main window's panel of navigation items (the administered kinds), as MainWindow.xaml
    /// names it.
    /// </summary>
    public class NavigationPanel : ItemsControl
    {
    }
}
