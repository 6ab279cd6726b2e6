/*
 * Login outcomes: Success, or one reason for refusal, numbered from zero.
 */
namespace Cyrinex.Expertis.Engine
{
	public enum AccessStatus
	{
		Success,BadEnterprise,BadUser,BadPassword,ExpiredEnterprise,ExpiredUser,
		LockedUser
	}
}
