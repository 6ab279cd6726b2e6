/*
 * Code-behind for the entity detail panel; it only loads the layout defined in its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace Manager.Views
{
    public partial class EntitiesDetailView : UserControl
    {
        public EntitiesDetailView()
        {
            this.InitializeComponent();
        }
    }
}
