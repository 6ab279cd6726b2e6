// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.EditControls: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.EditControls
{
    public enum ImageHorizontalAlignment { Empty, Near, Center, Far }
    public enum ImageVerticalAlignment { Empty, Near, Center, Far, Bottom, Middle, Top }
    public enum TextAlignment { Empty, Near, Center, Far }
    public enum ComboStyle { DropDownList, DropDown }
    public enum ButtonStyle { Borderless, CheckButton, DropDown, Image, ImageAndText, Push, Toggle, ToolbarButton, AlwaysVisible, AutoEdit, ButtonCombo, Default, EditButton, Ellipsis, EllipsisButton, NoButton, None }
    public enum BackgroundStyle { Flat, Panel }
    public enum VisualStyle { Standard, Office2003, Office2007, VS2005 }
}
