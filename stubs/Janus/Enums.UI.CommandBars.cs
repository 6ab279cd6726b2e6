// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.UI.CommandBars: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.UI.CommandBars
{
    public enum CommandType { Command, Check, CheckBox, CheckBoxCommand, CheckButton, CheckButtonGroupItem, ComboBoxCommand, Label, Menu, Popup, RadioButton, Separator, SeparatorItem, TextBox, TextBoxCommand, ToggleCommand, Text }
    public enum CommandStyle { Default, Image, ImageAndText, Office2007, Text, TextImage }
    public enum CommandBarType { Toolbar, Menu }
    public enum View { MSOffice2000 }
    public enum ContentAlignment { MiddleCenter, TopCenter, MiddleLeft }
}
