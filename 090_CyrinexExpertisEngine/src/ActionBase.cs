using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// What every action of a program has: its identifier and the name shown for it.
    /// </summary>
    [Serializable]
    public abstract class ActionBase
    {
        public Guid IDAction;
        public string ActionName;
    }
}
