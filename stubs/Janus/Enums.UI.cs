// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.UI: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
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
