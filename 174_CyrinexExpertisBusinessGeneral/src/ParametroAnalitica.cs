using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Business.BusinessEnum;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The analytic (cost-centre) accounting parameters a posting process reads again and again,
    /// read once per instance (kept in the ServiceProvider: services.GetService(Of ParametroAnalitica)).
    /// Analytic accounting applies when either of its parameters is set (as ParametroGeneral has
    /// it): CANALTIPO distributes only the accounts flagged analytic in the chart of accounts,
    /// CANALGEST distributes every account by management centre.
    /// </summary>
    public class ParametroAnalitica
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

        public bool AplicarAnalitica { get { return Valor("AA", p => p.CAnaliticTipo() || p.CAnaliticGestion()); } }

        /// <summary>Every account (Global) or only the accounts flagged analytic (CuentaAnalitica).</summary>
        public enumGestionAnalitica AnaliticaTipo
        {
            get { return Valor("AT", p => p.CAnaliticTipo() ? enumGestionAnalitica.CuentaAnalitica : enumGestionAnalitica.Global); }
        }

        /// <summary>A posting takes the distribution of its account (Directa) or of its item (Indirecta), parameter CANALASIG.</summary>
        public enumAsignacionAnalitica AnaliticaAsignacion
        {
            get { return Valor("AS", p => (enumAsignacionAnalitica)p.Entero("CANALASIG")); }
        }

        /// <summary>Distribution by management centre: a new line gets the default cost centre.</summary>
        public bool AnaliticaCentroGestion { get { return Valor("ACG", p => p.CAnaliticGestion()); } }

        /// <summary>A document line copies the distribution of the line it comes from (parameter CANALORIG).</summary>
        public bool AnaliticaOrigen { get { return Valor("AO", p => p.Logico("CANALORIG")); } }

        public string CentroCostePredeterminado { get { return Valor("CCP", p => p.CCostePredet()); } }
        public string CentroGestionPredeterminado { get { return Valor("CGP", p => p.CGestionPredet()); } }
        public int NivelesDeAnalitica { get { return Valor("NIV", p => p.NivelesDeAnalitica()); } }
    }
}
