using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The economic terms a new document takes when nothing else gives them (payment day, form and
    /// condition of payment, form and condition of shipping), read once per instance from the
    /// parameters DIAPAGO, FORMAPAGO, CONDPAGO, FORMAENVIO and CONDENVIO
    /// (services.GetService(Of ParametroDatosEconomicos)); a missing parameter gives "".
    /// </summary>
    public class ParametroDatosEconomicos
    {
        private readonly Dictionary<string, string> m_values = new Dictionary<string, string>();
        private Parametro m_parametro;

        private string Valor(string IDParametro)
        {
            string v;
            if (!m_values.TryGetValue(IDParametro, out v))
            {
                if (m_parametro == null) m_parametro = new Parametro();
                v = m_parametro.Texto(IDParametro);
                m_values[IDParametro] = v;
            }
            return v;
        }

        public string DiaPago { get { return Valor("DIAPAGO"); } }
        public string FormaPago { get { return Valor("FORMAPAGO"); } }
        public string CondicionPago { get { return Valor("CONDPAGO"); } }
        public string FormaEnvio { get { return Valor("FORMAENVIO"); } }
        public string CondicionEnvio { get { return Valor("CONDENVIO"); } }
    }
}
