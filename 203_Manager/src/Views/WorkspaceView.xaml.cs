using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for WorkspaceView.xaml
    /// </summary>
    public partial class WorkspaceView : UserControl
    {
        /// <summary>
        /// InitializeComponent assigns the fields named in the XAML, which stay null until it runs.
        /// </summary>
        public WorkspaceView()
        {
            InitializeComponent();
        }
    }
}
