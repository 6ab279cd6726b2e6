using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Tablas y campos cuyos valores se sustituyen en el texto del mensaje de una alerta.
    /// </summary>
    [Serializable]
    public class AlertMessageComposerElement
    {
        public AlertTableElement[] Tables { get; set; }
    }
}
