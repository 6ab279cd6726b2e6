using System;
using System.Collections.Generic;
using Cyrinex.Expertis.Business.BusinessEnum;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The accounting parameters a posting process reads again and again, read once per instance
    /// (kept in the ServiceProvider: services.GetService(Of ParametroContabilidad)). Its analytic
    /// settings are those of ParametroAnalitica (Analitica), also offered here directly.
    /// </summary>
    public class ParametroContabilidad
    {
        private readonly Dictionary<string, object> m_values = new Dictionary<string, object>();
        private Parametro m_parametro;
        private ParametroAnalitica m_analitica;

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

        /// <summary>Accounting is kept in the program (parameter CONTABIL).</summary>
        public bool Contabilidad { get { return Valor("CONT", p => p.Contabilidad()); } }

        /// <summary>General and tax exercises are kept apart, each document posted in both (CONTMULT).</summary>
        public bool ContabilidadMultiple { get { return Valor("CM", p => p.ContabilidadMultiple()); } }

        public bool GestionInventarioPermanente { get { return Valor("GIP", p => p.GestionInventarioPermanente()); } }

        /// <summary>Fixed assets are depreciated by group of elements (AMORTGRUPO).</summary>
        public bool AmortizacionPorGrupo { get { return Valor("AG", p => p.AmortizacionPorGrupo()); } }

        /// <summary>Start of the bank accounts that the bank reconciliation works on (PREFCTACB, e.g. "572").</summary>
        public string PrefijoCuentaConciliacionBancaria { get { return Valor("PCB", p => p.Texto("PREFCTACB")); } }

        public ParametroAnalitica Analitica
        {
            get
            {
                if (m_analitica == null) m_analitica = new ParametroAnalitica();
                return m_analitica;
            }
        }

        public bool AplicarAnalitica { get { return Analitica.AplicarAnalitica; } }
        public enumGestionAnalitica AnaliticaTipo { get { return Analitica.AnaliticaTipo; } }
        public enumAsignacionAnalitica AnaliticaAsignacion { get { return Analitica.AnaliticaAsignacion; } }
        public bool AnaliticaCentroGestion { get { return Analitica.AnaliticaCentroGestion; } }
        public string CentroCostePredeterminado { get { return Analitica.CentroCostePredeterminado; } }
    }
}
