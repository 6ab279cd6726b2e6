namespace Cyrinex.Expertis.Engine
{
	public enum  HostChannel
	{
		/// <summary>
		/// TcpIp = 0 is the default value.
		/// </summary>
		TcpIp = 0,
		Http= 1,Https = 2
	}
}
