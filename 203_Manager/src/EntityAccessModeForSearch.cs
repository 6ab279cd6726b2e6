using Cyrinex.Expertis.Engine;

namespace Manager
{
    /// <summary>
    /// The accesses of the entity audit's filter: the engine's EntityAccessMode, and Empty (4) for
    /// no filter on the access.
    /// </summary>
    public enum EntityAccessModeForSearch
    {
        Insert = EntityAccessMode.Insert,
        Read = EntityAccessMode.Read,
        Update = EntityAccessMode.Update,
        Delete = EntityAccessMode.Delete,
        Empty = 4
    }
}
