using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Tablas y condiciones de las que se obtienen los destinatarios de una alerta.
    /// </summary>
    [Serializable]
    public class AlertRecipientComposerElement
    {
        public AlertTableElement[] Tables { get; set; }
        public AlertTableElement[] TablesMany { get; set; }
        public AlertConditionsElement Conditions { get; set; }
    }
}
