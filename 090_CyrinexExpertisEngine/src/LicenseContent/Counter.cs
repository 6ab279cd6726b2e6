using System;

namespace Cyrinex.Expertis.Engine.LicenseContent
{
    /// <summary>
    /// Contador de la licencia: limita las sesiones simultáneas de la Shell que entran con este
    /// contador a CounterUsers; Programs lista los programas que cuenta.
    /// </summary>
    [Serializable]
    public class Counter
    {
        public Guid CounterID;
        public string CounterName;
        public int CounterUsers;
        public string[] Programs;
    }
}
