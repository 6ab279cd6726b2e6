// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.UI: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
// InheritableBoolean and TriState hold False = 0 and True = -1, so the code's Boolean assignments (.Enabled = False,
// .Visible = True) and Boolean tests keep their meaning under VB's conversions.
namespace Janus.Windows.UI
{
    public enum InheritableBoolean { Default = 1, True = -1, False = 0 }
    public enum VisualStyle { Standard, Office2003, Office2007, VS2005, OfficeXP, TabletPC }
    public enum TriState { Default = 1, True = -1, False = 0 }
    public enum AlphaMode { TotallyTransparent }
    public enum BorderStyle { None, Fixed3D, FixedSingle }
    public enum BackgroundGradientMode { Solid }
    public enum TextFormatFlags { VerticalText }
}
