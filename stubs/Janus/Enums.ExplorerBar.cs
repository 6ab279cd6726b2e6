// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.ExplorerBar: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
// InheritableBoolean and TriState hold False = 0 and True = -1, so the code's Boolean assignments (.Enabled = False,
// .Visible = True) and Boolean tests keep their meaning under VB's conversions.
namespace Janus.Windows.ExplorerBar
{
    public enum BackgroundThemeStyle { Style5 }
    public enum VisualStyle { Standard, Office2003, Office2007, VS2005 }
    public enum TriState { Default = 1, True = -1, False = 0 }
}
