// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.UI.Tab: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.UI.Tab
{
    public enum TabStripAlignment { Bottom, Left, Right, Top }
    public enum TabVisualStyle { Office2003 }
    public enum TextOrientation { Horizontal }
    public enum TabAppearance { FlatBorderless }
    public enum PageBorder { System }
    public enum FormatTextAlignment { Far }
}
