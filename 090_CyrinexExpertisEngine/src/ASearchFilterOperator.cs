#region Usings

using System.Xml.Serialization;

#endregion

namespace Cyrinex.Expertis.Engine
{
    #region ASearchFilterOperator
    /// <summary>
    /// The numbering has gaps: 16 and 17 are unused and None is -1. Stored values depend on these
    /// numbers, so members must not be renumbered.
    /// </summary>
    public enum ASearchFilterOperator
    {
        None = -1, Equal = 0, LessThan = 1, LessThanOrEqual = 2, GreatherThan = 3,
        GreatherThanOrEqual = 4, NotEqual = 5, Like = 6, NotLike = 7, Between = 8,
        Day = 9, Week = 10, Month = 11, Year = 12, BeginWith = 13, NotBeginWith = 14,
        FinishWith = 15, NotFinishWith = 18, DynamicDate = 19, BeginWithFinishWith = 20,
        NotBeginWithNotFinishWith = 21, BeginWithNotFinishWith = 22, NotBeginWithFinishWith = 23,
        IsNull = 24, NotIsNull = 25,
        // Names the search control uses: the comparisons, the text patterns it builds (x*y:
        // BeginEnd; *x*: Begin; x*: End; *x: Middle; _NC: not matching; Or_: one part matching
        // and the other not), the range, the calendar shortcuts and the date range.
        GreaterThan = GreatherThan, GreaterThanOrEqual = GreatherThanOrEqual, IsNullNot = NotIsNull,
        BeginUserString = Like, BeginUserString_NC = NotLike,
        EndUserString = BeginWith, EndUserString_NC = NotBeginWith,
        MiddleUserString = FinishWith, MiddleUserString_NC = NotFinishWith,
        BeginEndUserString = BeginWithFinishWith, BeginEndUserString_NC = NotBeginWithNotFinishWith,
        Or_BeginEndUserString = BeginWithNotFinishWith, Or_BeginEndUserString_NC = NotBeginWithFinishWith,
        Range = Between, Today = Day, ThisWeek = Week, ThisMonth = Month, ThisYear = Year, DateRange = DynamicDate
    }
    #endregion
}
