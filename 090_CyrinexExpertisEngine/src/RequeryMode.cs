namespace Cyrinex.Expertis.Engine
{
    public enum  RequeryMode
    {
        /// <summary>
        /// ActiveRecord = 0 is the default value.
        /// </summary>
        ActiveRecord = 0, AllRecords = 1,
        // Names the screens use: the active record only, or every record.
        None = ActiveRecord, Requery = AllRecords, AfterDelete = AllRecords
    }
}
