/*
 * Defines, as compile-time constants, the reserved tokens that an alert query may contain, each an
 * upper-case word between <% and %>. Because they are const, their values are copied into calling
 * assemblies at build time, so changing one needs those assemblies rebuilt.
 */
#region Usings
#endregion

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Constantes que pueden utilizarse en las consultas de alertas
    /// </summary>
    public static class Alerts
    {
        public const string ReservedToday = "<%TODAY%>";
        public const string ReservedNow = "<%NOW%>";
        public const string ReservedAfter = "<%AFTER%>";
        public const string ReservedBefore = "<%BEFORE%>";
        public const string ReservedChanged = "<%CHANGED%>";
        public const string ReservedNotChanged = "<%NOTCHANGED%>";
        public const string ReservedNull = "<%NULL%>";
        public const string ReservedTrue = "<%TRUE%>";
        public const string ReservedFalse = "<%FALSE%>";
    }
}
