/*
 * JobSchedule holds a job's name, whether it runs once or recurs, its daily or weekly settings,
 * its date, time and priority. The enums give those fields their values, and JobState gives a
 * run's status.
 */
using System;
using System.Xml.Serialization;

namespace Cyrinex.Expertis.Engine
{
    #region JobSchedule
    [Serializable]
    public struct JobSchedule
    {
        public string Name;
        public ScheduleType Type;
        public ScheduleOccurs Occurs;
        public int OccursDaily;
        public int OccursWeeklyEvery;
        public ScheduleWeeklyDay OccursWeeklyDay;
        public DateTime ExecDate;
        public TimeSpan ExecTime;
        public SchedulePriority Priority;
    }

    public enum ScheduleType
    {
        OneTime = 0,
        Recurring = 1
    }
    public enum ScheduleOccurs
    {
        None = 0,
        Daily = 1,
        Weekly = 2,
    }
    public enum ScheduleWeeklyDay
    {
        /// <summary>
        /// Monday is 0 and Sunday is 6, unlike System.DayOfWeek, where Sunday is 0, so a plain cast
        /// between the two maps days wrongly.
        /// </summary>
        Monday = 0,
        Tuesday = 1,
        Wednesday = 2,
        Thursday = 3,
        Friday = 4,
        Saturday = 5,
        Sunday = 6
    }

    public enum SchedulePriority
    {
        Normal = 2,
        Highest= 4,
        Lowest = 0
    }
    #endregion

    #region JobState
    public enum JobState
    {
        NotRunning = 0,
        Running = 1,
        Faile = 2
    }
    #endregion
}
