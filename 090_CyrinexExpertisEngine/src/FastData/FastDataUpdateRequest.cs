using System;

namespace Cyrinex.Expertis.Engine.FastData
{
	/// <summary>Request to save a form's data and read it back (DataEngine.Update).</summary>
	[Serializable]
	public class FastDataUpdateRequest : RequestBase
	{
		public UpdateData UpdateData;
		public RetrieveData RetrieveData;
	}
}
