/*
 * Code-behind for a user control that keeps the selected machine in MachinesList visible.
 */
using System.Windows.Controls;
using Manager.Views;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for MachinesView.xaml
	/// </summary>
	public partial class MachinesView : UserControl
	{
	    public MachinesView()
		{
		    this.InitializeComponent();

		    // MachinesList comes from the markup, so it can be used only after
		    // InitializeComponent.
		    this.MachinesList.SelectionChanged += new System.Windows.Controls.SelectionChangedEventHandler(OnMachinesListSelectionChanged);
		}

	    private void OnMachinesListSelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
	    {
            // This scrolls on any selection change, whether it comes from the user or from code.
            MachinesList.ScrollIntoView(MachinesList.SelectedItem);
        }
	}
}
