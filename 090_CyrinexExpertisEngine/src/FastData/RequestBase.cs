using System;

namespace Cyrinex.Expertis.Engine.FastData
{
	/// <summary>
	/// Request sent to the host's FastData service (BinaryFormatter over a socket); the session
	/// token tells the host whose session runs it.
	/// </summary>
	[Serializable]
	public abstract class RequestBase
	{
		public Guid SessionId;
	}
}
