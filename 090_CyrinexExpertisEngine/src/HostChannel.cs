namespace Cyrinex.Expertis.Engine
{
	public enum  HostChannel
	{
		/// <summary>
		/// TcpIp = 0 is the default value.
		/// </summary>
		TcpIp = 0,
		Http= 1,Https = 2,
		/// <summary>
		/// The business objects run in the client's own process, with no host in between.
		/// </summary>
		LocalContextHost = 3
	}
}
