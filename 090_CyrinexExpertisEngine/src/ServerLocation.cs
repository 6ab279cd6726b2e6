/*
 * Declares a serializable enum with two locations: local host or server farm.
 */
namespace Cyrinex.Expertis.Engine
{
	[System.Serializable]
	public enum ServerLocation
	{
		LocalHost,
		ServerFarm
	}

}
