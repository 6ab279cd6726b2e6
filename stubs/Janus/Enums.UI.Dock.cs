// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.UI.Dock: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.UI.Dock
{
    public enum PanelGroupStyle { Default, GroupBoxView, HorizontalTiles, LightTab, OutlookNavigationPane, OutlookNavigator, Tab, Tabbed, VerticalTiles }
    public enum PanelVisualStyle { Office2003 }
    public enum PanelDockStyle { Bottom, Fill, Left, Right, Top }
    public enum PanelDockState { Docked, Floating, AutoHide, Dock }
    public enum PanelCaptionStyle { Dark }
    public enum PanelImageAlignment { Near }
    public enum TabLayoutMode { Scrollable }
    public enum PanelCaptionVisualStyle { Office2003 }
    public enum PanelCaptionDisplayMode { TextBeside }
    public enum OutlookButtons { None }
    public enum CaptionDoubleClickAction { None }
}
