using System;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The purchase-invoice accounting parameters, read once per instance
    /// (services.GetService(Of ParametroContabilidadCompra)).
    /// </summary>
    public class ParametroContabilidadCompra
    {
        private bool? m_siiSoloContabilizados;

        /// <summary>Only posted purchase invoices are sent to the tax agency's SII (SIISOLOCON).</summary>
        public bool SIISoloContabilizados
        {
            get
            {
                if (!m_siiSoloContabilizados.HasValue) m_siiSoloContabilizados = new Parametro().Logico("SIISOLOCON");
                return m_siiSoloContabilizados.Value;
            }
        }
    }
}
