/*
 * Serves general application parameters to a process, reading each one at most once per instance.
 * Every property passes a short key and a reader over Parametro to Valor, which creates a single
 * Parametro on the first miss and stores each result under its key. Later reads of the same
 * property return the stored value without calling Parametro again. The alias properties forward
 * to another property, so an alias and its target share one cached entry.
 */
using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// The general parameters a process reads again and again, read once per instance (kept in
    /// the ServiceProvider: services.GetService(Of ParametroGeneral)).
    /// </summary>
    public class ParametroGeneral
    {
        /// <summary>
        /// Each key holds the boxed result of one reader. A null string result is stored too,
        /// because TryGetValue still finds the key, so a parameter with no value is not read again.
        /// </summary>
        private readonly Dictionary<string, object> m_values = new Dictionary<string, object>();
        /// <summary>
        /// Created on the first cache miss and reused for every later read, so a process that reads
        /// several properties builds only one Parametro.
        /// </summary>
        private Parametro m_parametro;

        /// <summary>
        /// For example, the first read of Contabilidad misses on "CONT", runs p.Contabilidad() and
        /// stores the result. The second read finds "CONT" and returns that result directly.
        /// </summary>
        private T Valor<T>(string name, Func<Parametro, T> read)
        {
            object v;
            if (!m_values.TryGetValue(name, out v))
            {
                if (m_parametro == null) m_parametro = new Parametro();
                v = read(m_parametro);
                m_values[name] = v;
            }
            // Each key must stay tied to one result type. If two properties shared a key with
            // different types, this cast would throw InvalidCastException for whichever one read
            // second.
            return (T)v;
        }

        public bool GestionInventarioPermanente { get { return Valor("GIP", p => p.GestionInventarioPermanente()); } }
        public bool ContabilidadMultiple { get { return Valor("CM", p => p.ContabilidadMultiple()); } }
        public bool Contabilidad { get { return Valor("CONT", p => p.Contabilidad()); } }
        public bool ValoracionAlmacen { get { return Valor("VA", p => p.ValoracionAlmacen()); } }
        public bool SAAS { get { return Valor("SAAS", p => p.ExpertisSAAS()); } }
        /// <summary>
        /// Reads the "SAAS" entry through SAAS, so both names always give the same value.
        /// </summary>
        public bool ExpertisSAAS { get { return SAAS; } }
        public string CentroGestion { get { return Valor("CG", p => p.CGestionPredet()); } }
        public bool MargenBruto { get { return Valor("MB", p => p.MargenBruto()); } }
        public string TipoOfertaComercialPredeterminado { get { return Valor("TOC", p => p.TipoOfertaComercialPredeterminado()); } }
        public bool GestionBodegas { get { return Valor("BDG", p => p.GestionBodegas()); } }
        public bool GestionDobleUnidad { get { return Valor("GDU", p => p.GestionDobleUnidad()); } }
        public string UDMedidaPredeterminada { get { return Valor("UDM", p => p.UDMedidaPredeterminada()); } }
        public string UdMedidaPred { get { return UDMedidaPredeterminada; } }
        public string MonedaPredeterminada { get { return Valor("MON", p => p.MonedaPredeterminada()); } }
        public string MonedaPred { get { return MonedaPredeterminada; } }
        public string FormaEnvio { get { return Valor("FE", p => p.FormaEnvio()); } }
        public string CondicionEnvio { get { return Valor("CE", p => p.CondicionEnvio()); } }
        public string DiaPago { get { return Valor("DP", p => p.DiaPago()); } }
        public string TipoAlbaranDeDeposito { get { return Valor("TAD", p => p.TipoAlbaranDeDeposito()); } }
        public string TipoAlbaranDeConsumo { get { return Valor("TAC", p => p.TipoAlbaranDeConsumo()); } }
        public string TipoAlbaranRetornoAlquiler { get { return Valor("TARA", p => p.TipoAlbaranRetornoAlquiler()); } }
        public bool AplicacionGestionAlquiler { get { return Valor("GESTALQ", p => p.AplicacionGestionAlquiler()); } }
        public string ContadorProvisionalTPV { get { return Valor("CPT", p => p.ContadorProvisionalTPV()); } }
        public string OperacionRecuperacionPorDefecto { get { return Valor("ORD", p => p.OperacionRecuperacionPorDefecto()); } }
        public string ServidorTimeStampCert { get { return Valor("TSA", p => p.ServidorTimeStampCert()); } }
        public bool CAnaliticPredet { get { return Valor("CAP", p => p.CAnaliticPredet()); } }
        public string CCCliente { get { return Valor("CCC", p => p.CCCliente()); } }
        public string CCClienteGrupo { get { return Valor("CCCG", p => p.CCClienteGrupo()); } }
        public string CCClienteAnticipo { get { return Valor("CCCA", p => p.CCClienteAnticipo()); } }
        public string CCEfectosCliente { get { return Valor("CCEC", p => p.CCEfectosCliente()); } }
        public string CCEfectosGestionCobros { get { return Valor("CCEG", p => p.CCEfectosGestionCobros()); } }
        public string CCProveedor { get { return Valor("CCP", p => p.CCProveedor()); } }
        public string CCProveedorGrupo { get { return Valor("CCPG", p => p.CCProveedorGrupo()); } }
        public string CCEfectosProveedor { get { return Valor("CCEP", p => p.CCEfectosProveedor()); } }
        public string CCArticulo { get { return Valor("CCA", p => p.CCArticulo()); } }
        public string CCBanco { get { return Valor("CCB", p => p.CCBanco()); } }
        /// <summary>
        /// The || stops early, so CAnaliticGestion is not called when CAnaliticTipo is true. "AA"
        /// is cached apart from "CAT" and "CAG", so a first read of each of the three calls
        /// Parametro again.
        /// </summary>
        public bool AplicarAnalitica { get { return Valor("AA", p => p.CAnaliticTipo() || p.CAnaliticGestion()); } }
        /// <summary>
        /// Returns the "AA" value through AplicarAnalitica.
        /// </summary>
        public bool Analitica { get { return AplicarAnalitica; } }
        public bool CAnaliticTipo { get { return Valor("CAT", p => p.CAnaliticTipo()); } }
        public bool CAnaliticGestion { get { return Valor("CAG", p => p.CAnaliticGestion()); } }
    }
}
