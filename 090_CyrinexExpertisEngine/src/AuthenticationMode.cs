namespace Cyrinex.Expertis.Engine
{
	/// <summary>
	/// The numbers are explicit and may be persisted.
	/// </summary>
	public enum AuthenticationMode
	{
		WindowsAuthentication = 0,
	    ExpertisAuthentication = 1,
	}
}
