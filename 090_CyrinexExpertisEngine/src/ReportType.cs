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
        Custom=6
	}
}
