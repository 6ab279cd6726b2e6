/*
 * Code-behind for the task configuration view that passes visual-parent changes to the base class
 * only while the view is attached.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for TaskConfigView.xaml
    /// </summary>
    public partial class TaskConfigView
    {
        #region Constructors

        public TaskConfigView()
        {
            InitializeComponent();
        }

        #endregion

        #region Handlers

        protected override void OnVisualParentChanged( DependencyObject oldParent )
        {
            // VisualParent is already updated here, so null means the view was just detached.
            if( VisualParent == null )
                return;

            base.OnVisualParentChanged( oldParent );
        }

        #endregion
    }
}
