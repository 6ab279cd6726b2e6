using System;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The sales-invoice parameters that the posting of invoices reads, read once per instance
    /// (services.GetService(Of ParametroFacturaVenta)).
    /// </summary>
    public class ParametroFacturaVenta
    {
        private string m_agrupacionCobroRemesable;

        /// <summary>Grouping given to the collections of a posted invoice that can go to a remittance (AGRCOBREM).</summary>
        public string AgrupacionCobroRemesable
        {
            get
            {
                if (m_agrupacionCobroRemesable == null) m_agrupacionCobroRemesable = new Parametro().Texto("AGRCOBREM");
                return m_agrupacionCobroRemesable;
            }
        }
    }
}
