using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Tablas sobre las que se filtra una alerta (columna FilterFrom).
    /// </summary>
    [Serializable]
    public class AlertFromElement
    {
        public AlertTableElement[] Tables { get; set; }
        public AlertTableElement[] TablesMany { get; set; }
    }
}
