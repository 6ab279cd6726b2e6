// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.UI.StatusBar: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.UI.StatusBar
{
    public enum StatusBarPanelType { Text, ControlContainer }
    public enum ToggleKeyValue { Default }
}
