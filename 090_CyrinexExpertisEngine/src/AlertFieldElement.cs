using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Campo de una tabla de alerta, guardado en el XML de la alerta: indica si su valor se usa
    /// antes o después del cambio, o como campo de la relación principal.
    /// </summary>
    [Serializable]
    public class AlertFieldElement
    {
        public string Name { get; set; }
        public bool IsMainRelationSelected { get; set; }
        public bool IsSelectedAfter { get; set; }
        public bool IsSelectedBefore { get; set; }
    }
}
