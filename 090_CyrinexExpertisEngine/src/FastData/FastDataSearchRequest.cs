/*
 * Carries an advanced search to the host's FastData service; SendSearchRequest sends it and
 * returns the first table answered, or null.
 */
using System;

namespace Cyrinex.Expertis.Engine.FastData
{
	/// <summary>Request for advanced search results (DataEngine.GetAdvancedSearchResults).</summary>
	[Serializable]
	public class FastDataSearchRequest : RequestBase
	{
		public AdvancedSearchInfo AdvancedSearchInfo;
		public IFilter Filter;
		public bool AllColumns;
		public string ViewName;
	}
}
