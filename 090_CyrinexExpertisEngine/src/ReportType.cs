namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// Tipos de datos
	/// </summary>
	public enum ReportType
	{        
        /// <summary>
        /// Values start at 1, so 0 is not a defined member.
        /// </summary>
        CurrentRecord=1,
        Recordset=2,
        SelectionCriteria=3,
        AssistantTable=4,
        FilterLess=5,
        Custom=6,
        // Names the screens use: the current or chosen record, data given by the program (a
        // grid, a list, a tree...), the selection the user makes, the auxiliary table of
        // temporary rows, a report without profile filter, and the report builder.
        ReportActualRecord = CurrentRecord, RecordReport = CurrentRecord,
        ListReport = Recordset, Horizontal = Recordset, Vertical = Recordset, Tree = Recordset,
        ReportAnyData = SelectionCriteria, CrystalReport = SelectionCriteria,
        TemporaryFiles = AssistantTable, AuxiliarTable = AssistantTable, TableReport = AssistantTable, ReportSelectedRows = AssistantTable,
        ReportFrame = FilterLess,
        ReportBuilder = Custom,
        // 029's electronic invoices: a report given its rows through an auxiliary table (the
        // program's own reports and the Word templates).
        ReportExpertis = AssistantTable, WordReport = AssistantTable
	}
}
