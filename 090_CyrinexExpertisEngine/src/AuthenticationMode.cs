namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// The numbers are explicit and may be persisted.
	/// </summary>
	public enum AuthenticationMode
	{
		WindowsAuthentication = 0,
	    ExpertisAuthentication = 1,
		// Other names the callers use: the Windows user of the machine, or the program's own user
		// and password.
		Windows = WindowsAuthentication, Integrated = WindowsAuthentication, PerMachine = WindowsAuthentication,
		Expertis = ExpertisAuthentication, UserPassword = ExpertisAuthentication, SqlServer = ExpertisAuthentication, ByUser = ExpertisAuthentication,
	}
}
