using System;
using Cyrinex.Expertis.Business.BusinessEnum;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The treasury parameters that the posting of bank statements reads, read once per instance
    /// (services.GetService(Of ParametroTesoreria)).
    /// </summary>
    public class ParametroTesoreria
    {
        private enumTipoAsientoRemesa? m_tipoAsientoRemesa;

        /// <summary>How a remittance is posted (parameter TASIREMESA).</summary>
        public enumTipoAsientoRemesa TipoAsientoRemesa
        {
            get
            {
                if (!m_tipoAsientoRemesa.HasValue) m_tipoAsientoRemesa = (enumTipoAsientoRemesa)new Parametro().TipoAsientoRemesa();
                return m_tipoAsientoRemesa.Value;
            }
        }
    }
}
