// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.CalendarCombo: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
namespace Janus.Windows.CalendarCombo
{
    public enum DateFormat { Short, Long, Custom, DateTime, None, ShortDate, Time, TimeOnly, GeneralDate, ShortTime }
    public enum VisualStyle { Standard, Office2003, Office2007, VS2005 }
    public enum BorderStyle { Flat, Fixed3D, FixedSingle, None }
    public enum EditStyle { DateTextBox, DropDownList, Free, Manual, Normal, Standard }
}
