/*
 * Reads and writes application parameters, each a tbParametro row keyed by IDParametro whose Valor
 * is text. ObtenerPredeterminado fetches the raw value and Texto trims it to a string. Logico and
 * Numero interpret that string, and Entero rounds Numero. Every member of the Parámetros region is
 * one of these readers bound to a fixed code, and each read is a fresh SelOnPrimaryKey query with
 * nothing cached. ActualizarValor writes values in the invariant culture, the culture Logico and
 * Numero try first.
 */
using System;
using System.Data;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;
using Cyrinex.Expertis.Engine.BE.BusinessProcesses;
using Cyrinex.Expertis.Engine.DAL;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Application parameters (tbParametro): one row per parameter code (IDParametro) with its
    /// description and its value (Valor, kept as text). Each named member reads the parameter of
    /// its code; a missing row or an empty value gives the type's default (false, 0, "").
    /// </summary>
    public partial class Parametro : BusinessHelper
    {
        /// <summary>
        /// Entity name passed to the base constructor: the table this business object reads,
        /// filters and updates.
        /// </summary>
        private const string cnEntidad = "tbParametro";

        public Parametro() : base(cnEntidad)
        {
        }

        /// <summary>Location kept by the stock processes for goods with no known location.</summary>
        [Serializable]
        public class infoUbicacion
        {
            public string IDUbicacion;
            public string DescUbicacion;
        }

        /// <summary>
        /// The mandatory-data task is added after the base tasks, so it runs after them.
        /// </summary>
        protected override void RegisterValidateTasks(Process validateProcess)
        {
            base.RegisterValidateTasks(validateProcess);
            validateProcess.AddTask<DataRow>(ValidarDatosObligatorios);
        }

        /// <summary>
        /// Only the code is mandatory here; unlike the currency and country masters, neither the
        /// description nor the value is checked.
        /// </summary>
        [Task]
        public static void ValidarDatosObligatorios(DataRow data, ServiceProvider services)
        {
            if (Convert.ToString(data["IDParametro"]).Trim().Length == 0)
                ApplicationService.GenerateError("El Parámetro es un dato obligatorio.");
            // The duplicate check is limited to Added rows, since an edited row would match its
            // own key.
            if (data.RowState == DataRowState.Added)
            {
                DataTable dt = new Parametro().SelOnPrimaryKey(data["IDParametro"]);
                if (dt != null && dt.Rows.Count > 0)
                    ApplicationService.GenerateError("El Parámetro | ya existe.", Convert.ToString(data["IDParametro"]));
            }
        }

        #region Lectura de valores

        /// <summary>The stored value of a parameter, or null when the row or the value is missing.</summary>
        public object ObtenerPredeterminado(string IDParametro)
        {
            // An unknown code gives null, just as a stored DBNull does on the next line.
            DataTable dt = SelOnPrimaryKey(IDParametro);
            if (dt == null || dt.Rows.Count == 0) return null;
            object v = dt.Rows[0]["Valor"];
            // DBNull becomes null, so callers test a single missing-value case.
            return (v is DBNull) ? null : v;
        }

        public string Texto(string IDParametro)
        {
            object v = ObtenerPredeterminado(IDParametro);
            // Null becomes an empty string and other values are trimmed, so " X " reads as "X" and
            // a value of only spaces reads as empty.
            return v == null ? string.Empty : Convert.ToString(v).Trim();
        }

        public bool Logico(string IDParametro)
        {
            string v = Texto(IDParametro);
            // A missing row, a null value or a blank value all give false.
            if (v.Length == 0) return false;
            // Upper-casing with the invariant culture makes the words case-insensitive: "si"
            // becomes "SI" and "sí" becomes "SÍ", and both are true.
            switch (v.ToUpperInvariant())
            {
                case "S": case "SI": case "SÍ": case "Y": case "YES": case "TRUE": case "VERDADERO": return true;
                case "N": case "NO": case "FALSE": case "FALSO": return false;
            }
            double d;
            // Any other text is tried as a number: "1" or "-2" is true and "0" is false, while
            // text that is neither a listed word nor a number, such as "X", is false.
            return double.TryParse(v, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, out d) && d != 0;
        }

        public double Numero(string IDParametro)
        {
            string v = Texto(IDParametro);
            double d;
            // The invariant culture is tried first, so "2.5" reads as 2.5 whatever the machine's
            // culture; the current culture is tried only if that fails, and a value neither can
            // parse, an empty one included, gives 0.
            if (double.TryParse(v, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, out d)) return d;
            if (double.TryParse(v, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, out d)) return d;
            return 0;
        }

        public int Entero(string IDParametro)
        {
            // Math.Round without a mode rounds halves to even: 2.5 gives 2, 3.5 gives 4 and 2.6
            // gives 3.
            return (int)Math.Round(Numero(IDParametro));
        }

        /// <summary>Stores a value into an existing parameter; a code with no row is an error.</summary>
        public void ActualizarValor(string IDParametro, object Valor)
        {
            // The parameter row must already exist; no row is created here, unlike
            // ParamServerBDInfo.Guardar.
            DataTable dt = SelOnPrimaryKey(IDParametro);
            if (dt == null || dt.Rows.Count == 0)
                ApplicationService.GenerateError("No existe el Parámetro |.", IDParametro);
            // Null is stored as DBNull, which Texto reads back as empty. Other values are written
            // in the invariant culture, so 2.5 is stored as "2.5" and true as "True", which Logico
            // upper-cases to TRUE and reads as true.
            dt.Rows[0]["Valor"] = Valor == null ? (object)DBNull.Value : Convert.ToString(Valor, System.Globalization.CultureInfo.InvariantCulture);
            Update(dt);
        }

        /// <summary>Parameters whose value is empty.</summary>
        public DataTable ChequearParametros()
        {
            // The two conditions are joined with Or, so a row is listed when Valor is null or
            // equals the empty string; a value of only spaces matches neither, though Texto would
            // trim it to empty.
            Filter f = new Filter(FilterUnionOperator.Or);
            f.Add(new IsNullFilterItem("Valor", true));
            f.Add(new StringFilterItem("Valor", FilterOperator.Equal, string.Empty));
            return Filter(f);
        }

        /// <summary>The columns of an entity, as rows of CampoEntidad.</summary>
        [Task]
        public static DataTable ObtenerCamposEntidad(string data, ServiceProvider services)
        {
            // The result always has the single CampoEntidad column; a null or empty entity name
            // returns it with no rows.
            DataTable result = new DataTable("CamposEntidad");
            result.Columns.Add("CampoEntidad", typeof(string));
            if (string.IsNullOrEmpty(data)) return result;
            // The entity name picks the business object, and the table from AddNew supplies the
            // column names in its own column order.
            BusinessHelper bo = BusinessHelper.CreateBusinessObject(data);
            foreach (DataColumn dc in bo.AddNew().Columns)
            {
                result.Rows.Add(dc.ColumnName);
            }
            return result;
        }

        #endregion

        #region Parámetros

        /// <summary>
        /// Each member binds one fixed code to one reader, and its return type shows how an empty
        /// parameter comes back: "" for string, false for bool, 0 for int and double.
        /// </summary>
        public bool ExpertisSAAS() { return Logico("SAAS"); }
        public bool ExpertisERP() { return Logico("EXPERP"); }
        public bool ExpertisCRM() { return Logico("EXPCRM"); }
        public bool GestionDobleUnidad() { return Logico("DOBLEUD"); }
        public bool GestionBodegas() { return Logico("BODEGAS"); }
        public bool ContabilidadMultiple() { return Logico("CONTMULT"); }
        public bool CAnaliticPredet() { return Logico("CANALPRED"); }
        public bool Contabilidad() { return Logico("CONTABIL"); }
        public string PecPredeterminado() { return Texto("PECPRED"); }
        public string HoraPred() { return Texto("HORAPRED"); }
        public string ServidorTimeStampCert() { return Texto("URLTSA"); }
        public string Pais() { return Texto("PAIS"); }
        /// <summary>
        /// Entero rounds the stored text, so "2.4" gives 2 levels and an empty value gives 0.
        /// </summary>
        public int NivelesDeAnalitica() { return Entero("NIVANALIT"); }
        public bool TPVTicketsOPOS() { return Logico("TPVTICKOP"); }
        public bool TPVVisorCajonOPOS() { return Logico("TPVVISOROP"); }
        public string AlmacenPredeterminado() { return Texto("ALM_PREDET"); }
        public string TipoAlbaranDeDeposito() { return Texto("TALBDEPOS"); }
        public string DirectorioFactElec() { return Texto("DIRFACELEC"); }
        /// <summary>
        /// UdMedidaPred and UDMedidaPredeterminada read the same code, UDMEDPRED, and so always
        /// return the same value.
        /// </summary>
        public string UdMedidaPred() { return Texto("UDMEDPRED"); }
        public string UDMedidaPredeterminada() { return Texto("UDMEDPRED"); }
        public bool ComprasEmpresasGrupo() { return Logico("COMPEMPGRP"); }
        public string CGestionPredet() { return Texto("CGESTPRED"); }
        public string TipoAlbaranDeConsumo() { return Texto("TALBCONSUM"); }
        public string TipoAlbaranPorDefecto() { return Texto("TALBPRED"); }
        public string TipoAlbaranServiciosPorDefecto() { return Texto("TALBSERV"); }
        public string TipoAlbaranRetornoAlquiler() { return Texto("TALBRETALQ"); }
        public string TipoAlbaranDeDevolucion() { return Texto("TALBDEVOL"); }
        /// <summary>
        /// MonedaPred and MonedaPredeterminada both read MONPRED.
        /// </summary>
        public string MonedaPred() { return Texto("MONPRED"); }
        public string MonedaPredeterminada() { return Texto("MONPRED"); }
        /// <summary>
        /// Moneda and MonedaCache use this code to locate internal currency A; an empty value makes
        /// Moneda.LeerMoneda report that the internal currency is not configured.
        /// </summary>
        public string MonedaInternaA() { return Texto("MONINTA"); }
        public string UrlDivisasBCE() { return Texto("URLDIVBCE"); }
        /// <summary>
        /// Code of internal currency B, read the same way as MONINTA.
        /// </summary>
        public string MonedaInternaB() { return Texto("MONINTB"); }
        /// <summary>
        /// Numero gives 0 for an empty or unparsable value, so an unset opening cash amount counts
        /// as 0.
        /// </summary>
        public double CajaInicial() { return Numero("CAJAINIC"); }
        public bool CajaActiva() { return Logico("CAJAACTIVA"); }
        public bool LoteMinimoPredeterminado() { return Logico("LOTEMINPRE"); }
        public string TipoProvContrata() { return Texto("TPROVCONTR"); }
        public bool AplicacionGestionAlquiler() { return Logico("GESTALQ"); }
        public bool ActAutomaticaAlbVenta() { return Logico("ACTAUTALBV"); }
        public bool ActAutomaticaAlbCompra() { return Logico("ACTAUTALBC"); }
        public bool ActAutomaticaRecepcionTransferencia() { return Logico("ACTAUTREC"); }
        /// <summary>
        /// Entero rounds half to even, so a stored "1.5" gives 2 and "0.5" gives 0.
        /// </summary>
        public int TipoInventario() { return Entero("TIPOINVENT"); }
        public bool CAnaliticTipo() { return Logico("CANALTIPO"); }
        public bool CAnaliticGestion() { return Logico("CANALGEST"); }
        public string FormaEnvio() { return Texto("FORMAENVIO"); }
        public string CondicionEnvio() { return Texto("CONDENVIO"); }
        public bool GestionConstructoras() { return Logico("GESTCONSTR"); }
        public bool GestionPromotoras() { return Logico("GESTPROMOT"); }
        public bool AplicarMultinivelEnObras() { return Logico("MULTINIVOB"); }
        public string AnalisiPredeterminadoFinca() { return Texto("ANALFINCA"); }
        public string AnalisiPredeterminadoVino() { return Texto("ANALVINO"); }
        public string AnalisiPredeterminadoUVA() { return Texto("ANALUVA"); }
        public bool GestionDeConceptosEnOfertasComerciales() { return Logico("CONCEPOFER"); }
        public string RutaImportacionFicheros() { return Texto("PATHIMPORT"); }
        public string PrioridadOT() { return Texto("PRIORIDOT"); }
        public string EstadoOT() { return Texto("ESTADOOT"); }
        /// <summary>
        /// Read through Numero, so "12.5" gives 12.5 and an empty value gives 0.
        /// </summary>
        public double MargenPredeterminadoOT() { return Numero("MARGENOT"); }
        public bool GestionInventarioPermanente() { return Logico("INVPERMAN"); }
        public string UbicacionNoDefinida() { return Texto("UBICNODEF"); }
        public bool BodegaSeguimiento() { return Logico("BDGSEGUIM"); }
        public int TipoAsientoRemesa() { return Entero("TASIREMESA"); }
        public int CalidadDemeritoMinimo() { return Entero("CALDEM"); }
        /// <summary>
        /// CalidadLocalizacionPorDefecto and LocalizacionPorDefecto share the code CALDEFLOC.
        /// </summary>
        public string CalidadLocalizacionPorDefecto() { return Texto("CALDEFLOC"); }
        public string LocalizacionPorDefecto() { return Texto("CALDEFLOC"); }
        public bool TPVBotones() { return Logico("TPVBOTONES"); }
        public bool TPVGestionPorFacturas() { return Logico("TPVFACTURA"); }
        public bool TPVCambioVendedor() { return Logico("TPVCAMBVEN"); }
        /// <summary>
        /// Read through Entero; an empty parameter gives 0.
        /// </summary>
        public int TPVValidezVales() { return Entero("TPVVALEDIA"); }
        public bool TPVImprimirAparcar() { return Logico("TPVIMPAPAR"); }
        /// <summary>
        /// TPVSaldarTotalVale and TPVSaldarVales both read TPVSALDVAL, so they cannot differ.
        /// </summary>
        public bool TPVSaldarTotalVale() { return Logico("TPVSALDVAL"); }
        public bool TPVPermitirVentasImporte0() { return Logico("TPVIMPORT0"); }
        public int TPVTiempoCambio() { return Entero("TPVTIEMPO"); }
        /// <summary>
        /// Read through Numero; an unset limit is 0.
        /// </summary>
        public double LimiteVentaTPV() { return Numero("TPVLIMVENT"); }
        public string ContadorProvisionalTPV() { return Texto("TPVCONTPRO"); }
        public string CCCliente() { return Texto("CCCLIENTE"); }
        public string CCClienteGrupo() { return Texto("CCCLIGRUPO"); }
        public string CCClienteAnticipo() { return Texto("CCCLIANTIC"); }
        public string CCEfectosCliente() { return Texto("CCEFECCLI"); }
        public string CCEfectosGestionCobros() { return Texto("CCEFGESCOB"); }
        public string CCEfectosCartera() { return Texto("CCEFCARTER"); }
        public string CCProveedor() { return Texto("CCPROVEED"); }
        public string CCProveedorGrupo() { return Texto("CCPROGRUPO"); }
        public string CCEfectosProveedor() { return Texto("CCEFECPRO"); }
        public string CCArticulo() { return Texto("CCARTICULO"); }
        public string CCBanco() { return Texto("CCBANCO"); }
        public string CCVenta() { return Texto("CCVENTA"); }
        public string CCCompra() { return Texto("CCCOMPRA"); }
        public string CContableDeudoraEnLiquidacionIVA() { return Texto("CCLIQIVAD"); }
        public string CContableAcreedoraEnLiquidacionIVA() { return Texto("CCLIQIVAA"); }
        public string CtaIngesoFinanciero() { return Texto("CTAINGFIN"); }
        public string CtaEfectGestonCobros() { return Texto("CTAEFGESCO"); }
        public string CtaEfectos() { return Texto("CTAEFECTOS"); }
        public string CtaDevolucionComision() { return Texto("CTADEVCOM"); }
        public string CtaDevolucionGasto() { return Texto("CTADEVGAS"); }
        public string CtaDevolucionIvaFra() { return Texto("CTADEVIVA"); }
        public string CCostePredet() { return Texto("CCOSTEPRED"); }
        public bool NoAcumularEnTrabajo() { return Logico("NOACUMTRAB"); }
        public string ArticuloFacturacionProyectos() { return Texto("ARTFACPROY"); }
        public string ArticuloFacturacionMOD() { return Texto("ARTFACMOD"); }
        public string ArticuloFacturacionContrata() { return Texto("ARTFACCONT"); }
        public string ArticuloFacturacionGastos() { return Texto("ARTFACGAST"); }
        public string ArticuloSeguroAlquiler() { return Texto("ARTSEGALQ"); }
        public string TipoCompraSubcontratacion() { return Texto("TCOMPSUBC"); }
        public string TipoCompraNormal() { return Texto("TCOMPNORM"); }
        public int PrioridadEjecucionMRP() { return Entero("PRIORMRP"); }
        public bool PermisoExpedicion() { return Logico("PERMEXPED"); }
        public bool PermisoAlbaran() { return Logico("PERMALBAR"); }
        public bool ExpedirPedidosConfirmados() { return Logico("EXPPEDCONF"); }
        public string TipoActividadCRM() { return Texto("TACTCRM"); }
        public string SituacionActividadCRM() { return Texto("SITACTCRM"); }
        public string CuentaCRMInterna() { return Texto("CTACRMINT"); }
        public bool AltaCitaActividadCRMOutlook() { return Logico("CRMOUTLOOK"); }
        public bool CrearCuentasContables() { return Logico("CREARCC"); }
        public string DiaPago() { return Texto("DIAPAGO"); }
        public bool GAIANetExchange() { return Logico("GAIANETEX"); }
        public string OperacionRecuperacionPorDefecto() { return Texto("OPERRECUP"); }
        public string CentroRecuperacionPorDefecto() { return Texto("CENTRECUP"); }
        public bool MargenBruto() { return Logico("MARGBRUTO"); }
        /// <summary>
        /// Read through Entero, so a stored value that is not a number, such as a unit's name,
        /// gives 0.
        /// </summary>
        public int UdTiempoPred() { return Entero("UDTIEMPO"); }
        public string TipoOfertaComercialPredeterminado() { return Texto("TOFERTAPRE"); }
        /// <summary>
        /// Read through Entero, so "12" gives 12 and an empty value gives 0.
        /// </summary>
        public int UltimoMesCerrado() { return Entero("ULTMESCERR"); }
        public bool Logistica() { return Logico("LOGISTICA"); }
        public bool DatosTransporteAutomatico() { return Logico("DTRANSAUTO"); }
        public string CSB43PathFicheroOrigen() { return Texto("CSB43ORIG"); }
        public string CSB43PathFicheroDestino() { return Texto("CSB43DEST"); }
        public int CSB43DiasTolerancia() { return Entero("CSB43DIAS"); }
        public string ClienteDepositoDigital() { return Texto("CLIDEPDIG"); }
        public bool ValoracionAlmacen() { return Logico("VALORALM"); }
        public string FormaPagoEnEfectivo() { return Texto("FPEFECTIVO"); }
        public string FormaPagoTarjeta() { return Texto("FPTARJETA"); }
        public bool GenerarSolicitudTransferenciaCompleta() { return Logico("SOLTRANSCO"); }
        /// <summary>
        /// Same rule as the other Entero members: text that neither culture parses as a number
        /// gives 0.
        /// </summary>
        public int TipoDocIdentificativo() { return Entero("TDOCIDENT"); }
        public string TipoClasificacionProveedor() { return Texto("TCLASIFPRO"); }
        public bool FacturacionSinPropuesta() { return Logico("FACSINPROP"); }
        public bool CierreAutomaticoOF() { return Logico("CIERREAUOF"); }
        public string ControlProduccion() { return Texto("CONTROLPRO"); }
        public string RutaFicherosHacienda() { return Texto("RUTAHACIEN"); }
        public string ConceptoAlquiler() { return Texto("CONCALQ"); }
        public string LimiteHoraAlquiler() { return Texto("LIMHORALQ"); }
        public string LimiteHoraAlquilerRetorno() { return Texto("LIMHORARET"); }
        public string ContabilizacionFianza() { return Texto("CONTFIANZA"); }
        public string CompensacionFianza() { return Texto("COMPFIANZA"); }
        public string BC3MaterialPredeterminado() { return Texto("BC3MATERIA"); }
        public string BC3MODPredeterminado() { return Texto("BC3MOD"); }
        public string BC3CentroPredeterminado() { return Texto("BC3CENTRO"); }
        public string TrabajoTareaPredefinida() { return Texto("TRABTAREA"); }
        public string TipoIva() { return Texto("TIPOIVA"); }
        public bool RecalcularValoracion() { return Logico("RECALCVAL"); }
        public bool TarifaLimitarResultado() { return Logico("TARLIMRES"); }
        public string TipoProyectoPredeterminado() { return Texto("TPROYPRED"); }
        public string VariosProy() { return Texto("VARIOSPROY"); }
        public string AuditoriaCompraDireccion() { return Texto("AUDCOMDIR"); }
        public string AuditoriaCompraEMail() { return Texto("AUDCOMMAIL"); }
        public string AuditoriaCompraNombre() { return Texto("AUDCOMNOM"); }
        public bool TransAutoAlquiler() { return Logico("TRANSALQ"); }
        public string ActivoPredeterminado() { return Texto("ACTIVOPRED"); }
        public bool AmortizacionPorGrupo() { return Logico("AMORTGRUPO"); }
        public int ObtenerInmovAuto() { return Entero("INMOV_AUTO"); }
        public bool PersonalizarBalances() { return Logico("BALPERSON"); }
        public string ClaseBalancePersonalizado() { return Texto("BALCLASE"); }
        public string EnsambladoBalancePersonalizado() { return Texto("BALENSAMB"); }
        public bool LiquidacionRepresentante() { return Logico("LIQREPRES"); }
        public bool CierreInventario() { return Logico("CIERREINV"); }
        public string Mercado() { return Texto("MERCADO"); }
        public bool SilicieEntornoPruebas() { return Logico("SILPRUEBAS"); }
        public string UnidadesCampoLitros() { return Texto("UDCAMPOLT"); }
        public bool GestionCartillistas() { return Logico("CARTILLIST"); }
        public bool BdgGestionFueraInventario() { return Logico("BDGFUERAIN"); }
        /// <summary>
        /// Same code as TPVSaldarTotalVale above.
        /// </summary>
        public bool TPVSaldarVales() { return Logico("TPVSALDVAL"); }

        #endregion
    }
}
