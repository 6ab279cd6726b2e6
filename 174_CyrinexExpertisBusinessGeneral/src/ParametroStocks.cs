using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The stock parameters that the posting of stock movements and manufacturing orders reads,
    /// read once per instance (services.GetService(Of ParametroStocks)).
    /// </summary>
    public class ParametroStocks
    {
        private readonly Dictionary<string, object> m_values = new Dictionary<string, object>();
        private Parametro m_parametro;

        private T Valor<T>(string name, Func<Parametro, T> read)
        {
            object v;
            if (!m_values.TryGetValue(name, out v))
            {
                if (m_parametro == null) m_parametro = new Parametro();
                v = read(m_parametro);
                m_values[name] = v;
            }
            return (T)v;
        }

        /// <summary>Account of the work in progress of manufacturing orders (CCPRODCURS); null when not set.</summary>
        public string CContableProductoEnCurso { get { return Valor("CPC", p => p.ObtenerPredeterminado("CCPRODCURS") as string); } }

        /// <summary>Income account of finished production (CCINGRESOS); null when not set.</summary>
        public string CContableIngresos { get { return Valor("CIN", p => p.ObtenerPredeterminado("CCINGRESOS") as string); } }
    }
}
