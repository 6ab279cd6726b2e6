// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.GridEX.EditControls: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.GridEX.EditControls
{
    public enum EditButtonStyle { Combo, Custom, Ellipsis, EllipsisButton, Image, NoButton }
}
