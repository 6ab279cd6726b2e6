using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Tabla de una alerta, guardada en el XML de la alerta. LinkFields (campos de esta tabla) y
    /// ForeignLinkFields (campos de la tabla anterior) se emparejan por posición para el join.
    /// </summary>
    [Serializable]
    public class AlertTableElement
    {
        public string Name { get; set; }
        public string Alias { get; set; }
        public bool IsMainEntityTable { get; set; }
        public AlertFieldElement[] Fields { get; set; }
        public string[] LinkFields { get; set; }
        public string[] ForeignLinkFields { get; set; }
    }
}
