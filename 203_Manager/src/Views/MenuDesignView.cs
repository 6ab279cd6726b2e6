/*
 * Code-behind that forwards a new selection from either the working tree or the detail tree to the
 * view model's OnDesignNodeSelected. DataContext must be a MenuDesignViewModel or the cast throws.
 */
namespace Manager.Views
{
    using System.Windows;
    using System.Windows.Controls;

    using Manager.ViewModels;

    /// <summary>
    /// Interaction logic for MenuDesignView.xaml
    /// </summary>
    public partial class MenuDesignView : UserControl
    {
        public MenuDesignView()
        {
            InitializeComponent();
        }

        private void WorkingTreeSelectedItemChanged(object sender, RoutedPropertyChangedEventArgs<object> e)
        {
            // A null new value, as when the selection is cleared, is not forwarded.
            if (e.NewValue != null)
            {
                ((MenuDesignViewModel)DataContext).OnDesignNodeSelected(e.NewValue);
            }
        }

        private void DetailTreeSelectedItemChanged(object sender, RoutedPropertyChangedEventArgs<object> e)
        {
            if (e.NewValue != null)
            {
                ((MenuDesignViewModel)DataContext).OnDesignNodeSelected(e.NewValue);
            }
        }
    }
}
