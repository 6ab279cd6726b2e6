namespace Cyrinex.Expertis.Engine
{
    public enum  RequeryMode
    {
        /// <summary>
        /// ActiveRecord = 0 is the default value.
        /// </summary>
        ActiveRecord = 0, AllRecords = 1,
        // Names the screens use: the active record only, or every record.
        None = ActiveRecord, Requery = AllRecords, AfterDelete = AllRecords,
        // ... and the item dialogs: the active record only (No, NeverRequery), or every record
        // (Always, AllDetailRecords).
        No = ActiveRecord, NeverRequery = ActiveRecord, Always = AllRecords, AllDetailRecords = AllRecords,
        // ... and the activity resources dialog (the active record only).
        SingleRecord = ActiveRecord,
        // ... and the customer's buyers dialog (every record of its grid).
        Data = AllRecords,
        // ... and the purchase request line's specifications dialog (the active record only).
        NoRequery = ActiveRecord,
        // ... and the treasury detail dialog (060 frmDetalle): every row of its grid after a save.
        // ... and the journal's analytic dialog (023 frmAnalitica): every row of its grid.
        OnlyRows = AllRecords,
        RequeryDetailsOnly = AllRecords,
        // ... and the SII parameters dialog (055 frmParametrosSII), which never requeries its records.
        DontRequery = ActiveRecord
    }
}
