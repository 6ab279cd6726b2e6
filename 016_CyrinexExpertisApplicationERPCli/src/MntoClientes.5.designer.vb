Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms.Control

Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cboMotivoNoAsegurado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxIDAseguradora_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoClientes))
        Me.TabClientes = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePicDatosEconomicos = New Janus.Windows.UI.Tab.UITabPage
        Me.PanelDatosEconomicos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlFactAseg = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pblDatosEccosAsegCContables = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmCContables = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCCCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulCCCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmAseguradora = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboMotivoNoAsegurado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMotivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRiesgoConcedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRiesgoInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxRiesgoInterno = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblRefAseguradora = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRefAseguradora = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAseg = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntxLimiteCapitalAsegurado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblNPolizaAseg = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNPolizaAseg = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxIDAseguradora = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.chkRiesgo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ntxRiesgoConcedido = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.frmAgrupaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboAgrupOT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblAgrupOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiAgrupFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAgrupFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAgrupAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAgrupAlbaran = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAgrupPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAgrupPedido = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.PnlAgrup = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cboAgrupOTObra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiAgrupFacturaObra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwIAgrupAlbaranObra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAgrupFacturaObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwIAgrupAlbaranObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAgrupOTObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCondicionesPago = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkTipoIVAReducido = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFactoring = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiFormaDePago = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiBancoPropio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcFwiBancoPropio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwiBancoPropio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCondicionDePago = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcfwiCondicionDePago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiCondicionDePago = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDiasDePago = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcfwiIDTipoIVA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwIDiasRetraso = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIDiasRetraso = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblcfwiDiasDePago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiDiasDePago = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFormaDePago = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcfwiFormaDePago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIDTipoMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDTipoMoneda = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcfwiIDTipoMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIDTipoIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDTipoIVA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiTieneRE = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlFacturacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fraGestorCobro = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrmFactElec = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblPermisoFactElec = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbPermisoFactElec = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FrmFacturacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFwiSerieCargos = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxSerieCargos = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.TextBox1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiSerieAbonos = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDTipoAsiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwiRetencionIRPF = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cbxSerieAbonos = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiIDTipoAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTipoFacturacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipoFacturacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiRetencionIRPF = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiPeriodoFacturacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiPeriodoFacturacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePicCContables = New Janus.Windows.UI.Tab.UITabPage
        Me.AdvIDCCEfectosCartera = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulblIDCCEfectosCartera = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCECliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulCCECliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCEGestionCobros = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulCCEGestionCobros = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCCEfectosCartera = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbladvCCFraPdte = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCFraPdte = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFraPdte = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulCCRetencion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCCFianza = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCRetencion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCCECliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCCFianza = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCCAnticipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulCCAnticipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCCAnticipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCCEGestionCobros = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePicBancos = New Janus.Windows.UI.Tab.UITabPage
        Me.jngBancos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicEnvios = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCalidad = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiCertificadoCalidad = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFwIMargenAdelanto = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIMargenAdelanto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwIMargenRetraso = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIMargenRetraso = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmAlbaran = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescUDExpedicion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDUDExpedicion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblUDExpedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiAlmacenContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiAlmacenContenedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblNumCopiasAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlmacenContenedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtNumCopiasAlbaran = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiAlbaranValorado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fraEtiquetas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiIDEtiquetaCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIDEtiquetaCaja = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDEtiquetaCaja = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIDEtiquetaContenedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIDEtiquetaContenedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDEtiquetaContenedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiContEtiquetas = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiContEtiquetas = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fraEnviosGeneral = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GenerarDaa = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiCondEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCondEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCondEnvio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFormaEnvio = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiModoTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiModoTransporte = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiModoTransporte = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiEnvioCompleto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPagePicArticulos = New Janus.Windows.UI.Tab.UITabPage
        Me.jngArtLinea = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.jngArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPagePicDirecciones = New Janus.Windows.UI.Tab.UITabPage
        Me.jngDirecciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPagePicRepresentantes = New Janus.Windows.UI.Tab.UITabPage
        Me.jngRepresentantes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicRepresentantesArticulos = New Janus.Windows.UI.Tab.UITabPage
        Me.jngRepresentantesArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicCabeceraGrupo = New Janus.Windows.UI.Tab.UITabPage
        Me.chkGrupoRiesgo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FwiEmpresa = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ChkEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.GrupoPresupuesto = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblfwiIdGrupoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdGrupoCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdGrupoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiGrupoFactura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiGrupoArticulo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiGrupoTarifa = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiGrupoDireccion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPagePicTarifas = New Janus.Windows.UI.Tab.UITabPage
        Me.jngTarifas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlTarifasTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulblDescTarifaAbono = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDTarifaAbono = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTarifaAbono = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePicFamilias = New Janus.Windows.UI.Tab.UITabPage
        Me.jngFamilia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NtbDescuento1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDescuento1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDto = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPagePicPromociones = New Janus.Windows.UI.Tab.UITabPage
        Me.jngPromociones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicVacaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.jngVacaciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlMsgVacaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtMsgVacaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPagePicGeneral = New Janus.Windows.UI.Tab.UITabPage
        Me.ulblDescCNAE = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDCNAE = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCNAE = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNIFRepresen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNIFRepresen = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameBloqueo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.advIDOperarioBloqueo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtDescOperarioBloqueo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTexto2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTexto2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDOperarioBloqueo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiBloqueado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFwiIDProveedorAsociado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDProveedorAsociado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDProveedorAsociado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFechaAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiTexto1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblfwiTexto1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.jngObservaciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageVentasRealizadas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridVentas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageContratantes = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCompradores = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageAlquileres = New Janus.Windows.UI.Tab.UITabPage
        Me.lblMsgAsteriscoAlquiler = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkFianzaOblig = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkFacturarTasasRes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblAsteriscoAlquiler = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDiaFacturacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDiaFacturacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoImpSeguros = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoImporteSeguro = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblClasifObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvClasifObraAlq = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FrameCondicionesPortesAlq = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtCondicionesEspPortes = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel5 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ChkPortesEspRet = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkPortesEspSal = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblCondicionesEspPortes = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageEDI = New Janus.Windows.UI.Tab.UITabPage
        Me.fraEDI = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDConsignatarioPagador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtSeccionEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDepartamentoEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiVerificarEDI = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcfwiIDFormatoEDI = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDFormatoEDI = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIDConsignatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiIDBuzonEDI = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDepartamentoEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSeccionEDI = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblDescCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPrioridad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiPrioridad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbTipoDocIdent = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoDocIdent = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkBoxClienteActivo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblMovil = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMovil = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTelefono2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefono2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblBaseDatos = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblBaseDatos = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.BtnPoblacion = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiCodigoPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiMercado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiIdPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDTipoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiSYNOLOR = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiSYNOLOR = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIdioma = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdioma = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdioma = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiRefProveedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDCliente = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.fwiDescCliente = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTelefono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCif = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiMercado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiMercado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiCodigoPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiIdPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiZona = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwiEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiWeb = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiWeb = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiIDEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIDTipoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCif = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiRefProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.Graphic = New Janus.Windows.UI.CommandBars.UICommand("Graphic")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Graphic1 = New Janus.Windows.UI.CommandBars.UICommand("Graphic")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabClientes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabClientes, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.TabPagePicDatosEconomicos, System.Windows.Forms.Control).SuspendLayout()
        Me.PanelDatosEconomicos.suspendlayout()
        Me.PnlFactAseg.suspendlayout()
        Me.pblDatosEccosAsegCContables.suspendlayout()
        CType(Me.FrmCContables, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FrmAseguradora, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.cboMotivoNoAsegurado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxIDAseguradora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmAgrupaciones, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.cboAgrupOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAgrupFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAgrupAlbaran, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAgrupPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlAgrup.suspendlayout()
        CType(Me.cboAgrupOTObra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAgrupFacturaObra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwIAgrupAlbaranObra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrmCondicionesPago, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FwiBancoPropio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiCondicionDePago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiDiasDePago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiFormaDePago, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoMoneda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoIVA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiTabPage2, System.Windows.Forms.Control).SuspendLayout()
        Me.pnlFacturacion.suspendlayout()
        CType(Me.fraGestorCobro, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FrmFactElec, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.CmbPermisoFactElec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrmFacturacion, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.cbxSerieCargos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDTipoAsiento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxSerieAbonos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiTipoFacturacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiPeriodoFacturacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicCContables, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.TabPagePicBancos, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngBancos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicEnvios, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FrmCalidad, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FrmAlbaran, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.fraEtiquetas, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FwiContEtiquetas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraEnviosGeneral, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.fwiCondEnvio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiFormaEnvio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicArticulos, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngArtLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jngArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicDirecciones, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngDirecciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicRepresentantes, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngRepresentantes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagepicRepresentantesArticulos, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngRepresentantesArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicCabeceraGrupo, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FwiEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicTarifas, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngTarifas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTarifasTop.suspendlayout()
        CType(Me.TabPagePicFamilias, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngFamilia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.suspendlayout()
        CType(Me.TabPagePicPromociones, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngPromociones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPagePicVacaciones, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.jngVacaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMsgVacaciones.suspendlayout()
        CType(Me.TabPagePicGeneral, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.FrameBloqueo, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.UiTabPage1, System.Windows.Forms.Control).SuspendLayout()
        Me.Panel3.suspendlayout()
        Me.Panel1.suspendlayout()
        CType(Me.jngObservaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPageVentasRealizadas, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPageContratantes, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.GridCompradores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPageAlquileres, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.CmbTipoImpSeguros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FrameCondicionesPortesAlq, System.Windows.Forms.Control).SuspendLayout()
        Me.Panel5.suspendlayout()
        CType(Me.TabPageEDI, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.fraEDI, System.Windows.Forms.Control).SuspendLayout()
        CType(Me.fwiVerificarEDI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiPrioridad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoDocIdent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCabecera.suspendlayout()
        CType(Me.fwiIdioma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator4, Me.Graphic1})
        Me.ToolBar.Size = New System.Drawing.Size(712, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Graphic})
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabClientes)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(704, 557)
        '
        'TabClientes
        '
        Me.TabClientes.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabClientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabClientes.Location = New System.Drawing.Point(0, 226)
        Me.TabClientes.Name = "TabClientes"
        Me.TabClientes.Size = New System.Drawing.Size(704, 331)
        Me.TabClientes.TabIndex = 0
        Me.TabClientes.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicDatosEconomicos, Me.UiTabPage2, Me.TabPagePicCContables, Me.TabPagePicBancos, Me.TabPagePicEnvios, Me.TabPagePicArticulos, Me.TabPagePicDirecciones, Me.TabPagePicRepresentantes, Me.TabPagepicRepresentantesArticulos, Me.TabPagePicCabeceraGrupo, Me.TabPagePicTarifas, Me.TabPagePicFamilias, Me.TabPagePicPromociones, Me.TabPagePicVacaciones, Me.TabPagePicGeneral, Me.UiTabPage1, Me.TabPageVentasRealizadas, Me.TabPageContratantes, Me.TabPageAlquileres, Me.TabPageEDI})
        Me.TabClientes.Text = "General"
        Me.TabClientes.UseThemes = True
        '
        'TabPagePicDatosEconomicos
        '
        Me.TabPagePicDatosEconomicos.Controls.Add(Me.PanelDatosEconomicos)
        Me.TabPagePicDatosEconomicos.Key = "DatosEconomicos"
        Me.TabPagePicDatosEconomicos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicDatosEconomicos.Name = "TabPagePicDatosEconomicos"
        Me.TabPagePicDatosEconomicos.Size = New System.Drawing.Size(702, 309)
        Me.TabPagePicDatosEconomicos.TabStop = True
        Me.TabPagePicDatosEconomicos.Text = "Datos Económicos"
        '
        'PanelDatosEconomicos
        '
        Me.PanelDatosEconomicos.Controls.Add(Me.PnlFactAseg)
        Me.PanelDatosEconomicos.Controls.Add(Me.FrmCondicionesPago)
        Me.PanelDatosEconomicos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDatosEconomicos.Location = New System.Drawing.Point(0, 0)
        Me.PanelDatosEconomicos.Name = "PanelDatosEconomicos"
        Me.PanelDatosEconomicos.Size = New System.Drawing.Size(702, 309)
        Me.PanelDatosEconomicos.TabIndex = 0
        '
        'PnlFactAseg
        '
        Me.PnlFactAseg.Controls.Add(Me.pblDatosEccosAsegCContables)
        Me.PnlFactAseg.Controls.Add(Me.frmAgrupaciones)
        Me.PnlFactAseg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlFactAseg.Location = New System.Drawing.Point(0, 118)
        Me.PnlFactAseg.Name = "PnlFactAseg"
        Me.PnlFactAseg.Size = New System.Drawing.Size(702, 191)
        Me.PnlFactAseg.TabIndex = 187
        '
        'pblDatosEccosAsegCContables
        '
        Me.pblDatosEccosAsegCContables.Controls.Add(Me.FrmCContables)
        Me.pblDatosEccosAsegCContables.Controls.Add(Me.FrmAseguradora)
        Me.pblDatosEccosAsegCContables.Location = New System.Drawing.Point(226, 0)
        Me.pblDatosEccosAsegCContables.Name = "pblDatosEccosAsegCContables"
        Me.pblDatosEccosAsegCContables.Size = New System.Drawing.Size(476, 189)
        Me.pblDatosEccosAsegCContables.TabIndex = 6
        '
        'FrmCContables
        '
        Me.FrmCContables.Controls.Add(Me.lblCCCliente)
        Me.FrmCContables.Controls.Add(Me.ulCCCliente)
        Me.FrmCContables.Controls.Add(Me.AdvCCCliente)
        Me.FrmCContables.Location = New System.Drawing.Point(3, 140)
        Me.FrmCContables.Name = "FrmCContables"
        Me.FrmCContables.Size = New System.Drawing.Size(470, 46)
        Me.FrmCContables.TabIndex = 6
        Me.FrmCContables.TabStop = False
        Me.FrmCContables.Text = "Cuenta Contable"
        '
        'lblCCCliente
        '
        Me.lblCCCliente.Location = New System.Drawing.Point(7, 23)
        Me.lblCCCliente.Name = "lblCCCliente"
        Me.lblCCCliente.Size = New System.Drawing.Size(73, 13)
        Me.lblCCCliente.TabIndex = 166
        Me.lblCCCliente.Tag = "IdRec=4704;"
        Me.lblCCCliente.Text = "CC. Cliente"
        '
        'ulCCCliente
        '
        Me.ulCCCliente.Location = New System.Drawing.Point(193, 19)
        Me.ulCCCliente.Name = "ulCCCliente"
        Me.ulCCCliente.Size = New System.Drawing.Size(269, 21)
        Me.ulCCCliente.TabIndex = 167
        '
        'AdvCCCliente
        '
        Me.AdvCCCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCContable", Me.ulCCCliente)})
        Me.TryDataBinding(Me.AdvCCCliente, New System.Windows.Forms.Binding("Text", Me, "CCCliente", True))
        Me.AdvCCCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCCCliente.EntityName = "PlanContable"
        Me.AdvCCCliente.Location = New System.Drawing.Point(85, 18)
        Me.AdvCCCliente.MaxLength = 10
        Me.AdvCCCliente.Name = "AdvCCCliente"
        Me.AdvCCCliente.PrimaryDataFields = "CCCliente"
        Me.AdvCCCliente.SecondaryDataFields = "IDCContable"
        Me.AdvCCCliente.Size = New System.Drawing.Size(104, 23)
        Me.AdvCCCliente.TabIndex = 166
        '
        'FrmAseguradora
        '
        Me.FrmAseguradora.Controls.Add(Me.cboMotivoNoAsegurado)
        Me.FrmAseguradora.Controls.Add(Me.lblMotivo)
        Me.FrmAseguradora.Controls.Add(Me.lblRiesgoConcedido)
        Me.FrmAseguradora.Controls.Add(Me.Label6)
        Me.FrmAseguradora.Controls.Add(Me.lblRiesgoInterno)
        Me.FrmAseguradora.Controls.Add(Me.ntxRiesgoInterno)
        Me.FrmAseguradora.Controls.Add(Me.lblRefAseguradora)
        Me.FrmAseguradora.Controls.Add(Me.txtRefAseguradora)
        Me.FrmAseguradora.Controls.Add(Me.lblAseg)
        Me.FrmAseguradora.Controls.Add(Me.ntxLimiteCapitalAsegurado)
        Me.FrmAseguradora.Controls.Add(Me.lblNPolizaAseg)
        Me.FrmAseguradora.Controls.Add(Me.txtNPolizaAseg)
        Me.FrmAseguradora.Controls.Add(Me.cbxIDAseguradora)
        Me.FrmAseguradora.Controls.Add(Me.chkRiesgo)
        Me.FrmAseguradora.Controls.Add(Me.ntxRiesgoConcedido)
        Me.FrmAseguradora.Location = New System.Drawing.Point(3, 0)
        Me.FrmAseguradora.Name = "FrmAseguradora"
        Me.FrmAseguradora.Size = New System.Drawing.Size(470, 134)
        Me.FrmAseguradora.TabIndex = 3
        Me.FrmAseguradora.TabStop = False
        Me.FrmAseguradora.Text = "Aseguradora"
        '
        'cboMotivoNoAsegurado
        '
        Me.TryDataBinding(Me.cboMotivoNoAsegurado, New System.Windows.Forms.Binding("Value", Me, "IDMotivoNoAsegurado", True))
        cboMotivoNoAsegurado_DesignTimeLayout.LayoutString = resources.GetString("cboMotivoNoAsegurado_DesignTimeLayout.LayoutString")
        Me.cboMotivoNoAsegurado.DesignTimeLayout = cboMotivoNoAsegurado_DesignTimeLayout
        Me.cboMotivoNoAsegurado.DisabledBackColor = System.Drawing.Color.White
        Me.cboMotivoNoAsegurado.DisplayMember = "DescMotivo"
        Me.cboMotivoNoAsegurado.EntityName = "MotivoNoAsegurado"
        Me.cboMotivoNoAsegurado.Location = New System.Drawing.Point(137, 110)
        Me.cboMotivoNoAsegurado.Name = "cboMotivoNoAsegurado"
        Me.cboMotivoNoAsegurado.PrimaryDataFields = "IDMotivoNoAsegurado"
        Me.cboMotivoNoAsegurado.SecondaryDataFields = "IDMotivo"
        Me.cboMotivoNoAsegurado.SelectedIndex = -1
        Me.cboMotivoNoAsegurado.SelectedItem = Nothing
        Me.cboMotivoNoAsegurado.Size = New System.Drawing.Size(325, 21)
        Me.cboMotivoNoAsegurado.TabIndex = 189
        Me.cboMotivoNoAsegurado.ValueMember = "IDMotivo"
        Me.cboMotivoNoAsegurado.ViewName = "tbMaestroMotivoNoAsegurado"
        '
        'lblMotivo
        '
        Me.lblMotivo.Location = New System.Drawing.Point(4, 114)
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Size = New System.Drawing.Size(128, 13)
        Me.lblMotivo.TabIndex = 188
        Me.lblMotivo.Tag = "IdRec=4705;"
        Me.lblMotivo.Text = "Motivo No Asegurado"
        '
        'lblRiesgoConcedido
        '
        Me.lblRiesgoConcedido.AutoSize = False
        Me.lblRiesgoConcedido.Location = New System.Drawing.Point(358, 67)
        Me.lblRiesgoConcedido.Name = "lblRiesgoConcedido"
        Me.lblRiesgoConcedido.Size = New System.Drawing.Size(104, 13)
        Me.lblRiesgoConcedido.TabIndex = 187
        Me.lblRiesgoConcedido.Tag = ""
        Me.lblRiesgoConcedido.Text = "Riesgo Total"
        Me.lblRiesgoConcedido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = False
        Me.Label6.Location = New System.Drawing.Point(222, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 186
        Me.Label6.Tag = ""
        Me.Label6.Text = "Límite Cap. Asegurado"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRiesgoInterno
        '
        Me.lblRiesgoInterno.AutoSize = False
        Me.lblRiesgoInterno.Location = New System.Drawing.Point(85, 67)
        Me.lblRiesgoInterno.Name = "lblRiesgoInterno"
        Me.lblRiesgoInterno.Size = New System.Drawing.Size(104, 13)
        Me.lblRiesgoInterno.TabIndex = 185
        Me.lblRiesgoInterno.Tag = ""
        Me.lblRiesgoInterno.Text = "Riesgo Interno"
        Me.lblRiesgoInterno.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ntxRiesgoInterno
        '
        Me.TryDataBinding(Me.ntxRiesgoInterno, New System.Windows.Forms.Binding("Value", Me, "RiesgoInterno", True))
        Me.ntxRiesgoInterno.DisabledBackColor = System.Drawing.Color.White
        Me.ntxRiesgoInterno.Location = New System.Drawing.Point(85, 83)
        Me.ntxRiesgoInterno.MaxLength = 15
        Me.ntxRiesgoInterno.Name = "ntxRiesgoInterno"
        Me.ntxRiesgoInterno.Size = New System.Drawing.Size(104, 21)
        Me.ntxRiesgoInterno.TabIndex = 4
        '
        'lblRefAseguradora
        '
        Me.lblRefAseguradora.Location = New System.Drawing.Point(301, 24)
        Me.lblRefAseguradora.Name = "lblRefAseguradora"
        Me.lblRefAseguradora.Size = New System.Drawing.Size(145, 13)
        Me.lblRefAseguradora.TabIndex = 183
        Me.lblRefAseguradora.Tag = ""
        Me.lblRefAseguradora.Text = "Referencia Aseguradora"
        '
        'txtRefAseguradora
        '
        Me.TryDataBinding(Me.txtRefAseguradora, New System.Windows.Forms.Binding("Text", Me, "RefAseguradora", True))
        Me.txtRefAseguradora.DisabledBackColor = System.Drawing.Color.White
        Me.txtRefAseguradora.Location = New System.Drawing.Point(304, 40)
        Me.txtRefAseguradora.Name = "txtRefAseguradora"
        Me.txtRefAseguradora.Size = New System.Drawing.Size(158, 21)
        Me.txtRefAseguradora.TabIndex = 2
        '
        'lblAseg
        '
        Me.lblAseg.Location = New System.Drawing.Point(4, 24)
        Me.lblAseg.Name = "lblAseg"
        Me.lblAseg.Size = New System.Drawing.Size(126, 13)
        Me.lblAseg.TabIndex = 179
        Me.lblAseg.Tag = "IdRec=4705;"
        Me.lblAseg.Text = "Entidad Aseguradora"
        '
        'ntxLimiteCapitalAsegurado
        '
        Me.TryDataBinding(Me.ntxLimiteCapitalAsegurado, New System.Windows.Forms.Binding("Value", Me, "LimiteCapitalAsegurado", True))
        Me.ntxLimiteCapitalAsegurado.DisabledBackColor = System.Drawing.Color.White
        Me.ntxLimiteCapitalAsegurado.Enabled = False
        Me.ntxLimiteCapitalAsegurado.Location = New System.Drawing.Point(222, 83)
        Me.ntxLimiteCapitalAsegurado.MaxLength = 15
        Me.ntxLimiteCapitalAsegurado.Name = "ntxLimiteCapitalAsegurado"
        Me.ntxLimiteCapitalAsegurado.Size = New System.Drawing.Size(104, 21)
        Me.ntxLimiteCapitalAsegurado.TabIndex = 5
        '
        'lblNPolizaAseg
        '
        Me.lblNPolizaAseg.Location = New System.Drawing.Point(134, 24)
        Me.lblNPolizaAseg.Name = "lblNPolizaAseg"
        Me.lblNPolizaAseg.Size = New System.Drawing.Size(74, 13)
        Me.lblNPolizaAseg.TabIndex = 181
        Me.lblNPolizaAseg.Tag = "IdRec=4413;"
        Me.lblNPolizaAseg.Text = "Núm. Póliza"
        '
        'txtNPolizaAseg
        '
        Me.TryDataBinding(Me.txtNPolizaAseg, New System.Windows.Forms.Binding("Text", Me, "NPolizaAseg", True))
        Me.txtNPolizaAseg.DisabledBackColor = System.Drawing.Color.White
        Me.txtNPolizaAseg.Enabled = False
        Me.txtNPolizaAseg.Location = New System.Drawing.Point(137, 40)
        Me.txtNPolizaAseg.MaxLength = 100
        Me.txtNPolizaAseg.Name = "txtNPolizaAseg"
        Me.txtNPolizaAseg.ReadOnly = True
        Me.txtNPolizaAseg.Size = New System.Drawing.Size(162, 21)
        Me.txtNPolizaAseg.TabIndex = 1
        '
        'cbxIDAseguradora
        '
        Me.TryDataBinding(Me.cbxIDAseguradora, New System.Windows.Forms.Binding("Value", Me, "IDAseguradora", True))
        cbxIDAseguradora_DesignTimeLayout.LayoutString = resources.GetString("cbxIDAseguradora_DesignTimeLayout.LayoutString")
        Me.cbxIDAseguradora.DesignTimeLayout = cbxIDAseguradora_DesignTimeLayout
        Me.cbxIDAseguradora.DisabledBackColor = System.Drawing.Color.White
        Me.cbxIDAseguradora.Location = New System.Drawing.Point(7, 40)
        Me.cbxIDAseguradora.Name = "cbxIDAseguradora"
        Me.cbxIDAseguradora.PrimaryDataFields = "IDAseguradora"
        Me.cbxIDAseguradora.SecondaryDataFields = "IDAseguradora"
        Me.cbxIDAseguradora.SelectedIndex = -1
        Me.cbxIDAseguradora.SelectedItem = Nothing
        Me.cbxIDAseguradora.Size = New System.Drawing.Size(124, 21)
        Me.cbxIDAseguradora.TabIndex = 0
        Me.cbxIDAseguradora.ViewName = "frmMntoAseguradora"
        '
        'chkRiesgo
        '
        Me.TryDataBinding(Me.chkRiesgo, New System.Windows.Forms.Binding("BindableValue", Me, "Riesgo", True))
        Me.chkRiesgo.Location = New System.Drawing.Point(7, 82)
        Me.chkRiesgo.Name = "chkRiesgo"
        Me.chkRiesgo.Size = New System.Drawing.Size(73, 21)
        Me.chkRiesgo.TabIndex = 3
        Me.chkRiesgo.Text = "Riesgo"
        '
        'ntxRiesgoConcedido
        '
        Me.TryDataBinding(Me.ntxRiesgoConcedido, New System.Windows.Forms.Binding("Value", Me, "RiesgoConcedido", True))
        Me.ntxRiesgoConcedido.DisabledBackColor = System.Drawing.Color.White
        Me.ntxRiesgoConcedido.Enabled = False
        Me.ntxRiesgoConcedido.Location = New System.Drawing.Point(358, 83)
        Me.ntxRiesgoConcedido.MaxLength = 15
        Me.ntxRiesgoConcedido.Name = "ntxRiesgoConcedido"
        Me.ntxRiesgoConcedido.Size = New System.Drawing.Size(104, 21)
        Me.ntxRiesgoConcedido.TabIndex = 6
        '
        'frmAgrupaciones
        '
        Me.frmAgrupaciones.Controls.Add(Me.cboAgrupOT)
        Me.frmAgrupaciones.Controls.Add(Me.LblAgrupOT)
        Me.frmAgrupaciones.Controls.Add(Me.lblfwiAgrupFactura)
        Me.frmAgrupaciones.Controls.Add(Me.fwiAgrupFactura)
        Me.frmAgrupaciones.Controls.Add(Me.lblfwiAgrupAlbaran)
        Me.frmAgrupaciones.Controls.Add(Me.fwiAgrupAlbaran)
        Me.frmAgrupaciones.Controls.Add(Me.lblfwiAgrupPedido)
        Me.frmAgrupaciones.Controls.Add(Me.fwiAgrupPedido)
        Me.frmAgrupaciones.Controls.Add(Me.PnlAgrup)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

#End Region

End Class
