// Stands in for the enumerations of the Janus WinForms controls in Janus.Windows.Schedule: the names and values
// that this program's designers and code use, collected from those files. Values are only kept and compared.
// InheritableBoolean and TriState hold False = 0 and True = -1, so the code's Boolean assignments (.Enabled = False,
// .Visible = True) and Boolean tests keep their meaning under VB's conversions.
namespace Janus.Windows.Schedule
{
    public enum ScheduleDayOfWeek { Monday }
    public enum VisualStyle { Standard, Office2003, Office2007, VS2005, Default, VisualStudio2005 }
    public enum ScheduleView { Day, WorkWeek, Week, Month, MonthView }
    public enum TimeHintOnAppointments { Always, None, StartEndTime, TimeRange }
    public enum CalendarDayOfWeek { Monday }
    public enum AllowAppointmentDrag { False, No, None }
    public enum TriState { Default = 1, True = -1, False = 0 }
    public enum TimeFormat { Hour24, Wide }
    public enum CalendarSelectionStyle { MultipleDates, MultipleWeeks }
    public enum HideSelection { Default }
}
