using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Condición de una alerta: Table.Field Operator Value; TemporalModifier es uno de los
    /// marcadores de <see cref="Alerts"/> (antes, cambiado, no cambiado) o vacío.
    /// </summary>
    [Serializable]
    public class AlertConditionElement
    {
        public string TemporalModifier { get; set; }
        public string Table { get; set; }
        public string Field { get; set; }
        public string Operator { get; set; }
        public string Value { get; set; }
    }
}
