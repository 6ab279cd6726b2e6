using Cyrinex.Expertis.Engine;

namespace Manager
{
    /// <summary>
    /// The login results of the audit views' filter: the engine's AccessStatus, and Empty (7) for
    /// no filter on the result.
    /// </summary>
    public enum AccessStatusForSearch
    {
        Success = AccessStatus.Success,
        BadEnterprise = AccessStatus.BadEnterprise,
        BadUser = AccessStatus.BadUser,
        BadPassword = AccessStatus.BadPassword,
        ExpiredEnterprise = AccessStatus.ExpiredEnterprise,
        ExpiredUser = AccessStatus.ExpiredUser,
        LockedUser = AccessStatus.LockedUser,
        Empty = 7
    }
}
