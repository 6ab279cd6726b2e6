// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.ExplorerBar: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.ExplorerBar
{
    public enum BackgroundThemeStyle { Style5 }
    public enum VisualStyle { Standard, Office2003, Office2007, VS2005 }
    public enum TriState { Default = 1, True = -1, False = 0 }
}
