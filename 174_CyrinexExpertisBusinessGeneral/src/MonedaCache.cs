using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Service of a process (services.GetService(Of MonedaCache)): the internal currencies A and B
    /// and every other currency asked for, each read once.
    /// </summary>
    public class MonedaCache
    {
        private MonedaInfo m_monedaA;
        private MonedaInfo m_monedaB;
        private readonly Dictionary<string, MonedaInfo> m_monedas = new Dictionary<string, MonedaInfo>(StringComparer.OrdinalIgnoreCase);

        public MonedaInfo MonedaA
        {
            get
            {
                if (m_monedaA == null) m_monedaA = Moneda.LeerMoneda(new Parametro().MonedaInternaA(), DateTime.MinValue);
                return m_monedaA;
            }
        }

        public MonedaInfo MonedaB
        {
            get
            {
                if (m_monedaB == null) m_monedaB = Moneda.LeerMoneda(new Parametro().MonedaInternaB(), DateTime.MinValue);
                return m_monedaB;
            }
        }

        public MonedaInfo GetMoneda(string IDMoneda)
        {
            return GetMoneda(IDMoneda, DateTime.MinValue);
        }

        /// <summary>The currency with the rates in force on the date (kept per currency and day).</summary>
        public MonedaInfo GetMoneda(string IDMoneda, DateTime fecha)
        {
            string key = IDMoneda + "|" + fecha.ToString("yyyyMMdd");
            MonedaInfo info;
            if (!m_monedas.TryGetValue(key, out info))
            {
                info = Moneda.LeerMoneda(IDMoneda, fecha);
                m_monedas[key] = info;
            }
            return info;
        }
    }
}
