/*
 * Window that shows a list and passes that list's selection to its view model each time the
 * DataContext is replaced.
 */
using System.Windows;
using System.Windows.Controls;
using Manager.ViewModels;

namespace Manager.Views
{
	/// <summary>
	/// Lógica de interacción para GenericListView.xaml
	/// </summary>
	public partial class GenericListView : Window
    {
		public GenericListView()
		{
			this.InitializeComponent();
			this.DataContextChanged += new DependencyPropertyChangedEventHandler(GenericListView_DataContextChanged);
		}

		private void GenericListView_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
		{
			// Only a GenericListViewModel receives the list's own SelectedItems collection, so it
			// can read the current selection directly; any other DataContext is left unchanged.
			if (this.DataContext is GenericListViewModel)
			{
				((GenericListViewModel)this.DataContext).SelectedItems = listView.SelectedItems;
			}
		}
	}
}
