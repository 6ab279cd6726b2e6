using System;
using System.Diagnostics;
using System.Threading;

namespace Cyrinex.Expertis.Engine.SystemDataObjects
{
	/// <summary>
	/// Description of ProcessInfo.
	/// </summary>
	[Serializable]
	public class ProcessInfo
	{
		/// <summary>
		/// ProcessId
		/// </summary>
		public Guid ProcessId { get; set; }
		/// <summary>
		/// ProcessCaption
		/// </summary>
		public string ProcessCaption { get; set; }
		/// <summary>
		/// UserName
		/// </summary>
		public string UserName { get; set; }
		/// <summary>
		/// ServerName
		/// </summary>
		public string ServerName { get; set; }
		/// <summary>
		/// State
		/// </summary>
		public System.Threading.ThreadState State { get; set; }
		/// <summary>
		/// StartTime
		/// </summary>
		public DateTime StartTime { get; set; }
		/// <summary>
		/// Client
		/// </summary>
		public string ClientName { get; set; }
	}
}
