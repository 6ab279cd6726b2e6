using System;
using System.Data;

namespace Cyrinex.Expertis.Engine.FastData
{
	/// <summary>Request to read a form's data (DataEngine.RetrieveFormData).</summary>
	[Serializable]
	public class FastDataRequest : RequestBase
	{
		public DataProviderActions Action;
		public RetrieveData RetrieveData;
		public DataTable GoToData;
		public string ValueToFind;
	}
}
