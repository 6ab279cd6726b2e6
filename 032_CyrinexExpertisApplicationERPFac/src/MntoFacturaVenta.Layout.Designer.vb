' InitializeComponent of the sales invoice screen: no designer layout of it ships with the part, so the
' controls its code declares are made and placed here: the header (number, date, customer, state)
' above the tabs the code names (lines, due dates, VAT bases, totals, ...), each field bound to the
' column of tbFacturaVentaCabecera it shows, the grids on their entities.
Partial Public Class MntoFacturaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblImpLineasNormales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpLineasEspeciales = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpTotalConRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpREMon = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpLinMon = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBaseImpMon = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraMonedaFactura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraClienteInicial = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblClienteIni = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraEDI = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkGeneradoFichero = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkEDI = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fraEntidadAseguradora = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fraDeclaracionesIva = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalImpVtos = New Cyrinex.Expertis.Engine.UI.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.AdvFtaRectificada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxClaveOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblClaveOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFacturaRectificada = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoOperIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoOperIntra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpRetencionAux = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImpRetencionAux = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDtoFactura = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Line11 = New Janus.Windows.EditControls.UIGroupBox
        Me.LbLFactPDFGenerado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LbLFactXMLGenerado = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDirecCorreo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDirecCorreo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkEnviar349 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.ChkSectorServicios = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.jngBaseImponible = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlInsercionManualBaseImponible = New Cyrinex.Expertis.Engine.UI.Panel
        Me.jngVencimientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlVencimientoManual = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraFactura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fraCliente = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fraImportesFactura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.pnlClienteImportes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTotalVtos = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlEntregaCuenta = New System.Windows.Forms.PictureBox
        Me.FraContabilidad = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIDEjercicio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDEjercicio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiEstado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTopDatosFinancieros = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlRetencionGarantia = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fraDocumentos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtNumeroCopias = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblNumCopiasFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulAbreviaturaMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.fraCentros = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fraDireccionEnvioFactura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulDirClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulFaxEnvioFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulTelefonoEnvioFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulProvinciaFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulPoblacionFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCPClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiBancoPropio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiDescClteBanco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCambioB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiCambioA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpRetencionGar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFechaRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaRetencion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRetencion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTipoRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoRetencion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiImpLineasEspecialesB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpLineasNormalesB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpLineasEspecialesA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpLineasNormalesA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpLineasB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpLineasA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpIVAA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpIVAB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpTotalA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpTotalB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpRetencionB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpReB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiBaseImpA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiBaseImpB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiRetencionA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpReA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpRecFinanA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpRecFinanB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line12 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line10 = New Janus.Windows.EditControls.UIGroupBox
        Me.fwiImpLineasNormales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpLineasEspeciales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpTotalConRetencion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDtoFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImpRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiRecFinan = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpREMon = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiImpLinMon = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiBaseImpMon = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDtoProntoPago = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiDtoProntoPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiImpRetencion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiPorcIRPF = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDescMoneda = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiImpPuntoVerde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTextoFactura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCGestion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwiTipoFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbCentroCoste = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fwiClienteIni = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblcfwiClienteIni = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.chbEnviadaEntidadAseguradora1 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblDescAseguradora = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescAseguradora = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkFechaDeclManual = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FwiFechaParaDeclaracion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiNDeclaracion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkEnviar347 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.jngConceptos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fwiIdDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Line19 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line18 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line15 = New Janus.Windows.EditControls.UIGroupBox
        Me.Line3 = New Janus.Windows.EditControls.UIGroupBox
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chbEnviadaEntidadAseguradora = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageDeclaraciones = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageLineas = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageDatosEconomicos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageSeguimiento = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageConceptos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPagePicAnotaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageTotales = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageImporteMonedas = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageVencimientos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPageBasesIVA = New Janus.Windows.UI.Tab.UITabPage
        Me.lblImpPuntoVerde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorc3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorc4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorc = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorc2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaParaDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAñoDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBancoPropio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblImpLineasEspecialesB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpLineasNormalesB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpLineasEspecialesA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpLineasNormalesA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpLineasB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpLineasA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpIVAA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpIVAB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpTotalA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpTotalB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpRetencionB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpReB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBaseImpA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBaseImpB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRetencionA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpReA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpRecFinanA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpRecFinanB = New Cyrinex.Expertis.Engine.UI.Label
        Me.lbIDContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalIva = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecVencimiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFecFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTelefono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFax = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkVencimientoManual = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkIVAManual = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FraMonedasInternas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraMoneda = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fraCondicionesEconomicas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraImporteMonedas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraPuntoVerde = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraRetenciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblImpRetencion2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcIRPF = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCalculoFactura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlRiesgo = New System.Windows.Forms.PictureBox
        Me.sctOfertaComercial = New Cyrinex.Expertis.Engine.UI.AdvancedSearch
        Me.ChkOpeTriangular = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.advIDOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FwiIDContador = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTotalIva = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotalBaseImp = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalBaseImp = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiFecFactura = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiTel = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiFax = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDir = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIdPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiFecVencimiento = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiNFactura = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblSelloContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabFacturas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.jngLineaFactura = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraRetencion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiDescMonedaA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiDescMonedaB = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiCambioA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiCambioB = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiTipoAsiento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiTipoAsiento = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCondPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCondPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiCondPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdDiaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdDiaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIdDiaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIdClteBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdClteBanco = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiBancoPropio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulRazonSocialClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulCIFClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvDirecFra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fraClaveIntracomunitaria = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fraClaveOperacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ToolTipMensajes = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblfwiBaseRetencion = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiBaseRetencion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiRetencionManual = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fraGestorCobro = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaComunicacionGestorCobro = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.chkComunicadoGestorCobro = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFechaComunicacionGestorCobro = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraSEPA = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblMandato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMandato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.NumericTextBox2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmAdmonPublica = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescUnidadTramitadora = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvUnidadTramitadora = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblUnidadTramitadora = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescOrganoGestor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvOrganoGestor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOrganoGestor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescOficinaContable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvOficinaContable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDOficinaContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboMotivoNoAsegurado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMotivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fraCorreoElectronico = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fraComentarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblSelloSII = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaOperacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fraContabilizada = New Cyrinex.Expertis.Engine.UI.Frame
        Me.SuspendLayout()
        Me.sctOfertaComercial.EntityName = "OfertaComercialCabecera"
        Me.sctOfertaComercial.ViewName = "tbOfertaComercialCabecera"
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Height = 96
        Me.PicCabecera.Name = "PicCabecera"
        Me.TabFacturas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFacturas.Name = "TabFacturas"
        Me.MainPanel.Controls.Add(Me.TabFacturas)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.TabFacturas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageLineas, Me.TabPageDatosEconomicos, Me.TabPageVencimientos, Me.TabPageBasesIVA, Me.TabPageTotales, Me.TabPageImporteMonedas, Me.TabPageConceptos, Me.TabPageDeclaraciones, Me.TabPageSeguimiento, Me.TabPagePicAnotaciones})
        Me.TabPageLineas.Key = "Lineas"
        Me.TabPageLineas.Name = "TabPageLineas"
        Me.TabPageLineas.Text = "Líneas"
        Me.TabPageLineas.AutoScroll = True
        Me.TabPageDatosEconomicos.Key = "DatosEconomicos"
        Me.TabPageDatosEconomicos.Name = "TabPageDatosEconomicos"
        Me.TabPageDatosEconomicos.Text = "Datos económicos"
        Me.TabPageDatosEconomicos.AutoScroll = True
        Me.TabPageVencimientos.Key = "Vencimientos"
        Me.TabPageVencimientos.Name = "TabPageVencimientos"
        Me.TabPageVencimientos.Text = "Vencimientos"
        Me.TabPageVencimientos.AutoScroll = True
        Me.TabPageBasesIVA.Key = "BasesIVA"
        Me.TabPageBasesIVA.Name = "TabPageBasesIVA"
        Me.TabPageBasesIVA.Text = "Bases IVA"
        Me.TabPageBasesIVA.AutoScroll = True
        Me.TabPageTotales.Key = "Totales"
        Me.TabPageTotales.Name = "TabPageTotales"
        Me.TabPageTotales.Text = "Totales"
        Me.TabPageTotales.AutoScroll = True
        Me.TabPageImporteMonedas.Key = "ImporteMonedas"
        Me.TabPageImporteMonedas.Name = "TabPageImporteMonedas"
        Me.TabPageImporteMonedas.Text = "Importes monedas"
        Me.TabPageImporteMonedas.AutoScroll = True
        Me.TabPageConceptos.Key = "Conceptos"
        Me.TabPageConceptos.Name = "TabPageConceptos"
        Me.TabPageConceptos.Text = "Conceptos"
        Me.TabPageConceptos.AutoScroll = True
        Me.TabPageDeclaraciones.Key = "Declaraciones"
        Me.TabPageDeclaraciones.Name = "TabPageDeclaraciones"
        Me.TabPageDeclaraciones.Text = "Declaraciones"
        Me.TabPageDeclaraciones.AutoScroll = True
        Me.TabPageSeguimiento.Key = "Seguimiento"
        Me.TabPageSeguimiento.Name = "TabPageSeguimiento"
        Me.TabPageSeguimiento.Text = "Seguimiento"
        Me.TabPageSeguimiento.AutoScroll = True
        Me.TabPagePicAnotaciones.Key = "Anotaciones"
        Me.TabPagePicAnotaciones.Name = "TabPagePicAnotaciones"
        Me.TabPagePicAnotaciones.Text = "Anotaciones"
        Me.TabPagePicAnotaciones.AutoScroll = True
        Me.jngLineaFactura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngLineaFactura.Name = "jngLineaFactura"
        Me.jngLineaFactura.EntityName = "FacturaVentaLinea"
        Me.jngLineaFactura.ViewName = "vFrmMntoFacturaVentaLinea"
        Me.jngLineaFactura.PrimaryDataFields = "IDFactura"
        Me.jngLineaFactura.SecondaryDataFields = "IDFactura"
        Me.TabPageLineas.Controls.Add(Me.jngLineaFactura)
        Me.jngVencimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngVencimientos.Name = "jngVencimientos"
        Me.jngVencimientos.EntityName = "Cobro"
        Me.jngVencimientos.ViewName = "vFrmMntoFacturaVentaVencimientos"
        Me.jngVencimientos.PrimaryDataFields = "IDFactura"
        Me.jngVencimientos.SecondaryDataFields = "IDFactura"
        Me.TabPageVencimientos.Controls.Add(Me.jngVencimientos)
        Me.jngBaseImponible.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngBaseImponible.Name = "jngBaseImponible"
        Me.jngBaseImponible.EntityName = "FacturaVentaBaseImponible"
        Me.jngBaseImponible.ViewName = "tbFacturaVentaBaseImponible"
        Me.jngBaseImponible.PrimaryDataFields = "IDFactura"
        Me.jngBaseImponible.SecondaryDataFields = "IDFactura"
        Me.TabPageBasesIVA.Controls.Add(Me.jngBaseImponible)
        Me.jngConceptos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngConceptos.Name = "jngConceptos"
        Me.TabPageConceptos.Controls.Add(Me.jngConceptos)
        '
        'lblImpLineasNormales
        '
        Me.lblImpLineasNormales.Name = "lblImpLineasNormales"
        Me.lblImpLineasNormales.Location = New System.Drawing.Point(8, 8)
        Me.lblImpLineasNormales.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasNormales.Text = "Imp Lineas Normales"
        Me.TabPageTotales.Controls.Add(Me.lblImpLineasNormales)
        '
        'lblImpLineasEspeciales
        '
        Me.lblImpLineasEspeciales.Name = "lblImpLineasEspeciales"
        Me.lblImpLineasEspeciales.Location = New System.Drawing.Point(278, 8)
        Me.lblImpLineasEspeciales.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasEspeciales.Text = "Imp Lineas Especiales"
        Me.TabPageTotales.Controls.Add(Me.lblImpLineasEspeciales)
        '
        'lblImpTotalConRetencion
        '
        Me.lblImpTotalConRetencion.Name = "lblImpTotalConRetencion"
        Me.lblImpTotalConRetencion.Location = New System.Drawing.Point(548, 8)
        Me.lblImpTotalConRetencion.Size = New System.Drawing.Size(260, 22)
        Me.lblImpTotalConRetencion.Text = "Imp Total Con Retencion"
        Me.TabPageTotales.Controls.Add(Me.lblImpTotalConRetencion)
        '
        'lblImpRecFinan
        '
        Me.lblImpRecFinan.Name = "lblImpRecFinan"
        Me.lblImpRecFinan.Location = New System.Drawing.Point(8, 36)
        Me.lblImpRecFinan.Size = New System.Drawing.Size(260, 22)
        Me.lblImpRecFinan.Text = "Imp Rec Finan"
        Me.TabPageTotales.Controls.Add(Me.lblImpRecFinan)
        '
        'lblIVA
        '
        Me.lblIVA.Name = "lblIVA"
        Me.lblIVA.Location = New System.Drawing.Point(278, 36)
        Me.lblIVA.Size = New System.Drawing.Size(260, 22)
        Me.lblIVA.Text = "IVA"
        Me.TabPageTotales.Controls.Add(Me.lblIVA)
        '
        'lblImpREMon
        '
        Me.lblImpREMon.Name = "lblImpREMon"
        Me.lblImpREMon.Location = New System.Drawing.Point(548, 36)
        Me.lblImpREMon.Size = New System.Drawing.Size(260, 22)
        Me.lblImpREMon.Text = "Imp REMon"
        Me.TabPageTotales.Controls.Add(Me.lblImpREMon)
        '
        'lblImpTotal
        '
        Me.lblImpTotal.Name = "lblImpTotal"
        Me.lblImpTotal.Location = New System.Drawing.Point(8, 64)
        Me.lblImpTotal.Size = New System.Drawing.Size(260, 22)
        Me.lblImpTotal.Text = "Imp Total"
        Me.TabPageTotales.Controls.Add(Me.lblImpTotal)
        '
        'lblImpLinMon
        '
        Me.lblImpLinMon.Name = "lblImpLinMon"
        Me.lblImpLinMon.Location = New System.Drawing.Point(278, 64)
        Me.lblImpLinMon.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLinMon.Text = "Imp Lin Mon"
        Me.TabPageTotales.Controls.Add(Me.lblImpLinMon)
        '
        'lblBaseImpMon
        '
        Me.lblBaseImpMon.Name = "lblBaseImpMon"
        Me.lblBaseImpMon.Location = New System.Drawing.Point(548, 64)
        Me.lblBaseImpMon.Size = New System.Drawing.Size(260, 22)
        Me.lblBaseImpMon.Text = "Base Imp Mon"
        Me.TabPageTotales.Controls.Add(Me.lblBaseImpMon)
        '
        'FraMonedaFactura
        '
        Me.FraMonedaFactura.Name = "FraMonedaFactura"
        Me.FraMonedaFactura.Location = New System.Drawing.Point(8, 8)
        Me.FraMonedaFactura.Size = New System.Drawing.Size(16, 16)
        Me.FraMonedaFactura.Text = "Moneda Factura"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraMonedaFactura)
        '
        'FraClienteInicial
        '
        Me.FraClienteInicial.Name = "FraClienteInicial"
        Me.FraClienteInicial.Location = New System.Drawing.Point(8, 8)
        Me.FraClienteInicial.Size = New System.Drawing.Size(16, 16)
        Me.FraClienteInicial.Text = "Cliente Inicial"
        Me.TabPageSeguimiento.Controls.Add(Me.FraClienteInicial)
        '
        'lblClienteIni
        '
        Me.lblClienteIni.Name = "lblClienteIni"
        Me.lblClienteIni.Location = New System.Drawing.Point(278, 8)
        Me.lblClienteIni.Size = New System.Drawing.Size(260, 22)
        Me.lblClienteIni.Text = "Cliente Ini"
        Me.TabPageSeguimiento.Controls.Add(Me.lblClienteIni)
        '
        'FraEDI
        '
        Me.FraEDI.Name = "FraEDI"
        Me.FraEDI.Location = New System.Drawing.Point(548, 8)
        Me.FraEDI.Size = New System.Drawing.Size(16, 16)
        Me.FraEDI.Text = "EDI"
        Me.TabPageSeguimiento.Controls.Add(Me.FraEDI)
        '
        'chkGeneradoFichero
        '
        Me.chkGeneradoFichero.Name = "chkGeneradoFichero"
        Me.chkGeneradoFichero.Location = New System.Drawing.Point(8, 36)
        Me.chkGeneradoFichero.Size = New System.Drawing.Size(260, 22)
        Me.chkGeneradoFichero.Text = "Generado Fichero"
        Me.TryDataBinding(Me.chkGeneradoFichero, New System.Windows.Forms.Binding("BindableValue", Me, "GeneradoFichero", True))
        Me.TabPageSeguimiento.Controls.Add(Me.chkGeneradoFichero)
        '
        'chkEDI
        '
        Me.chkEDI.Name = "chkEDI"
        Me.chkEDI.Location = New System.Drawing.Point(278, 36)
        Me.chkEDI.Size = New System.Drawing.Size(260, 22)
        Me.chkEDI.Text = "EDI"
        Me.TryDataBinding(Me.chkEDI, New System.Windows.Forms.Binding("BindableValue", Me, "EDI", True))
        Me.TabPageSeguimiento.Controls.Add(Me.chkEDI)
        '
        'fraEntidadAseguradora
        '
        Me.fraEntidadAseguradora.Name = "fraEntidadAseguradora"
        Me.fraEntidadAseguradora.Location = New System.Drawing.Point(8, 8)
        Me.fraEntidadAseguradora.Size = New System.Drawing.Size(16, 16)
        Me.fraEntidadAseguradora.Text = "Entidad Aseguradora"
        Me.TabPageDeclaraciones.Controls.Add(Me.fraEntidadAseguradora)
        '
        'fraDeclaracionesIva
        '
        Me.fraDeclaracionesIva.Name = "fraDeclaracionesIva"
        Me.fraDeclaracionesIva.Location = New System.Drawing.Point(278, 8)
        Me.fraDeclaracionesIva.Size = New System.Drawing.Size(16, 16)
        Me.fraDeclaracionesIva.Text = "Declaraciones Iva"
        Me.TabPageDeclaraciones.Controls.Add(Me.fraDeclaracionesIva)
        '
        'lblTotalImpVtos
        '
        Me.lblTotalImpVtos.Name = "lblTotalImpVtos"
        Me.lblTotalImpVtos.Location = New System.Drawing.Point(8, 92)
        Me.lblTotalImpVtos.Size = New System.Drawing.Size(260, 22)
        Me.lblTotalImpVtos.Text = "Total Imp Vtos"
        Me.TabPageTotales.Controls.Add(Me.lblTotalImpVtos)
        '
        'AdvFtaRectificada
        '
        Me.AdvFtaRectificada.Name = "AdvFtaRectificada"
        Me.AdvFtaRectificada.Location = New System.Drawing.Point(548, 8)
        Me.AdvFtaRectificada.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.AdvFtaRectificada, New System.Windows.Forms.Binding("Text", Me, "IDFacturaRectificada", True))
        Me.AdvFtaRectificada.EntityName = "FacturaVentaCabecera"
        Me.AdvFtaRectificada.ViewName = "tbFacturaVentaCabecera"
        Me.AdvFtaRectificada.PrimaryDataFields = "IDFactura"
        Me.AdvFtaRectificada.SecondaryDataFields = "IDFactura"
        Me.TabPageDeclaraciones.Controls.Add(Me.AdvFtaRectificada)
        '
        'cbxClaveOperacion
        '
        Me.cbxClaveOperacion.Name = "cbxClaveOperacion"
        Me.cbxClaveOperacion.Location = New System.Drawing.Point(8, 36)
        Me.cbxClaveOperacion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.cbxClaveOperacion, New System.Windows.Forms.Binding("Value", Me, "ClaveOperacion", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.cbxClaveOperacion)
        '
        'lblClaveOperacion
        '
        Me.lblClaveOperacion.Name = "lblClaveOperacion"
        Me.lblClaveOperacion.Location = New System.Drawing.Point(278, 36)
        Me.lblClaveOperacion.Size = New System.Drawing.Size(260, 22)
        Me.lblClaveOperacion.Text = "Clave Operacion"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblClaveOperacion)
        '
        'lblFacturaRectificada
        '
        Me.lblFacturaRectificada.Name = "lblFacturaRectificada"
        Me.lblFacturaRectificada.Location = New System.Drawing.Point(548, 36)
        Me.lblFacturaRectificada.Size = New System.Drawing.Size(260, 22)
        Me.lblFacturaRectificada.Text = "Factura Rectificada"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblFacturaRectificada)
        '
        'CmbTipoOperIntra
        '
        Me.CmbTipoOperIntra.Name = "CmbTipoOperIntra"
        Me.CmbTipoOperIntra.Location = New System.Drawing.Point(278, 8)
        Me.CmbTipoOperIntra.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.CmbTipoOperIntra, New System.Windows.Forms.Binding("Value", Me, "IDTipoOperIntra", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.CmbTipoOperIntra)
        '
        'LblTipoOperIntra
        '
        Me.LblTipoOperIntra.Name = "LblTipoOperIntra"
        Me.LblTipoOperIntra.Location = New System.Drawing.Point(548, 8)
        Me.LblTipoOperIntra.Size = New System.Drawing.Size(260, 22)
        Me.LblTipoOperIntra.Text = "Tipo Oper Intra"
        Me.TabPageDatosEconomicos.Controls.Add(Me.LblTipoOperIntra)
        '
        'lblImpRetencionAux
        '
        Me.lblImpRetencionAux.Name = "lblImpRetencionAux"
        Me.lblImpRetencionAux.Location = New System.Drawing.Point(278, 92)
        Me.lblImpRetencionAux.Size = New System.Drawing.Size(260, 22)
        Me.lblImpRetencionAux.Text = "Imp Retencion Aux"
        Me.TabPageTotales.Controls.Add(Me.lblImpRetencionAux)
        '
        'fwiImpRetencionAux
        '
        Me.fwiImpRetencionAux.Name = "fwiImpRetencionAux"
        Me.fwiImpRetencionAux.Location = New System.Drawing.Point(548, 92)
        Me.fwiImpRetencionAux.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpRetencionAux, New System.Windows.Forms.Binding("Value", Me, "ImpRetencion", True))
        Me.TabPageTotales.Controls.Add(Me.fwiImpRetencionAux)
        '
        'fwiDtoFactura
        '
        Me.fwiDtoFactura.Name = "fwiDtoFactura"
        Me.fwiDtoFactura.Location = New System.Drawing.Point(8, 36)
        Me.fwiDtoFactura.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiDtoFactura, New System.Windows.Forms.Binding("Value", Me, "DtoFactura", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiDtoFactura)
        '
        'Line11
        '
        Me.Line11.Name = "Line11"
        Me.Line11.Location = New System.Drawing.Point(278, 36)
        Me.Line11.Size = New System.Drawing.Size(16, 16)
        Me.Line11.Text = "11"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line11)
        '
        'LbLFactPDFGenerado
        '
        Me.LbLFactPDFGenerado.Name = "LbLFactPDFGenerado"
        Me.LbLFactPDFGenerado.Location = New System.Drawing.Point(548, 36)
        Me.LbLFactPDFGenerado.Size = New System.Drawing.Size(260, 22)
        Me.LbLFactPDFGenerado.Text = "Fact PDFGenerado"
        Me.TabPageSeguimiento.Controls.Add(Me.LbLFactPDFGenerado)
        '
        'LbLFactXMLGenerado
        '
        Me.LbLFactXMLGenerado.Name = "LbLFactXMLGenerado"
        Me.LbLFactXMLGenerado.Location = New System.Drawing.Point(8, 64)
        Me.LbLFactXMLGenerado.Size = New System.Drawing.Size(260, 22)
        Me.LbLFactXMLGenerado.Text = "Fact XMLGenerado"
        Me.TabPageSeguimiento.Controls.Add(Me.LbLFactXMLGenerado)
        '
        'TxtDirecCorreo
        '
        Me.TxtDirecCorreo.Name = "TxtDirecCorreo"
        Me.TxtDirecCorreo.Location = New System.Drawing.Point(278, 64)
        Me.TxtDirecCorreo.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.TxtDirecCorreo, New System.Windows.Forms.Binding("Text", Me, "Email", True))
        Me.TabPageSeguimiento.Controls.Add(Me.TxtDirecCorreo)
        '
        'LblDirecCorreo
        '
        Me.LblDirecCorreo.Name = "LblDirecCorreo"
        Me.LblDirecCorreo.Location = New System.Drawing.Point(548, 64)
        Me.LblDirecCorreo.Size = New System.Drawing.Size(260, 22)
        Me.LblDirecCorreo.Text = "Direc Correo"
        Me.TabPageSeguimiento.Controls.Add(Me.LblDirecCorreo)
        '
        'ChkEnviar349
        '
        Me.ChkEnviar349.Name = "ChkEnviar349"
        Me.ChkEnviar349.Location = New System.Drawing.Point(8, 64)
        Me.ChkEnviar349.Size = New System.Drawing.Size(260, 22)
        Me.ChkEnviar349.Text = "Enviar349"
        Me.TryDataBinding(Me.ChkEnviar349, New System.Windows.Forms.Binding("BindableValue", Me, "Enviar349", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.ChkEnviar349)
        '
        'ChkSectorServicios
        '
        Me.ChkSectorServicios.Name = "ChkSectorServicios"
        Me.ChkSectorServicios.Location = New System.Drawing.Point(278, 64)
        Me.ChkSectorServicios.Size = New System.Drawing.Size(260, 22)
        Me.ChkSectorServicios.Text = "Sector Servicios"
        Me.TryDataBinding(Me.ChkSectorServicios, New System.Windows.Forms.Binding("BindableValue", Me, "SectorServicios", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.ChkSectorServicios)
        '
        'pnlInsercionManualBaseImponible
        '
        Me.pnlInsercionManualBaseImponible.Name = "pnlInsercionManualBaseImponible"
        Me.pnlInsercionManualBaseImponible.Location = New System.Drawing.Point(8, 120)
        Me.pnlInsercionManualBaseImponible.Size = New System.Drawing.Size(16, 16)
        Me.pnlInsercionManualBaseImponible.Text = "Insercion Manual Base Imponible"
        Me.TabPageTotales.Controls.Add(Me.pnlInsercionManualBaseImponible)
        '
        'pnlVencimientoManual
        '
        Me.pnlVencimientoManual.Name = "pnlVencimientoManual"
        Me.pnlVencimientoManual.Location = New System.Drawing.Point(548, 36)
        Me.pnlVencimientoManual.Size = New System.Drawing.Size(16, 16)
        Me.pnlVencimientoManual.Text = "Vencimiento Manual"
        Me.TabPageDatosEconomicos.Controls.Add(Me.pnlVencimientoManual)
        '
        'FraFactura
        '
        Me.FraFactura.Name = "FraFactura"
        Me.FraFactura.Location = New System.Drawing.Point(8, 64)
        Me.FraFactura.Size = New System.Drawing.Size(16, 16)
        Me.FraFactura.Text = "Factura"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraFactura)
        '
        'fraCliente
        '
        Me.fraCliente.Name = "fraCliente"
        Me.fraCliente.Location = New System.Drawing.Point(278, 64)
        Me.fraCliente.Size = New System.Drawing.Size(16, 16)
        Me.fraCliente.Text = "Cliente"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fraCliente)
        '
        'fraImportesFactura
        '
        Me.fraImportesFactura.Name = "fraImportesFactura"
        Me.fraImportesFactura.Location = New System.Drawing.Point(278, 120)
        Me.fraImportesFactura.Size = New System.Drawing.Size(16, 16)
        Me.fraImportesFactura.Text = "Importes Factura"
        Me.TabPageTotales.Controls.Add(Me.fraImportesFactura)
        '
        'pnlClienteImportes
        '
        Me.pnlClienteImportes.Name = "pnlClienteImportes"
        Me.pnlClienteImportes.Location = New System.Drawing.Point(548, 120)
        Me.pnlClienteImportes.Size = New System.Drawing.Size(16, 16)
        Me.pnlClienteImportes.Text = "Cliente Importes"
        Me.TabPageTotales.Controls.Add(Me.pnlClienteImportes)
        '
        'txtTotalVtos
        '
        Me.txtTotalVtos.Name = "txtTotalVtos"
        Me.txtTotalVtos.Location = New System.Drawing.Point(8, 148)
        Me.txtTotalVtos.Size = New System.Drawing.Size(260, 22)
        Me.txtTotalVtos.Text = "Total Vtos"
        Me.TabPageTotales.Controls.Add(Me.txtTotalVtos)
        '
        'pnlEntregaCuenta
        '
        Me.pnlEntregaCuenta.Name = "pnlEntregaCuenta"
        Me.pnlEntregaCuenta.Location = New System.Drawing.Point(8, 6)
        Me.pnlEntregaCuenta.Size = New System.Drawing.Size(170, 20)
        Me.PicCabecera.Controls.Add(Me.pnlEntregaCuenta)
        '
        'FraContabilidad
        '
        Me.FraContabilidad.Name = "FraContabilidad"
        Me.FraContabilidad.Location = New System.Drawing.Point(548, 64)
        Me.FraContabilidad.Size = New System.Drawing.Size(16, 16)
        Me.FraContabilidad.Text = "Contabilidad"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraContabilidad)
        '
        'lblEjercicio
        '
        Me.lblEjercicio.Name = "lblEjercicio"
        Me.lblEjercicio.Location = New System.Drawing.Point(188, 6)
        Me.lblEjercicio.Size = New System.Drawing.Size(170, 20)
        Me.lblEjercicio.Text = "Ejercicio"
        Me.PicCabecera.Controls.Add(Me.lblEjercicio)
        '
        'lblcfwiIDEjercicio
        '
        Me.lblcfwiIDEjercicio.Name = "lblcfwiIDEjercicio"
        Me.lblcfwiIDEjercicio.Location = New System.Drawing.Point(8, 92)
        Me.lblcfwiIDEjercicio.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblcfwiIDEjercicio)
        '
        'fwiIDEjercicio
        '
        Me.fwiIDEjercicio.Name = "fwiIDEjercicio"
        Me.fwiIDEjercicio.Location = New System.Drawing.Point(368, 6)
        Me.fwiIDEjercicio.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.fwiIDEjercicio, New System.Windows.Forms.Binding("Text", Me, "IDEjercicio", True))
        Me.fwiIDEjercicio.ReadOnly = True
        Me.PicCabecera.Controls.Add(Me.fwiIDEjercicio)
        '
        'fwiEstado
        '
        Me.fwiEstado.Name = "fwiEstado"
        Me.fwiEstado.Location = New System.Drawing.Point(548, 6)
        Me.fwiEstado.Size = New System.Drawing.Size(170, 20)
        Me.fwiEstado.ReadOnly = True
        Me.PicCabecera.Controls.Add(Me.fwiEstado)
        '
        'lblEstado
        '
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Location = New System.Drawing.Point(728, 6)
        Me.lblEstado.Size = New System.Drawing.Size(170, 20)
        Me.lblEstado.Text = "Estado"
        Me.PicCabecera.Controls.Add(Me.lblEstado)
        '
        'pnlTopDatosFinancieros
        '
        Me.pnlTopDatosFinancieros.Name = "pnlTopDatosFinancieros"
        Me.pnlTopDatosFinancieros.Location = New System.Drawing.Point(278, 92)
        Me.pnlTopDatosFinancieros.Size = New System.Drawing.Size(16, 16)
        Me.pnlTopDatosFinancieros.Text = "Top Datos Financieros"
        Me.TabPageDatosEconomicos.Controls.Add(Me.pnlTopDatosFinancieros)
        '
        'pnlRetencionGarantia
        '
        Me.pnlRetencionGarantia.Name = "pnlRetencionGarantia"
        Me.pnlRetencionGarantia.Location = New System.Drawing.Point(548, 92)
        Me.pnlRetencionGarantia.Size = New System.Drawing.Size(16, 16)
        Me.pnlRetencionGarantia.Text = "Retencion Garantia"
        Me.TabPageDatosEconomicos.Controls.Add(Me.pnlRetencionGarantia)
        '
        'fraDocumentos
        '
        Me.fraDocumentos.Name = "fraDocumentos"
        Me.fraDocumentos.Location = New System.Drawing.Point(8, 92)
        Me.fraDocumentos.Size = New System.Drawing.Size(16, 16)
        Me.fraDocumentos.Text = "Documentos"
        Me.TabPageSeguimiento.Controls.Add(Me.fraDocumentos)
        '
        'txtNumeroCopias
        '
        Me.txtNumeroCopias.Name = "txtNumeroCopias"
        Me.txtNumeroCopias.Location = New System.Drawing.Point(278, 92)
        Me.txtNumeroCopias.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.txtNumeroCopias, New System.Windows.Forms.Binding("Value", Me, "NumeroCopias", True))
        Me.TabPageSeguimiento.Controls.Add(Me.txtNumeroCopias)
        '
        'lblNumCopiasFactura
        '
        Me.lblNumCopiasFactura.Name = "lblNumCopiasFactura"
        Me.lblNumCopiasFactura.Location = New System.Drawing.Point(548, 92)
        Me.lblNumCopiasFactura.Size = New System.Drawing.Size(260, 22)
        Me.lblNumCopiasFactura.Text = "Num Copias Factura"
        Me.TabPageSeguimiento.Controls.Add(Me.lblNumCopiasFactura)
        '
        'ulAbreviaturaMoneda
        '
        Me.ulAbreviaturaMoneda.Name = "ulAbreviaturaMoneda"
        Me.ulAbreviaturaMoneda.Location = New System.Drawing.Point(8, 120)
        Me.ulAbreviaturaMoneda.Size = New System.Drawing.Size(260, 22)
        Me.ulAbreviaturaMoneda.Text = "Abreviatura Moneda"
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulAbreviaturaMoneda)
        '
        'fraCentros
        '
        Me.fraCentros.Name = "fraCentros"
        Me.fraCentros.Location = New System.Drawing.Point(8, 120)
        Me.fraCentros.Size = New System.Drawing.Size(16, 16)
        Me.fraCentros.Text = "Centros"
        Me.TabPageSeguimiento.Controls.Add(Me.fraCentros)
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(278, 120)
        Me.Panel1.Size = New System.Drawing.Size(16, 16)
        Me.Panel1.Text = "Panel1"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Panel1)
        '
        'fraDireccionEnvioFactura
        '
        Me.fraDireccionEnvioFactura.Name = "fraDireccionEnvioFactura"
        Me.fraDireccionEnvioFactura.Location = New System.Drawing.Point(548, 120)
        Me.fraDireccionEnvioFactura.Size = New System.Drawing.Size(16, 16)
        Me.fraDireccionEnvioFactura.Text = "Direccion Envio Factura"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fraDireccionEnvioFactura)
        '
        'ulDirClienteFra
        '
        Me.ulDirClienteFra.Name = "ulDirClienteFra"
        Me.ulDirClienteFra.Location = New System.Drawing.Point(8, 148)
        Me.ulDirClienteFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulDirClienteFra)
        '
        'ulFaxEnvioFra
        '
        Me.ulFaxEnvioFra.Name = "ulFaxEnvioFra"
        Me.ulFaxEnvioFra.Location = New System.Drawing.Point(278, 148)
        Me.ulFaxEnvioFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulFaxEnvioFra)
        '
        'ulTelefonoEnvioFra
        '
        Me.ulTelefonoEnvioFra.Name = "ulTelefonoEnvioFra"
        Me.ulTelefonoEnvioFra.Location = New System.Drawing.Point(548, 148)
        Me.ulTelefonoEnvioFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulTelefonoEnvioFra)
        '
        'ulProvinciaFra
        '
        Me.ulProvinciaFra.Name = "ulProvinciaFra"
        Me.ulProvinciaFra.Location = New System.Drawing.Point(8, 176)
        Me.ulProvinciaFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulProvinciaFra)
        '
        'ulPoblacionFra
        '
        Me.ulPoblacionFra.Name = "ulPoblacionFra"
        Me.ulPoblacionFra.Location = New System.Drawing.Point(278, 176)
        Me.ulPoblacionFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulPoblacionFra)
        '
        'ulCPClienteFra
        '
        Me.ulCPClienteFra.Name = "ulCPClienteFra"
        Me.ulCPClienteFra.Location = New System.Drawing.Point(548, 176)
        Me.ulCPClienteFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulCPClienteFra)
        '
        'lblfwiBancoPropio
        '
        Me.lblfwiBancoPropio.Name = "lblfwiBancoPropio"
        Me.lblfwiBancoPropio.Location = New System.Drawing.Point(8, 204)
        Me.lblfwiBancoPropio.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiBancoPropio.Text = "Banco Propio"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiBancoPropio)
        '
        'fwiFormaPago
        '
        Me.fwiFormaPago.Name = "fwiFormaPago"
        Me.fwiFormaPago.Location = New System.Drawing.Point(278, 204)
        Me.fwiFormaPago.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiFormaPago, New System.Windows.Forms.Binding("Text", Me, "IDFormaPago", True))
        Me.fwiFormaPago.EntityName = "FormaPago"
        Me.fwiFormaPago.ViewName = "tbMaestroFormaPago"
        Me.fwiFormaPago.PrimaryDataFields = "IDFormaPago"
        Me.fwiFormaPago.SecondaryDataFields = "IDFormaPago"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiFormaPago)
        '
        'lblfwiFormaPago
        '
        Me.lblfwiFormaPago.Name = "lblfwiFormaPago"
        Me.lblfwiFormaPago.Location = New System.Drawing.Point(548, 204)
        Me.lblfwiFormaPago.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiFormaPago.Text = "Forma Pago"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiFormaPago)
        '
        'lblcfwiFormaPago
        '
        Me.lblcfwiFormaPago.Name = "lblcfwiFormaPago"
        Me.lblcfwiFormaPago.Location = New System.Drawing.Point(8, 232)
        Me.lblcfwiFormaPago.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.lblcfwiFormaPago, New System.Windows.Forms.Binding("Text", Me.fwiFormaPago, "DescFormaPago", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblcfwiFormaPago)
        '
        'fwiDescClteBanco
        '
        Me.fwiDescClteBanco.Name = "fwiDescClteBanco"
        Me.fwiDescClteBanco.Location = New System.Drawing.Point(278, 232)
        Me.fwiDescClteBanco.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiDescClteBanco)
        '
        'fwiCambioB
        '
        Me.fwiCambioB.Name = "fwiCambioB"
        Me.fwiCambioB.Location = New System.Drawing.Point(548, 232)
        Me.fwiCambioB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiCambioB, New System.Windows.Forms.Binding("Value", Me, "CambioB", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiCambioB)
        '
        'fwiCambioA
        '
        Me.fwiCambioA.Name = "fwiCambioA"
        Me.fwiCambioA.Location = New System.Drawing.Point(8, 260)
        Me.fwiCambioA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiCambioA, New System.Windows.Forms.Binding("Value", Me, "CambioA", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiCambioA)
        '
        'lblImpRetencion
        '
        Me.lblImpRetencion.Name = "lblImpRetencion"
        Me.lblImpRetencion.Location = New System.Drawing.Point(278, 148)
        Me.lblImpRetencion.Size = New System.Drawing.Size(260, 22)
        Me.lblImpRetencion.Text = "Imp Retencion"
        Me.TabPageTotales.Controls.Add(Me.lblImpRetencion)
        '
        'txtImpRetencionGar
        '
        Me.txtImpRetencionGar.Name = "txtImpRetencionGar"
        Me.txtImpRetencionGar.Location = New System.Drawing.Point(548, 148)
        Me.txtImpRetencionGar.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.txtImpRetencionGar, New System.Windows.Forms.Binding("Value", Me, "ImpRetencionGarantia", True))
        Me.TabPageTotales.Controls.Add(Me.txtImpRetencionGar)
        '
        'lblFechaRetencion
        '
        Me.lblFechaRetencion.Name = "lblFechaRetencion"
        Me.lblFechaRetencion.Location = New System.Drawing.Point(278, 260)
        Me.lblFechaRetencion.Size = New System.Drawing.Size(260, 22)
        Me.lblFechaRetencion.Text = "Fecha Retencion"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblFechaRetencion)
        '
        'cbxFechaRetencion
        '
        Me.cbxFechaRetencion.Name = "cbxFechaRetencion"
        Me.cbxFechaRetencion.Location = New System.Drawing.Point(548, 260)
        Me.cbxFechaRetencion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.cbxFechaRetencion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaRetencion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.cbxFechaRetencion)
        '
        'lblRetencion
        '
        Me.lblRetencion.Name = "lblRetencion"
        Me.lblRetencion.Location = New System.Drawing.Point(8, 288)
        Me.lblRetencion.Size = New System.Drawing.Size(260, 22)
        Me.lblRetencion.Text = "Retencion"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblRetencion)
        '
        'txtRetencion
        '
        Me.txtRetencion.Name = "txtRetencion"
        Me.txtRetencion.Location = New System.Drawing.Point(278, 288)
        Me.txtRetencion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.txtRetencion, New System.Windows.Forms.Binding("Value", Me, "Retencion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.txtRetencion)
        '
        'lblTipoRetencion
        '
        Me.lblTipoRetencion.Name = "lblTipoRetencion"
        Me.lblTipoRetencion.Location = New System.Drawing.Point(548, 288)
        Me.lblTipoRetencion.Size = New System.Drawing.Size(260, 22)
        Me.lblTipoRetencion.Text = "Tipo Retencion"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblTipoRetencion)
        '
        'cbxTipoRetencion
        '
        Me.cbxTipoRetencion.Name = "cbxTipoRetencion"
        Me.cbxTipoRetencion.Location = New System.Drawing.Point(8, 316)
        Me.cbxTipoRetencion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.cbxTipoRetencion, New System.Windows.Forms.Binding("Value", Me, "TipoRetencion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.cbxTipoRetencion)
        '
        'fwiImpLineasEspecialesB
        '
        Me.fwiImpLineasEspecialesB.Name = "fwiImpLineasEspecialesB"
        Me.fwiImpLineasEspecialesB.Location = New System.Drawing.Point(8, 8)
        Me.fwiImpLineasEspecialesB.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpLineasEspecialesB)
        '
        'fwiImpLineasNormalesB
        '
        Me.fwiImpLineasNormalesB.Name = "fwiImpLineasNormalesB"
        Me.fwiImpLineasNormalesB.Location = New System.Drawing.Point(278, 8)
        Me.fwiImpLineasNormalesB.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpLineasNormalesB)
        '
        'fwiImpLineasEspecialesA
        '
        Me.fwiImpLineasEspecialesA.Name = "fwiImpLineasEspecialesA"
        Me.fwiImpLineasEspecialesA.Location = New System.Drawing.Point(548, 8)
        Me.fwiImpLineasEspecialesA.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpLineasEspecialesA)
        '
        'fwiImpLineasNormalesA
        '
        Me.fwiImpLineasNormalesA.Name = "fwiImpLineasNormalesA"
        Me.fwiImpLineasNormalesA.Location = New System.Drawing.Point(8, 36)
        Me.fwiImpLineasNormalesA.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpLineasNormalesA)
        '
        'fwiImpLineasB
        '
        Me.fwiImpLineasB.Name = "fwiImpLineasB"
        Me.fwiImpLineasB.Location = New System.Drawing.Point(278, 36)
        Me.fwiImpLineasB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpLineasB, New System.Windows.Forms.Binding("Value", Me, "ImpLineasB", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpLineasB)
        '
        'fwiImpLineasA
        '
        Me.fwiImpLineasA.Name = "fwiImpLineasA"
        Me.fwiImpLineasA.Location = New System.Drawing.Point(548, 36)
        Me.fwiImpLineasA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpLineasA, New System.Windows.Forms.Binding("Value", Me, "ImpLineasA", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpLineasA)
        '
        'fwiImpIVAA
        '
        Me.fwiImpIVAA.Name = "fwiImpIVAA"
        Me.fwiImpIVAA.Location = New System.Drawing.Point(8, 64)
        Me.fwiImpIVAA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpIVAA, New System.Windows.Forms.Binding("Value", Me, "ImpIvaA", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpIVAA)
        '
        'fwiImpIVAB
        '
        Me.fwiImpIVAB.Name = "fwiImpIVAB"
        Me.fwiImpIVAB.Location = New System.Drawing.Point(278, 64)
        Me.fwiImpIVAB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpIVAB, New System.Windows.Forms.Binding("Value", Me, "ImpIvaB", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpIVAB)
        '
        'fwiImpTotalA
        '
        Me.fwiImpTotalA.Name = "fwiImpTotalA"
        Me.fwiImpTotalA.Location = New System.Drawing.Point(548, 64)
        Me.fwiImpTotalA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpTotalA, New System.Windows.Forms.Binding("Value", Me, "ImpTotalA", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpTotalA)
        '
        'fwiImpTotalB
        '
        Me.fwiImpTotalB.Name = "fwiImpTotalB"
        Me.fwiImpTotalB.Location = New System.Drawing.Point(8, 92)
        Me.fwiImpTotalB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpTotalB, New System.Windows.Forms.Binding("Value", Me, "ImpTotalB", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpTotalB)
        '
        'fwiImpRetencionB
        '
        Me.fwiImpRetencionB.Name = "fwiImpRetencionB"
        Me.fwiImpRetencionB.Location = New System.Drawing.Point(278, 92)
        Me.fwiImpRetencionB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpRetencionB, New System.Windows.Forms.Binding("Value", Me, "ImpRetencionB", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpRetencionB)
        '
        'fwiImpReB
        '
        Me.fwiImpReB.Name = "fwiImpReB"
        Me.fwiImpReB.Location = New System.Drawing.Point(548, 92)
        Me.fwiImpReB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpReB, New System.Windows.Forms.Binding("Value", Me, "ImpREB", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpReB)
        '
        'fwiBaseImpA
        '
        Me.fwiBaseImpA.Name = "fwiBaseImpA"
        Me.fwiBaseImpA.Location = New System.Drawing.Point(8, 120)
        Me.fwiBaseImpA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiBaseImpA, New System.Windows.Forms.Binding("Value", Me, "BaseImponibleA", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiBaseImpA)
        '
        'fwiBaseImpB
        '
        Me.fwiBaseImpB.Name = "fwiBaseImpB"
        Me.fwiBaseImpB.Location = New System.Drawing.Point(278, 120)
        Me.fwiBaseImpB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiBaseImpB, New System.Windows.Forms.Binding("Value", Me, "BaseImponibleB", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiBaseImpB)
        '
        'fwiRetencionA
        '
        Me.fwiRetencionA.Name = "fwiRetencionA"
        Me.fwiRetencionA.Location = New System.Drawing.Point(548, 120)
        Me.fwiRetencionA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiRetencionA, New System.Windows.Forms.Binding("Value", Me, "ImpRetencionA", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiRetencionA)
        '
        'fwiImpReA
        '
        Me.fwiImpReA.Name = "fwiImpReA"
        Me.fwiImpReA.Location = New System.Drawing.Point(8, 148)
        Me.fwiImpReA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpReA, New System.Windows.Forms.Binding("Value", Me, "ImpREA", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpReA)
        '
        'fwiImpRecFinanA
        '
        Me.fwiImpRecFinanA.Name = "fwiImpRecFinanA"
        Me.fwiImpRecFinanA.Location = New System.Drawing.Point(278, 148)
        Me.fwiImpRecFinanA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpRecFinanA, New System.Windows.Forms.Binding("Value", Me, "ImpRecFinanA", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpRecFinanA)
        '
        'fwiImpRecFinanB
        '
        Me.fwiImpRecFinanB.Name = "fwiImpRecFinanB"
        Me.fwiImpRecFinanB.Location = New System.Drawing.Point(548, 148)
        Me.fwiImpRecFinanB.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpRecFinanB, New System.Windows.Forms.Binding("Value", Me, "ImpRecFinanB", True))
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiImpRecFinanB)
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Location = New System.Drawing.Point(8, 176)
        Me.fwiMonedaA.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiMonedaA)
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Location = New System.Drawing.Point(278, 176)
        Me.fwiMonedaB.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiMonedaB)
        '
        'Line2
        '
        Me.Line2.Name = "Line2"
        Me.Line2.Location = New System.Drawing.Point(278, 316)
        Me.Line2.Size = New System.Drawing.Size(16, 16)
        Me.Line2.Text = "2"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line2)
        '
        'Line12
        '
        Me.Line12.Name = "Line12"
        Me.Line12.Location = New System.Drawing.Point(548, 316)
        Me.Line12.Size = New System.Drawing.Size(16, 16)
        Me.Line12.Text = "12"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line12)
        '
        'Line10
        '
        Me.Line10.Name = "Line10"
        Me.Line10.Location = New System.Drawing.Point(8, 344)
        Me.Line10.Size = New System.Drawing.Size(16, 16)
        Me.Line10.Text = "10"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line10)
        '
        'fwiImpLineasNormales
        '
        Me.fwiImpLineasNormales.Name = "fwiImpLineasNormales"
        Me.fwiImpLineasNormales.Location = New System.Drawing.Point(8, 176)
        Me.fwiImpLineasNormales.Size = New System.Drawing.Size(260, 22)
        Me.TabPageTotales.Controls.Add(Me.fwiImpLineasNormales)
        '
        'fwiImpLineasEspeciales
        '
        Me.fwiImpLineasEspeciales.Name = "fwiImpLineasEspeciales"
        Me.fwiImpLineasEspeciales.Location = New System.Drawing.Point(278, 176)
        Me.fwiImpLineasEspeciales.Size = New System.Drawing.Size(260, 22)
        Me.TabPageTotales.Controls.Add(Me.fwiImpLineasEspeciales)
        '
        'fwiImpTotalConRetencion
        '
        Me.fwiImpTotalConRetencion.Name = "fwiImpTotalConRetencion"
        Me.fwiImpTotalConRetencion.Location = New System.Drawing.Point(548, 176)
        Me.fwiImpTotalConRetencion.Size = New System.Drawing.Size(260, 22)
        Me.TabPageTotales.Controls.Add(Me.fwiImpTotalConRetencion)
        '
        'lblfwiDtoFactura
        '
        Me.lblfwiDtoFactura.Name = "lblfwiDtoFactura"
        Me.lblfwiDtoFactura.Location = New System.Drawing.Point(278, 344)
        Me.lblfwiDtoFactura.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiDtoFactura.Text = "Dto Factura"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiDtoFactura)
        '
        'fwiImpRecFinan
        '
        Me.fwiImpRecFinan.Name = "fwiImpRecFinan"
        Me.fwiImpRecFinan.Location = New System.Drawing.Point(8, 204)
        Me.fwiImpRecFinan.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpRecFinan, New System.Windows.Forms.Binding("Value", Me, "ImpRecFinan", True))
        Me.TabPageTotales.Controls.Add(Me.fwiImpRecFinan)
        '
        'fwiRecFinan
        '
        Me.fwiRecFinan.Name = "fwiRecFinan"
        Me.fwiRecFinan.Location = New System.Drawing.Point(548, 344)
        Me.fwiRecFinan.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiRecFinan, New System.Windows.Forms.Binding("Value", Me, "RecFinan", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiRecFinan)
        '
        'lblfwiRecFinan
        '
        Me.lblfwiRecFinan.Name = "lblfwiRecFinan"
        Me.lblfwiRecFinan.Location = New System.Drawing.Point(8, 372)
        Me.lblfwiRecFinan.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiRecFinan.Text = "Rec Finan"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiRecFinan)
        '
        'fwiIVA
        '
        Me.fwiIVA.Name = "fwiIVA"
        Me.fwiIVA.Location = New System.Drawing.Point(278, 204)
        Me.fwiIVA.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiIVA, New System.Windows.Forms.Binding("Value", Me, "ImpIva", True))
        Me.TabPageTotales.Controls.Add(Me.fwiIVA)
        '
        'fwiImpREMon
        '
        Me.fwiImpREMon.Name = "fwiImpREMon"
        Me.fwiImpREMon.Location = New System.Drawing.Point(548, 204)
        Me.fwiImpREMon.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpREMon, New System.Windows.Forms.Binding("Value", Me, "ImpRE", True))
        Me.TabPageTotales.Controls.Add(Me.fwiImpREMon)
        '
        'fwiImpTotal
        '
        Me.fwiImpTotal.Name = "fwiImpTotal"
        Me.fwiImpTotal.Location = New System.Drawing.Point(8, 232)
        Me.fwiImpTotal.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpTotal, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.TabPageTotales.Controls.Add(Me.fwiImpTotal)
        '
        'fwiImpLinMon
        '
        Me.fwiImpLinMon.Name = "fwiImpLinMon"
        Me.fwiImpLinMon.Location = New System.Drawing.Point(278, 232)
        Me.fwiImpLinMon.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpLinMon, New System.Windows.Forms.Binding("Value", Me, "ImpLineas", True))
        Me.TabPageTotales.Controls.Add(Me.fwiImpLinMon)
        '
        'fwiBaseImpMon
        '
        Me.fwiBaseImpMon.Name = "fwiBaseImpMon"
        Me.fwiBaseImpMon.Location = New System.Drawing.Point(548, 232)
        Me.fwiBaseImpMon.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiBaseImpMon, New System.Windows.Forms.Binding("Value", Me, "BaseImponible", True))
        Me.TabPageTotales.Controls.Add(Me.fwiBaseImpMon)
        '
        'fwiDtoProntoPago
        '
        Me.fwiDtoProntoPago.Name = "fwiDtoProntoPago"
        Me.fwiDtoProntoPago.Location = New System.Drawing.Point(278, 372)
        Me.fwiDtoProntoPago.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiDtoProntoPago, New System.Windows.Forms.Binding("Value", Me, "DtoProntoPago", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiDtoProntoPago)
        '
        'lblfwiDtoProntoPago
        '
        Me.lblfwiDtoProntoPago.Name = "lblfwiDtoProntoPago"
        Me.lblfwiDtoProntoPago.Location = New System.Drawing.Point(548, 372)
        Me.lblfwiDtoProntoPago.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiDtoProntoPago.Text = "Dto Pronto Pago"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiDtoProntoPago)
        '
        'fwiImpRetencion
        '
        Me.fwiImpRetencion.Name = "fwiImpRetencion"
        Me.fwiImpRetencion.Location = New System.Drawing.Point(8, 260)
        Me.fwiImpRetencion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpRetencion, New System.Windows.Forms.Binding("Value", Me, "ImpRetencion", True))
        Me.TabPageTotales.Controls.Add(Me.fwiImpRetencion)
        '
        'fwiPorcIRPF
        '
        Me.fwiPorcIRPF.Name = "fwiPorcIRPF"
        Me.fwiPorcIRPF.Location = New System.Drawing.Point(278, 260)
        Me.fwiPorcIRPF.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiPorcIRPF, New System.Windows.Forms.Binding("Value", Me, "RetencionIRPF", True))
        Me.TabPageTotales.Controls.Add(Me.fwiPorcIRPF)
        '
        'fwiDescMoneda
        '
        Me.fwiDescMoneda.Name = "fwiDescMoneda"
        Me.fwiDescMoneda.Location = New System.Drawing.Point(8, 400)
        Me.fwiDescMoneda.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiDescMoneda)
        '
        'fwiImpPuntoVerde
        '
        Me.fwiImpPuntoVerde.Name = "fwiImpPuntoVerde"
        Me.fwiImpPuntoVerde.Location = New System.Drawing.Point(548, 260)
        Me.fwiImpPuntoVerde.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiImpPuntoVerde, New System.Windows.Forms.Binding("Value", Me, "ImpPuntoVerde", True))
        Me.TabPageTotales.Controls.Add(Me.fwiImpPuntoVerde)
        '
        'fwiTextoFactura
        '
        Me.fwiTextoFactura.Name = "fwiTextoFactura"
        Me.fwiTextoFactura.Location = New System.Drawing.Point(8, 8)
        Me.fwiTextoFactura.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiTextoFactura, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TabPagePicAnotaciones.Controls.Add(Me.fwiTextoFactura)
        '
        'fwiCGestion
        '
        Me.fwiCGestion.Name = "fwiCGestion"
        Me.fwiCGestion.Location = New System.Drawing.Point(278, 400)
        Me.fwiCGestion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiCGestion, New System.Windows.Forms.Binding("Value", Me, "IDCentroGestion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiCGestion)
        '
        'FwiTipoFactura
        '
        Me.FwiTipoFactura.Name = "FwiTipoFactura"
        Me.FwiTipoFactura.Location = New System.Drawing.Point(548, 400)
        Me.FwiTipoFactura.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.FwiTipoFactura, New System.Windows.Forms.Binding("Value", Me, "TipoFactura", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.FwiTipoFactura)
        '
        'lblTipoFactura
        '
        Me.lblTipoFactura.Name = "lblTipoFactura"
        Me.lblTipoFactura.Location = New System.Drawing.Point(8, 428)
        Me.lblTipoFactura.Size = New System.Drawing.Size(260, 22)
        Me.lblTipoFactura.Text = "Tipo Factura"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblTipoFactura)
        '
        'LblCentroCoste
        '
        Me.LblCentroCoste.Name = "LblCentroCoste"
        Me.LblCentroCoste.Location = New System.Drawing.Point(278, 120)
        Me.LblCentroCoste.Size = New System.Drawing.Size(260, 22)
        Me.LblCentroCoste.Text = "Centro Coste"
        Me.TabPageSeguimiento.Controls.Add(Me.LblCentroCoste)
        '
        'CmbCentroCoste
        '
        Me.CmbCentroCoste.Name = "CmbCentroCoste"
        Me.CmbCentroCoste.Location = New System.Drawing.Point(548, 120)
        Me.CmbCentroCoste.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.CmbCentroCoste, New System.Windows.Forms.Binding("Value", Me, "IDCentroCoste", True))
        Me.TabPageSeguimiento.Controls.Add(Me.CmbCentroCoste)
        '
        'fwiClienteIni
        '
        Me.fwiClienteIni.Name = "fwiClienteIni"
        Me.fwiClienteIni.Location = New System.Drawing.Point(8, 148)
        Me.fwiClienteIni.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiClienteIni, New System.Windows.Forms.Binding("Text", Me, "IDClienteInicial", True))
        Me.TabPageSeguimiento.Controls.Add(Me.fwiClienteIni)
        '
        'lblcfwiClienteIni
        '
        Me.lblcfwiClienteIni.Name = "lblcfwiClienteIni"
        Me.lblcfwiClienteIni.Location = New System.Drawing.Point(278, 148)
        Me.lblcfwiClienteIni.Size = New System.Drawing.Size(260, 22)
        Me.TabPageSeguimiento.Controls.Add(Me.lblcfwiClienteIni)
        '
        'chbEnviadaEntidadAseguradora1
        '
        Me.chbEnviadaEntidadAseguradora1.Name = "chbEnviadaEntidadAseguradora1"
        Me.chbEnviadaEntidadAseguradora1.Location = New System.Drawing.Point(548, 64)
        Me.chbEnviadaEntidadAseguradora1.Size = New System.Drawing.Size(260, 22)
        Me.chbEnviadaEntidadAseguradora1.Text = "Enviada Entidad Aseguradora1"
        Me.TryDataBinding(Me.chbEnviadaEntidadAseguradora1, New System.Windows.Forms.Binding("BindableValue", Me, "EnviadaEntidadAseguradora", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.chbEnviadaEntidadAseguradora1)
        '
        'lblDescAseguradora
        '
        Me.lblDescAseguradora.Name = "lblDescAseguradora"
        Me.lblDescAseguradora.Location = New System.Drawing.Point(8, 92)
        Me.lblDescAseguradora.Size = New System.Drawing.Size(260, 22)
        Me.lblDescAseguradora.Text = "Desc Aseguradora"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblDescAseguradora)
        '
        'txtDescAseguradora
        '
        Me.txtDescAseguradora.Name = "txtDescAseguradora"
        Me.txtDescAseguradora.Location = New System.Drawing.Point(278, 92)
        Me.txtDescAseguradora.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.txtDescAseguradora, New System.Windows.Forms.Binding("Text", Me, "DescAseguradora", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.txtDescAseguradora)
        '
        'chkFechaDeclManual
        '
        Me.chkFechaDeclManual.Name = "chkFechaDeclManual"
        Me.chkFechaDeclManual.Location = New System.Drawing.Point(548, 92)
        Me.chkFechaDeclManual.Size = New System.Drawing.Size(260, 22)
        Me.chkFechaDeclManual.Text = "Fecha Decl Manual"
        Me.TryDataBinding(Me.chkFechaDeclManual, New System.Windows.Forms.Binding("BindableValue", Me, "FechaDeclaracionManual", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.chkFechaDeclManual)
        '
        'FwiFechaParaDeclaracion
        '
        Me.FwiFechaParaDeclaracion.Name = "FwiFechaParaDeclaracion"
        Me.FwiFechaParaDeclaracion.Location = New System.Drawing.Point(8, 120)
        Me.FwiFechaParaDeclaracion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.FwiFechaParaDeclaracion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaParaDeclaracion", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.FwiFechaParaDeclaracion)
        '
        'fwiAñoDeclaracion
        '
        Me.fwiAñoDeclaracion.Name = "fwiAñoDeclaracion"
        Me.fwiAñoDeclaracion.Location = New System.Drawing.Point(278, 120)
        Me.fwiAñoDeclaracion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiAñoDeclaracion, New System.Windows.Forms.Binding("Text", Me, "AñoDeclaracionIVA", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.fwiAñoDeclaracion)
        '
        'fwiNDeclaracion
        '
        Me.fwiNDeclaracion.Name = "fwiNDeclaracion"
        Me.fwiNDeclaracion.Location = New System.Drawing.Point(548, 120)
        Me.fwiNDeclaracion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiNDeclaracion, New System.Windows.Forms.Binding("Text", Me, "NDeclaracionIVA", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.fwiNDeclaracion)
        '
        'chkEnviar347
        '
        Me.chkEnviar347.Name = "chkEnviar347"
        Me.chkEnviar347.Location = New System.Drawing.Point(8, 148)
        Me.chkEnviar347.Size = New System.Drawing.Size(260, 22)
        Me.chkEnviar347.Text = "Enviar347"
        Me.TryDataBinding(Me.chkEnviar347, New System.Windows.Forms.Binding("BindableValue", Me, "Enviar347", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.chkEnviar347)
        '
        'fwiIdDireccion
        '
        Me.fwiIdDireccion.Name = "fwiIdDireccion"
        Me.fwiIdDireccion.Location = New System.Drawing.Point(278, 428)
        Me.fwiIdDireccion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiIdDireccion, New System.Windows.Forms.Binding("Text", Me, "IDDireccion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiIdDireccion)
        '
        'Line19
        '
        Me.Line19.Name = "Line19"
        Me.Line19.Location = New System.Drawing.Point(548, 428)
        Me.Line19.Size = New System.Drawing.Size(16, 16)
        Me.Line19.Text = "19"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line19)
        '
        'Line18
        '
        Me.Line18.Name = "Line18"
        Me.Line18.Location = New System.Drawing.Point(8, 456)
        Me.Line18.Size = New System.Drawing.Size(16, 16)
        Me.Line18.Text = "18"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line18)
        '
        'Line15
        '
        Me.Line15.Name = "Line15"
        Me.Line15.Location = New System.Drawing.Point(278, 456)
        Me.Line15.Size = New System.Drawing.Size(16, 16)
        Me.Line15.Text = "15"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line15)
        '
        'Line3
        '
        Me.Line3.Name = "Line3"
        Me.Line3.Location = New System.Drawing.Point(548, 456)
        Me.Line3.Size = New System.Drawing.Size(16, 16)
        Me.Line3.Text = "3"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Line3)
        '
        'chbEnviadaEntidadAseguradora
        '
        Me.chbEnviadaEntidadAseguradora.Name = "chbEnviadaEntidadAseguradora"
        Me.chbEnviadaEntidadAseguradora.Location = New System.Drawing.Point(278, 148)
        Me.chbEnviadaEntidadAseguradora.Size = New System.Drawing.Size(260, 22)
        Me.chbEnviadaEntidadAseguradora.Text = "Enviada Entidad Aseguradora"
        Me.TabPageDeclaraciones.Controls.Add(Me.chbEnviadaEntidadAseguradora)
        '
        'lblImpPuntoVerde
        '
        Me.lblImpPuntoVerde.Name = "lblImpPuntoVerde"
        Me.lblImpPuntoVerde.Location = New System.Drawing.Point(8, 288)
        Me.lblImpPuntoVerde.Size = New System.Drawing.Size(260, 22)
        Me.lblImpPuntoVerde.Text = "Imp Punto Verde"
        Me.TabPageTotales.Controls.Add(Me.lblImpPuntoVerde)
        '
        'lblPorc3
        '
        Me.lblPorc3.Name = "lblPorc3"
        Me.lblPorc3.Location = New System.Drawing.Point(278, 288)
        Me.lblPorc3.Size = New System.Drawing.Size(260, 22)
        Me.lblPorc3.Text = "Porc3"
        Me.TabPageTotales.Controls.Add(Me.lblPorc3)
        '
        'lblPorc4
        '
        Me.lblPorc4.Name = "lblPorc4"
        Me.lblPorc4.Location = New System.Drawing.Point(548, 288)
        Me.lblPorc4.Size = New System.Drawing.Size(260, 22)
        Me.lblPorc4.Text = "Porc4"
        Me.TabPageTotales.Controls.Add(Me.lblPorc4)
        '
        'lblPorc
        '
        Me.lblPorc.Name = "lblPorc"
        Me.lblPorc.Location = New System.Drawing.Point(8, 316)
        Me.lblPorc.Size = New System.Drawing.Size(260, 22)
        Me.lblPorc.Text = "Porc"
        Me.TabPageTotales.Controls.Add(Me.lblPorc)
        '
        'lblPorc2
        '
        Me.lblPorc2.Name = "lblPorc2"
        Me.lblPorc2.Location = New System.Drawing.Point(278, 316)
        Me.lblPorc2.Size = New System.Drawing.Size(260, 22)
        Me.lblPorc2.Text = "Porc2"
        Me.TabPageTotales.Controls.Add(Me.lblPorc2)
        '
        'lblCGestion
        '
        Me.lblCGestion.Name = "lblCGestion"
        Me.lblCGestion.Location = New System.Drawing.Point(8, 484)
        Me.lblCGestion.Size = New System.Drawing.Size(260, 22)
        Me.lblCGestion.Text = "CGestion"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblCGestion)
        '
        'lblFechaParaDeclaracion
        '
        Me.lblFechaParaDeclaracion.Name = "lblFechaParaDeclaracion"
        Me.lblFechaParaDeclaracion.Location = New System.Drawing.Point(548, 148)
        Me.lblFechaParaDeclaracion.Size = New System.Drawing.Size(260, 22)
        Me.lblFechaParaDeclaracion.Text = "Fecha Para Declaracion"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblFechaParaDeclaracion)
        '
        'lblNumDeclaracion
        '
        Me.lblNumDeclaracion.Name = "lblNumDeclaracion"
        Me.lblNumDeclaracion.Location = New System.Drawing.Point(8, 176)
        Me.lblNumDeclaracion.Size = New System.Drawing.Size(260, 22)
        Me.lblNumDeclaracion.Text = "Num Declaracion"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblNumDeclaracion)
        '
        'lblAñoDeclaracion
        '
        Me.lblAñoDeclaracion.Name = "lblAñoDeclaracion"
        Me.lblAñoDeclaracion.Location = New System.Drawing.Point(278, 176)
        Me.lblAñoDeclaracion.Size = New System.Drawing.Size(260, 22)
        Me.lblAñoDeclaracion.Text = "Año Declaracion"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblAñoDeclaracion)
        '
        'lblBancoPropio
        '
        Me.lblBancoPropio.Name = "lblBancoPropio"
        Me.lblBancoPropio.Location = New System.Drawing.Point(278, 484)
        Me.lblBancoPropio.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblBancoPropio)
        '
        'lblImpLineasEspecialesB
        '
        Me.lblImpLineasEspecialesB.Name = "lblImpLineasEspecialesB"
        Me.lblImpLineasEspecialesB.Location = New System.Drawing.Point(548, 176)
        Me.lblImpLineasEspecialesB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasEspecialesB.Text = "Imp Lineas Especiales B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpLineasEspecialesB)
        '
        'lblImpLineasNormalesB
        '
        Me.lblImpLineasNormalesB.Name = "lblImpLineasNormalesB"
        Me.lblImpLineasNormalesB.Location = New System.Drawing.Point(8, 204)
        Me.lblImpLineasNormalesB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasNormalesB.Text = "Imp Lineas Normales B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpLineasNormalesB)
        '
        'lblImpLineasEspecialesA
        '
        Me.lblImpLineasEspecialesA.Name = "lblImpLineasEspecialesA"
        Me.lblImpLineasEspecialesA.Location = New System.Drawing.Point(278, 204)
        Me.lblImpLineasEspecialesA.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasEspecialesA.Text = "Imp Lineas Especiales A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpLineasEspecialesA)
        '
        'lblImpLineasNormalesA
        '
        Me.lblImpLineasNormalesA.Name = "lblImpLineasNormalesA"
        Me.lblImpLineasNormalesA.Location = New System.Drawing.Point(548, 204)
        Me.lblImpLineasNormalesA.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasNormalesA.Text = "Imp Lineas Normales A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpLineasNormalesA)
        '
        'lblImpLineasB
        '
        Me.lblImpLineasB.Name = "lblImpLineasB"
        Me.lblImpLineasB.Location = New System.Drawing.Point(8, 232)
        Me.lblImpLineasB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasB.Text = "Imp Lineas B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpLineasB)
        '
        'lblImpLineasA
        '
        Me.lblImpLineasA.Name = "lblImpLineasA"
        Me.lblImpLineasA.Location = New System.Drawing.Point(278, 232)
        Me.lblImpLineasA.Size = New System.Drawing.Size(260, 22)
        Me.lblImpLineasA.Text = "Imp Lineas A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpLineasA)
        '
        'lblImpIVAA
        '
        Me.lblImpIVAA.Name = "lblImpIVAA"
        Me.lblImpIVAA.Location = New System.Drawing.Point(548, 232)
        Me.lblImpIVAA.Size = New System.Drawing.Size(260, 22)
        Me.lblImpIVAA.Text = "Imp IVAA"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpIVAA)
        '
        'lblImpIVAB
        '
        Me.lblImpIVAB.Name = "lblImpIVAB"
        Me.lblImpIVAB.Location = New System.Drawing.Point(8, 260)
        Me.lblImpIVAB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpIVAB.Text = "Imp IVAB"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpIVAB)
        '
        'lblImpTotalA
        '
        Me.lblImpTotalA.Name = "lblImpTotalA"
        Me.lblImpTotalA.Location = New System.Drawing.Point(278, 260)
        Me.lblImpTotalA.Size = New System.Drawing.Size(260, 22)
        Me.lblImpTotalA.Text = "Imp Total A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpTotalA)
        '
        'lblImpTotalB
        '
        Me.lblImpTotalB.Name = "lblImpTotalB"
        Me.lblImpTotalB.Location = New System.Drawing.Point(548, 260)
        Me.lblImpTotalB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpTotalB.Text = "Imp Total B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpTotalB)
        '
        'lblImpRetencionB
        '
        Me.lblImpRetencionB.Name = "lblImpRetencionB"
        Me.lblImpRetencionB.Location = New System.Drawing.Point(8, 288)
        Me.lblImpRetencionB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpRetencionB.Text = "Imp Retencion B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpRetencionB)
        '
        'lblImpReB
        '
        Me.lblImpReB.Name = "lblImpReB"
        Me.lblImpReB.Location = New System.Drawing.Point(278, 288)
        Me.lblImpReB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpReB.Text = "Imp Re B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpReB)
        '
        'lblBaseImpA
        '
        Me.lblBaseImpA.Name = "lblBaseImpA"
        Me.lblBaseImpA.Location = New System.Drawing.Point(548, 288)
        Me.lblBaseImpA.Size = New System.Drawing.Size(260, 22)
        Me.lblBaseImpA.Text = "Base Imp A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblBaseImpA)
        '
        'lblBaseImpB
        '
        Me.lblBaseImpB.Name = "lblBaseImpB"
        Me.lblBaseImpB.Location = New System.Drawing.Point(8, 316)
        Me.lblBaseImpB.Size = New System.Drawing.Size(260, 22)
        Me.lblBaseImpB.Text = "Base Imp B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblBaseImpB)
        '
        'lblRetencionA
        '
        Me.lblRetencionA.Name = "lblRetencionA"
        Me.lblRetencionA.Location = New System.Drawing.Point(278, 316)
        Me.lblRetencionA.Size = New System.Drawing.Size(260, 22)
        Me.lblRetencionA.Text = "Retencion A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblRetencionA)
        '
        'lblImpReA
        '
        Me.lblImpReA.Name = "lblImpReA"
        Me.lblImpReA.Location = New System.Drawing.Point(548, 316)
        Me.lblImpReA.Size = New System.Drawing.Size(260, 22)
        Me.lblImpReA.Text = "Imp Re A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpReA)
        '
        'lblImpRecFinanA
        '
        Me.lblImpRecFinanA.Name = "lblImpRecFinanA"
        Me.lblImpRecFinanA.Location = New System.Drawing.Point(8, 344)
        Me.lblImpRecFinanA.Size = New System.Drawing.Size(260, 22)
        Me.lblImpRecFinanA.Text = "Imp Rec Finan A"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpRecFinanA)
        '
        'lblImpRecFinanB
        '
        Me.lblImpRecFinanB.Name = "lblImpRecFinanB"
        Me.lblImpRecFinanB.Location = New System.Drawing.Point(278, 344)
        Me.lblImpRecFinanB.Size = New System.Drawing.Size(260, 22)
        Me.lblImpRecFinanB.Text = "Imp Rec Finan B"
        Me.TabPageImporteMonedas.Controls.Add(Me.lblImpRecFinanB)
        '
        'lbIDContador
        '
        Me.lbIDContador.Name = "lbIDContador"
        Me.lbIDContador.Location = New System.Drawing.Point(548, 484)
        Me.lbIDContador.Size = New System.Drawing.Size(260, 22)
        Me.lbIDContador.Text = "lb IDContador"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lbIDContador)
        '
        'lblTotalIva
        '
        Me.lblTotalIva.Name = "lblTotalIva"
        Me.lblTotalIva.Location = New System.Drawing.Point(548, 316)
        Me.lblTotalIva.Size = New System.Drawing.Size(260, 22)
        Me.lblTotalIva.Text = "Total Iva"
        Me.TabPageTotales.Controls.Add(Me.lblTotalIva)
        '
        'lblTotal
        '
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Location = New System.Drawing.Point(8, 344)
        Me.lblTotal.Size = New System.Drawing.Size(260, 22)
        Me.lblTotal.Text = "Total"
        Me.TabPageTotales.Controls.Add(Me.lblTotal)
        '
        'lblCliente
        '
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Location = New System.Drawing.Point(8, 28)
        Me.lblCliente.Size = New System.Drawing.Size(170, 20)
        Me.lblCliente.Text = "Cliente"
        Me.PicCabecera.Controls.Add(Me.lblCliente)
        '
        'lblCIF
        '
        Me.lblCIF.Name = "lblCIF"
        Me.lblCIF.Location = New System.Drawing.Point(188, 28)
        Me.lblCIF.Size = New System.Drawing.Size(170, 20)
        Me.lblCIF.Text = "CIF"
        Me.PicCabecera.Controls.Add(Me.lblCIF)
        '
        'lblFecVencimiento
        '
        Me.lblFecVencimiento.Name = "lblFecVencimiento"
        Me.lblFecVencimiento.Location = New System.Drawing.Point(8, 512)
        Me.lblFecVencimiento.Size = New System.Drawing.Size(260, 22)
        Me.lblFecVencimiento.Text = "Fec Vencimiento"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblFecVencimiento)
        '
        'lblFecFactura
        '
        Me.lblFecFactura.Name = "lblFecFactura"
        Me.lblFecFactura.Location = New System.Drawing.Point(368, 28)
        Me.lblFecFactura.Size = New System.Drawing.Size(170, 20)
        Me.lblFecFactura.Text = "Fec Factura"
        Me.PicCabecera.Controls.Add(Me.lblFecFactura)
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Location = New System.Drawing.Point(548, 28)
        Me.lblRazonSocial.Size = New System.Drawing.Size(170, 20)
        Me.lblRazonSocial.Text = "Razon Social"
        Me.PicCabecera.Controls.Add(Me.lblRazonSocial)
        '
        'lblTelefono
        '
        Me.lblTelefono.Name = "lblTelefono"
        Me.lblTelefono.Location = New System.Drawing.Point(278, 512)
        Me.lblTelefono.Size = New System.Drawing.Size(260, 22)
        Me.lblTelefono.Text = "Telefono"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblTelefono)
        '
        'lblFax
        '
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Location = New System.Drawing.Point(548, 512)
        Me.lblFax.Size = New System.Drawing.Size(260, 22)
        Me.lblFax.Text = "Fax"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblFax)
        '
        'lblDireccion
        '
        Me.lblDireccion.Name = "lblDireccion"
        Me.lblDireccion.Location = New System.Drawing.Point(8, 540)
        Me.lblDireccion.Size = New System.Drawing.Size(260, 22)
        Me.lblDireccion.Text = "Direccion"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblDireccion)
        '
        'lblNFactura
        '
        Me.lblNFactura.Name = "lblNFactura"
        Me.lblNFactura.Location = New System.Drawing.Point(728, 28)
        Me.lblNFactura.Size = New System.Drawing.Size(170, 20)
        Me.lblNFactura.Text = "NFactura"
        Me.PicCabecera.Controls.Add(Me.lblNFactura)
        '
        'lblPais
        '
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Location = New System.Drawing.Point(278, 540)
        Me.lblPais.Size = New System.Drawing.Size(260, 22)
        Me.lblPais.Text = "Pais"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblPais)
        '
        'chkVencimientoManual
        '
        Me.chkVencimientoManual.Name = "chkVencimientoManual"
        Me.chkVencimientoManual.Location = New System.Drawing.Point(548, 540)
        Me.chkVencimientoManual.Size = New System.Drawing.Size(260, 22)
        Me.chkVencimientoManual.Text = "Vencimiento Manual"
        Me.TryDataBinding(Me.chkVencimientoManual, New System.Windows.Forms.Binding("BindableValue", Me, "VencimientosManuales", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.chkVencimientoManual)
        '
        'chkIVAManual
        '
        Me.chkIVAManual.Name = "chkIVAManual"
        Me.chkIVAManual.Location = New System.Drawing.Point(278, 344)
        Me.chkIVAManual.Size = New System.Drawing.Size(260, 22)
        Me.chkIVAManual.Text = "IVAManual"
        Me.TryDataBinding(Me.chkIVAManual, New System.Windows.Forms.Binding("BindableValue", Me, "IVAManual", True))
        Me.TabPageTotales.Controls.Add(Me.chkIVAManual)
        '
        'FraMonedasInternas
        '
        Me.FraMonedasInternas.Name = "FraMonedasInternas"
        Me.FraMonedasInternas.Location = New System.Drawing.Point(8, 568)
        Me.FraMonedasInternas.Size = New System.Drawing.Size(16, 16)
        Me.FraMonedasInternas.Text = "Monedas Internas"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraMonedasInternas)
        '
        'FraMoneda
        '
        Me.FraMoneda.Name = "FraMoneda"
        Me.FraMoneda.Location = New System.Drawing.Point(278, 568)
        Me.FraMoneda.Size = New System.Drawing.Size(16, 16)
        Me.FraMoneda.Text = "Moneda"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraMoneda)
        '
        'fraCondicionesEconomicas
        '
        Me.fraCondicionesEconomicas.Name = "fraCondicionesEconomicas"
        Me.fraCondicionesEconomicas.Location = New System.Drawing.Point(548, 568)
        Me.fraCondicionesEconomicas.Size = New System.Drawing.Size(16, 16)
        Me.fraCondicionesEconomicas.Text = "Condiciones Economicas"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fraCondicionesEconomicas)
        '
        'FraImporteMonedas
        '
        Me.FraImporteMonedas.Name = "FraImporteMonedas"
        Me.FraImporteMonedas.Location = New System.Drawing.Point(548, 344)
        Me.FraImporteMonedas.Size = New System.Drawing.Size(16, 16)
        Me.FraImporteMonedas.Text = "Importe Monedas"
        Me.TabPageTotales.Controls.Add(Me.FraImporteMonedas)
        '
        'FraPuntoVerde
        '
        Me.FraPuntoVerde.Name = "FraPuntoVerde"
        Me.FraPuntoVerde.Location = New System.Drawing.Point(8, 372)
        Me.FraPuntoVerde.Size = New System.Drawing.Size(16, 16)
        Me.FraPuntoVerde.Text = "Punto Verde"
        Me.TabPageTotales.Controls.Add(Me.FraPuntoVerde)
        '
        'FraRetenciones
        '
        Me.FraRetenciones.Name = "FraRetenciones"
        Me.FraRetenciones.Location = New System.Drawing.Point(8, 596)
        Me.FraRetenciones.Size = New System.Drawing.Size(16, 16)
        Me.FraRetenciones.Text = "Retenciones"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraRetenciones)
        '
        'lblImpRetencion2
        '
        Me.lblImpRetencion2.Name = "lblImpRetencion2"
        Me.lblImpRetencion2.Location = New System.Drawing.Point(278, 372)
        Me.lblImpRetencion2.Size = New System.Drawing.Size(260, 22)
        Me.lblImpRetencion2.Text = "Imp Retencion2"
        Me.TabPageTotales.Controls.Add(Me.lblImpRetencion2)
        '
        'lblPorcIRPF
        '
        Me.lblPorcIRPF.Name = "lblPorcIRPF"
        Me.lblPorcIRPF.Location = New System.Drawing.Point(548, 372)
        Me.lblPorcIRPF.Size = New System.Drawing.Size(260, 22)
        Me.lblPorcIRPF.Text = "Porc IRPF"
        Me.TabPageTotales.Controls.Add(Me.lblPorcIRPF)
        '
        'FraCalculoFactura
        '
        Me.FraCalculoFactura.Name = "FraCalculoFactura"
        Me.FraCalculoFactura.Location = New System.Drawing.Point(8, 400)
        Me.FraCalculoFactura.Size = New System.Drawing.Size(16, 16)
        Me.FraCalculoFactura.Text = "Calculo Factura"
        Me.TabPageTotales.Controls.Add(Me.FraCalculoFactura)
        '
        'PnlRiesgo
        '
        Me.PnlRiesgo.Name = "PnlRiesgo"
        Me.PnlRiesgo.Location = New System.Drawing.Point(8, 50)
        Me.PnlRiesgo.Size = New System.Drawing.Size(170, 20)
        Me.PicCabecera.Controls.Add(Me.PnlRiesgo)
        '
        'ChkOpeTriangular
        '
        Me.ChkOpeTriangular.Name = "ChkOpeTriangular"
        Me.ChkOpeTriangular.Location = New System.Drawing.Point(548, 176)
        Me.ChkOpeTriangular.Size = New System.Drawing.Size(260, 22)
        Me.ChkOpeTriangular.Text = "Ope Triangular"
        Me.TryDataBinding(Me.ChkOpeTriangular, New System.Windows.Forms.Binding("BindableValue", Me, "OperacionTriangular", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.ChkOpeTriangular)
        '
        'advIDOperario
        '
        Me.advIDOperario.Name = "advIDOperario"
        Me.advIDOperario.Location = New System.Drawing.Point(548, 148)
        Me.advIDOperario.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.advIDOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperarioGestorCobro", True))
        Me.TabPageSeguimiento.Controls.Add(Me.advIDOperario)
        '
        'advIDProveedor
        '
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(8, 176)
        Me.advIDProveedor.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.advIDProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedorGestorCobro", True))
        Me.TabPageSeguimiento.Controls.Add(Me.advIDProveedor)
        '
        'FwiIDContador
        '
        Me.FwiIDContador.Name = "FwiIDContador"
        Me.FwiIDContador.Location = New System.Drawing.Point(188, 50)
        Me.FwiIDContador.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.FwiIDContador, New System.Windows.Forms.Binding("Text", Me, "IDContador", True))
        Me.FwiIDContador.ReadOnly = True
        Me.PicCabecera.Controls.Add(Me.FwiIDContador)
        '
        'fwiTotalIva
        '
        Me.fwiTotalIva.Name = "fwiTotalIva"
        Me.fwiTotalIva.Location = New System.Drawing.Point(278, 400)
        Me.fwiTotalIva.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiTotalIva, New System.Windows.Forms.Binding("Value", Me, "ImpIva", True))
        Me.TabPageTotales.Controls.Add(Me.fwiTotalIva)
        '
        'fwiTotalBaseImp
        '
        Me.fwiTotalBaseImp.Name = "fwiTotalBaseImp"
        Me.fwiTotalBaseImp.Location = New System.Drawing.Point(548, 400)
        Me.fwiTotalBaseImp.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiTotalBaseImp, New System.Windows.Forms.Binding("Value", Me, "BaseImponible", True))
        Me.TabPageTotales.Controls.Add(Me.fwiTotalBaseImp)
        '
        'lblfwiTotalBaseImp
        '
        Me.lblfwiTotalBaseImp.Name = "lblfwiTotalBaseImp"
        Me.lblfwiTotalBaseImp.Location = New System.Drawing.Point(8, 428)
        Me.lblfwiTotalBaseImp.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiTotalBaseImp.Text = "Total Base Imp"
        Me.TabPageTotales.Controls.Add(Me.lblfwiTotalBaseImp)
        '
        'fwiTotal
        '
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Location = New System.Drawing.Point(278, 428)
        Me.fwiTotal.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiTotal, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.TabPageTotales.Controls.Add(Me.fwiTotal)
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(368, 50)
        Me.AdvIDCliente.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.AdvIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.ViewName = "tbMaestroCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.PicCabecera.Controls.Add(Me.AdvIDCliente)
        '
        'ulDescCliente
        '
        Me.ulDescCliente.Name = "ulDescCliente"
        Me.ulDescCliente.Location = New System.Drawing.Point(548, 50)
        Me.ulDescCliente.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.ulDescCliente, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "DescCliente", True))
        Me.PicCabecera.Controls.Add(Me.ulDescCliente)
        '
        'fwiCIF
        '
        Me.fwiCIF.Name = "fwiCIF"
        Me.fwiCIF.Location = New System.Drawing.Point(728, 50)
        Me.fwiCIF.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.fwiCIF, New System.Windows.Forms.Binding("Text", Me, "CifCliente", True))
        Me.PicCabecera.Controls.Add(Me.fwiCIF)
        '
        'fwiFecFactura
        '
        Me.fwiFecFactura.Name = "fwiFecFactura"
        Me.fwiFecFactura.Location = New System.Drawing.Point(8, 72)
        Me.fwiFecFactura.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.fwiFecFactura, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFactura", True))
        Me.PicCabecera.Controls.Add(Me.fwiFecFactura)
        '
        'fwiRazonSocial
        '
        Me.fwiRazonSocial.Name = "fwiRazonSocial"
        Me.fwiRazonSocial.Location = New System.Drawing.Point(188, 72)
        Me.fwiRazonSocial.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.fwiRazonSocial, New System.Windows.Forms.Binding("Text", Me, "RazonSocial", True))
        Me.PicCabecera.Controls.Add(Me.fwiRazonSocial)
        '
        'fwiTel
        '
        Me.fwiTel.Name = "fwiTel"
        Me.fwiTel.Location = New System.Drawing.Point(278, 596)
        Me.fwiTel.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiTel, New System.Windows.Forms.Binding("Text", Me, "Telefono", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiTel)
        '
        'fwiFax
        '
        Me.fwiFax.Name = "fwiFax"
        Me.fwiFax.Location = New System.Drawing.Point(548, 596)
        Me.fwiFax.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiFax, New System.Windows.Forms.Binding("Text", Me, "Fax", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiFax)
        '
        'fwiDir
        '
        Me.fwiDir.Name = "fwiDir"
        Me.fwiDir.Location = New System.Drawing.Point(8, 624)
        Me.fwiDir.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiDir, New System.Windows.Forms.Binding("Text", Me, "Direccion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiDir)
        '
        'fwiCodPostal
        '
        Me.fwiCodPostal.Name = "fwiCodPostal"
        Me.fwiCodPostal.Location = New System.Drawing.Point(278, 624)
        Me.fwiCodPostal.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiCodPostal, New System.Windows.Forms.Binding("Text", Me, "CodPostal", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiCodPostal)
        '
        'fwiPoblacion
        '
        Me.fwiPoblacion.Name = "fwiPoblacion"
        Me.fwiPoblacion.Location = New System.Drawing.Point(548, 624)
        Me.fwiPoblacion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiPoblacion, New System.Windows.Forms.Binding("Text", Me, "Poblacion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiPoblacion)
        '
        'FwiIdPais
        '
        Me.FwiIdPais.Name = "FwiIdPais"
        Me.FwiIdPais.Location = New System.Drawing.Point(8, 652)
        Me.FwiIdPais.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.FwiIdPais, New System.Windows.Forms.Binding("Text", Me, "IDPais", True))
        Me.FwiIdPais.EntityName = "Pais"
        Me.FwiIdPais.ViewName = "tbMaestroPais"
        Me.FwiIdPais.PrimaryDataFields = "IDPais"
        Me.FwiIdPais.SecondaryDataFields = "IDPais"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FwiIdPais)
        '
        'fwiProvincia
        '
        Me.fwiProvincia.Name = "fwiProvincia"
        Me.fwiProvincia.Location = New System.Drawing.Point(278, 652)
        Me.fwiProvincia.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiProvincia, New System.Windows.Forms.Binding("Text", Me, "Provincia", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiProvincia)
        '
        'fwiFecVencimiento
        '
        Me.fwiFecVencimiento.Name = "fwiFecVencimiento"
        Me.fwiFecVencimiento.Location = New System.Drawing.Point(548, 652)
        Me.fwiFecVencimiento.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiFecVencimiento, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVencimiento", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiFecVencimiento)
        '
        'fwiNFactura
        '
        Me.fwiNFactura.Name = "fwiNFactura"
        Me.fwiNFactura.Location = New System.Drawing.Point(368, 72)
        Me.fwiNFactura.Size = New System.Drawing.Size(170, 20)
        Me.TryDataBinding(Me.fwiNFactura, New System.Windows.Forms.Binding("Text", Me, "NFactura", True))
        Me.fwiNFactura.ReadOnly = True
        Me.PicCabecera.Controls.Add(Me.fwiNFactura)
        '
        'LblSelloContabilizado
        '
        Me.LblSelloContabilizado.Name = "LblSelloContabilizado"
        Me.LblSelloContabilizado.Location = New System.Drawing.Point(548, 72)
        Me.LblSelloContabilizado.Size = New System.Drawing.Size(170, 20)
        Me.LblSelloContabilizado.Text = "Sello Contabilizado"
        Me.PicCabecera.Controls.Add(Me.LblSelloContabilizado)
        '
        'lblNObra
        '
        Me.lblNObra.Name = "lblNObra"
        Me.lblNObra.Location = New System.Drawing.Point(278, 176)
        Me.lblNObra.Size = New System.Drawing.Size(260, 22)
        Me.lblNObra.Text = "NObra"
        Me.TabPageSeguimiento.Controls.Add(Me.lblNObra)
        '
        'AdvObra
        '
        Me.AdvObra.Name = "AdvObra"
        Me.AdvObra.Location = New System.Drawing.Point(548, 176)
        Me.AdvObra.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.AdvObra, New System.Windows.Forms.Binding("Text", Me, "IDObra", True))
        Me.AdvObra.EntityName = "ObraCabecera"
        Me.AdvObra.ViewName = "tbObraCabecera"
        Me.AdvObra.PrimaryDataFields = "IDObra"
        Me.AdvObra.SecondaryDataFields = "IDObra"
        Me.TabPageSeguimiento.Controls.Add(Me.AdvObra)
        '
        'FraRetencion
        '
        Me.FraRetencion.Name = "FraRetencion"
        Me.FraRetencion.Location = New System.Drawing.Point(8, 680)
        Me.FraRetencion.Size = New System.Drawing.Size(16, 16)
        Me.FraRetencion.Text = "Retencion"
        Me.TabPageDatosEconomicos.Controls.Add(Me.FraRetencion)
        '
        'fwiDescMonedaA
        '
        Me.fwiDescMonedaA.Name = "fwiDescMonedaA"
        Me.fwiDescMonedaA.Location = New System.Drawing.Point(548, 344)
        Me.fwiDescMonedaA.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiDescMonedaA)
        '
        'fwiDescMonedaB
        '
        Me.fwiDescMonedaB.Name = "fwiDescMonedaB"
        Me.fwiDescMonedaB.Location = New System.Drawing.Point(8, 372)
        Me.fwiDescMonedaB.Size = New System.Drawing.Size(260, 22)
        Me.TabPageImporteMonedas.Controls.Add(Me.fwiDescMonedaB)
        '
        'lblfwiCambioA
        '
        Me.lblfwiCambioA.Name = "lblfwiCambioA"
        Me.lblfwiCambioA.Location = New System.Drawing.Point(278, 680)
        Me.lblfwiCambioA.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiCambioA.Text = "Cambio A"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiCambioA)
        '
        'lblfwiCambioB
        '
        Me.lblfwiCambioB.Name = "lblfwiCambioB"
        Me.lblfwiCambioB.Location = New System.Drawing.Point(548, 680)
        Me.lblfwiCambioB.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiCambioB.Text = "Cambio B"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiCambioB)
        '
        'fwiIdMoneda
        '
        Me.fwiIdMoneda.Name = "fwiIdMoneda"
        Me.fwiIdMoneda.Location = New System.Drawing.Point(8, 708)
        Me.fwiIdMoneda.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiIdMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.fwiIdMoneda.EntityName = "Moneda"
        Me.fwiIdMoneda.ViewName = "tbMaestroMoneda"
        Me.fwiIdMoneda.PrimaryDataFields = "IDMoneda"
        Me.fwiIdMoneda.SecondaryDataFields = "IDMoneda"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiIdMoneda)
        '
        'lblfwiIdMoneda
        '
        Me.lblfwiIdMoneda.Name = "lblfwiIdMoneda"
        Me.lblfwiIdMoneda.Location = New System.Drawing.Point(278, 708)
        Me.lblfwiIdMoneda.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiIdMoneda.Text = "Id Moneda"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiIdMoneda)
        '
        'ulDescMoneda
        '
        Me.ulDescMoneda.Name = "ulDescMoneda"
        Me.ulDescMoneda.Location = New System.Drawing.Point(548, 708)
        Me.ulDescMoneda.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.ulDescMoneda, New System.Windows.Forms.Binding("Text", Me.fwiIdMoneda, "DescMoneda", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulDescMoneda)
        '
        'fwiTipoAsiento
        '
        Me.fwiTipoAsiento.Name = "fwiTipoAsiento"
        Me.fwiTipoAsiento.Location = New System.Drawing.Point(8, 736)
        Me.fwiTipoAsiento.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiTipoAsiento, New System.Windows.Forms.Binding("Value", Me, "IDTipoAsiento", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiTipoAsiento)
        '
        'lblfwiTipoAsiento
        '
        Me.lblfwiTipoAsiento.Name = "lblfwiTipoAsiento"
        Me.lblfwiTipoAsiento.Location = New System.Drawing.Point(278, 736)
        Me.lblfwiTipoAsiento.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiTipoAsiento.Text = "Tipo Asiento"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiTipoAsiento)
        '
        'fwiCondPago
        '
        Me.fwiCondPago.Name = "fwiCondPago"
        Me.fwiCondPago.Location = New System.Drawing.Point(548, 736)
        Me.fwiCondPago.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiCondPago, New System.Windows.Forms.Binding("Text", Me, "IDCondicionPago", True))
        Me.fwiCondPago.EntityName = "CondicionPago"
        Me.fwiCondPago.ViewName = "tbMaestroCondicionPago"
        Me.fwiCondPago.PrimaryDataFields = "IDCondicionPago"
        Me.fwiCondPago.SecondaryDataFields = "IDCondicionPago"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiCondPago)
        '
        'lblfwiCondPago
        '
        Me.lblfwiCondPago.Name = "lblfwiCondPago"
        Me.lblfwiCondPago.Location = New System.Drawing.Point(8, 764)
        Me.lblfwiCondPago.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiCondPago.Text = "Cond Pago"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiCondPago)
        '
        'lblcfwiCondPago
        '
        Me.lblcfwiCondPago.Name = "lblcfwiCondPago"
        Me.lblcfwiCondPago.Location = New System.Drawing.Point(278, 764)
        Me.lblcfwiCondPago.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.lblcfwiCondPago, New System.Windows.Forms.Binding("Text", Me.fwiCondPago, "DescCondicionPago", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblcfwiCondPago)
        '
        'fwiIdDiaPago
        '
        Me.fwiIdDiaPago.Name = "fwiIdDiaPago"
        Me.fwiIdDiaPago.Location = New System.Drawing.Point(548, 764)
        Me.fwiIdDiaPago.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiIdDiaPago, New System.Windows.Forms.Binding("Text", Me, "IDDiaPago", True))
        Me.fwiIdDiaPago.EntityName = "DiaPago"
        Me.fwiIdDiaPago.ViewName = "tbMaestroDiaPago"
        Me.fwiIdDiaPago.PrimaryDataFields = "IDDiaPago"
        Me.fwiIdDiaPago.SecondaryDataFields = "IDDiaPago"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiIdDiaPago)
        '
        'lblfwiIdDiaPago
        '
        Me.lblfwiIdDiaPago.Name = "lblfwiIdDiaPago"
        Me.lblfwiIdDiaPago.Location = New System.Drawing.Point(8, 792)
        Me.lblfwiIdDiaPago.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiIdDiaPago.Text = "Id Dia Pago"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiIdDiaPago)
        '
        'lblcfwiIdDiaPago
        '
        Me.lblcfwiIdDiaPago.Name = "lblcfwiIdDiaPago"
        Me.lblcfwiIdDiaPago.Location = New System.Drawing.Point(278, 792)
        Me.lblcfwiIdDiaPago.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.lblcfwiIdDiaPago, New System.Windows.Forms.Binding("Text", Me.fwiIdDiaPago, "DescDiaPago", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblcfwiIdDiaPago)
        '
        'fwiIdClteBanco
        '
        Me.fwiIdClteBanco.Name = "fwiIdClteBanco"
        Me.fwiIdClteBanco.Location = New System.Drawing.Point(548, 792)
        Me.fwiIdClteBanco.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiIdClteBanco, New System.Windows.Forms.Binding("Text", Me, "IDClienteBanco", True))
        Me.fwiIdClteBanco.EntityName = "ClienteBanco"
        Me.fwiIdClteBanco.ViewName = "tbClienteBanco"
        Me.fwiIdClteBanco.PrimaryDataFields = "IDClienteBanco"
        Me.fwiIdClteBanco.SecondaryDataFields = "IDClienteBanco"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiIdClteBanco)
        '
        'lblfwiIdClteBanco
        '
        Me.lblfwiIdClteBanco.Name = "lblfwiIdClteBanco"
        Me.lblfwiIdClteBanco.Location = New System.Drawing.Point(8, 820)
        Me.lblfwiIdClteBanco.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiIdClteBanco.Text = "Id Clte Banco"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiIdClteBanco)
        '
        'fwiBancoPropio
        '
        Me.fwiBancoPropio.Name = "fwiBancoPropio"
        Me.fwiBancoPropio.Location = New System.Drawing.Point(278, 820)
        Me.fwiBancoPropio.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiBancoPropio, New System.Windows.Forms.Binding("Text", Me, "IDBancoPropio", True))
        Me.fwiBancoPropio.EntityName = "BancoPropio"
        Me.fwiBancoPropio.ViewName = "tbMaestroBancoPropio"
        Me.fwiBancoPropio.PrimaryDataFields = "IDBancoPropio"
        Me.fwiBancoPropio.SecondaryDataFields = "IDBancoPropio"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiBancoPropio)
        '
        'ulRazonSocialClienteFra
        '
        Me.ulRazonSocialClienteFra.Name = "ulRazonSocialClienteFra"
        Me.ulRazonSocialClienteFra.Location = New System.Drawing.Point(548, 820)
        Me.ulRazonSocialClienteFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulRazonSocialClienteFra)
        '
        'ulCIFClienteFra
        '
        Me.ulCIFClienteFra.Name = "ulCIFClienteFra"
        Me.ulCIFClienteFra.Location = New System.Drawing.Point(8, 848)
        Me.ulCIFClienteFra.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.ulCIFClienteFra)
        '
        'AdvDirecFra
        '
        Me.AdvDirecFra.Name = "AdvDirecFra"
        Me.AdvDirecFra.Location = New System.Drawing.Point(278, 848)
        Me.AdvDirecFra.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.AdvDirecFra, New System.Windows.Forms.Binding("Text", Me, "IDDireccionFra", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.AdvDirecFra)
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Location = New System.Drawing.Point(548, 848)
        Me.Panel2.Size = New System.Drawing.Size(16, 16)
        Me.Panel2.Text = "Panel2"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Panel2)
        '
        'fraClaveIntracomunitaria
        '
        Me.fraClaveIntracomunitaria.Name = "fraClaveIntracomunitaria"
        Me.fraClaveIntracomunitaria.Location = New System.Drawing.Point(8, 876)
        Me.fraClaveIntracomunitaria.Size = New System.Drawing.Size(16, 16)
        Me.fraClaveIntracomunitaria.Text = "Clave Intracomunitaria"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fraClaveIntracomunitaria)
        '
        'fraClaveOperacion
        '
        Me.fraClaveOperacion.Name = "fraClaveOperacion"
        Me.fraClaveOperacion.Location = New System.Drawing.Point(8, 204)
        Me.fraClaveOperacion.Size = New System.Drawing.Size(16, 16)
        Me.fraClaveOperacion.Text = "Clave Operacion"
        Me.TabPageDeclaraciones.Controls.Add(Me.fraClaveOperacion)
        '
        'Panel3
        '
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Location = New System.Drawing.Point(278, 876)
        Me.Panel3.Size = New System.Drawing.Size(16, 16)
        Me.Panel3.Text = "Panel3"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Panel3)
        '
        'lblfwiBaseRetencion
        '
        Me.lblfwiBaseRetencion.Name = "lblfwiBaseRetencion"
        Me.lblfwiBaseRetencion.Location = New System.Drawing.Point(548, 876)
        Me.lblfwiBaseRetencion.Size = New System.Drawing.Size(260, 22)
        Me.lblfwiBaseRetencion.Text = "Base Retencion"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblfwiBaseRetencion)
        '
        'fwiBaseRetencion
        '
        Me.fwiBaseRetencion.Name = "fwiBaseRetencion"
        Me.fwiBaseRetencion.Location = New System.Drawing.Point(8, 904)
        Me.fwiBaseRetencion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.fwiBaseRetencion, New System.Windows.Forms.Binding("Value", Me, "BaseRetencion", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiBaseRetencion)
        '
        'fwiRetencionManual
        '
        Me.fwiRetencionManual.Name = "fwiRetencionManual"
        Me.fwiRetencionManual.Location = New System.Drawing.Point(278, 904)
        Me.fwiRetencionManual.Size = New System.Drawing.Size(260, 22)
        Me.fwiRetencionManual.Text = "Retencion Manual"
        Me.TryDataBinding(Me.fwiRetencionManual, New System.Windows.Forms.Binding("BindableValue", Me, "RetencionManual", True))
        Me.TabPageDatosEconomicos.Controls.Add(Me.fwiRetencionManual)
        '
        'fraGestorCobro
        '
        Me.fraGestorCobro.Name = "fraGestorCobro"
        Me.fraGestorCobro.Location = New System.Drawing.Point(8, 204)
        Me.fraGestorCobro.Size = New System.Drawing.Size(16, 16)
        Me.fraGestorCobro.Text = "Gestor Cobro"
        Me.TabPageSeguimiento.Controls.Add(Me.fraGestorCobro)
        '
        'ulDescOperario
        '
        Me.ulDescOperario.Name = "ulDescOperario"
        Me.ulDescOperario.Location = New System.Drawing.Point(278, 204)
        Me.ulDescOperario.Size = New System.Drawing.Size(260, 22)
        Me.TabPageSeguimiento.Controls.Add(Me.ulDescOperario)
        '
        'lblOperario
        '
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Location = New System.Drawing.Point(548, 204)
        Me.lblOperario.Size = New System.Drawing.Size(260, 22)
        Me.lblOperario.Text = "Operario"
        Me.TabPageSeguimiento.Controls.Add(Me.lblOperario)
        '
        'ulDescProveedor
        '
        Me.ulDescProveedor.Name = "ulDescProveedor"
        Me.ulDescProveedor.Location = New System.Drawing.Point(8, 232)
        Me.ulDescProveedor.Size = New System.Drawing.Size(260, 22)
        Me.TabPageSeguimiento.Controls.Add(Me.ulDescProveedor)
        '
        'lblProveedor
        '
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Location = New System.Drawing.Point(278, 232)
        Me.lblProveedor.Size = New System.Drawing.Size(260, 22)
        Me.lblProveedor.Text = "Proveedor"
        Me.TabPageSeguimiento.Controls.Add(Me.lblProveedor)
        '
        'cbxFechaComunicacionGestorCobro
        '
        Me.cbxFechaComunicacionGestorCobro.Name = "cbxFechaComunicacionGestorCobro"
        Me.cbxFechaComunicacionGestorCobro.Location = New System.Drawing.Point(548, 232)
        Me.cbxFechaComunicacionGestorCobro.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.cbxFechaComunicacionGestorCobro, New System.Windows.Forms.Binding("BindableValue", Me, "FechaComunicacionGestorCobro", True))
        Me.TabPageSeguimiento.Controls.Add(Me.cbxFechaComunicacionGestorCobro)
        '
        'chkComunicadoGestorCobro
        '
        Me.chkComunicadoGestorCobro.Name = "chkComunicadoGestorCobro"
        Me.chkComunicadoGestorCobro.Location = New System.Drawing.Point(8, 260)
        Me.chkComunicadoGestorCobro.Size = New System.Drawing.Size(260, 22)
        Me.chkComunicadoGestorCobro.Text = "Comunicado Gestor Cobro"
        Me.TryDataBinding(Me.chkComunicadoGestorCobro, New System.Windows.Forms.Binding("BindableValue", Me, "ComunicadoGestorCobro", True))
        Me.TabPageSeguimiento.Controls.Add(Me.chkComunicadoGestorCobro)
        '
        'lblFechaComunicacionGestorCobro
        '
        Me.lblFechaComunicacionGestorCobro.Name = "lblFechaComunicacionGestorCobro"
        Me.lblFechaComunicacionGestorCobro.Location = New System.Drawing.Point(278, 260)
        Me.lblFechaComunicacionGestorCobro.Size = New System.Drawing.Size(260, 22)
        Me.lblFechaComunicacionGestorCobro.Text = "Fecha Comunicacion Gestor Cobro"
        Me.TabPageSeguimiento.Controls.Add(Me.lblFechaComunicacionGestorCobro)
        '
        'FraSEPA
        '
        Me.FraSEPA.Name = "FraSEPA"
        Me.FraSEPA.Location = New System.Drawing.Point(548, 260)
        Me.FraSEPA.Size = New System.Drawing.Size(16, 16)
        Me.FraSEPA.Text = "SEPA"
        Me.TabPageSeguimiento.Controls.Add(Me.FraSEPA)
        '
        'lblMandato
        '
        Me.lblMandato.Name = "lblMandato"
        Me.lblMandato.Location = New System.Drawing.Point(548, 904)
        Me.lblMandato.Size = New System.Drawing.Size(260, 22)
        Me.lblMandato.Text = "Mandato"
        Me.TabPageDatosEconomicos.Controls.Add(Me.lblMandato)
        '
        'advMandato
        '
        Me.advMandato.Name = "advMandato"
        Me.advMandato.Location = New System.Drawing.Point(8, 932)
        Me.advMandato.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.advMandato, New System.Windows.Forms.Binding("Text", Me, "IDMandato", True))
        Me.advMandato.EntityName = "Mandato"
        Me.advMandato.ViewName = "tbMaestroMandato"
        Me.advMandato.PrimaryDataFields = "IDMandato"
        Me.advMandato.SecondaryDataFields = "IDMandato"
        Me.TabPageDatosEconomicos.Controls.Add(Me.advMandato)
        '
        'Frame1
        '
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Location = New System.Drawing.Point(278, 932)
        Me.Frame1.Size = New System.Drawing.Size(16, 16)
        Me.Frame1.Text = "me1"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Frame1)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(548, 932)
        Me.Label1.Size = New System.Drawing.Size(260, 22)
        Me.Label1.Text = "Label1"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Label1)
        '
        'NumericTextBox1
        '
        Me.NumericTextBox1.Name = "NumericTextBox1"
        Me.NumericTextBox1.Location = New System.Drawing.Point(8, 960)
        Me.NumericTextBox1.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.NumericTextBox1)
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(278, 960)
        Me.Label3.Size = New System.Drawing.Size(260, 22)
        Me.Label3.Text = "Label3"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Label3)
        '
        'NumericTextBox3
        '
        Me.NumericTextBox3.Name = "NumericTextBox3"
        Me.NumericTextBox3.Location = New System.Drawing.Point(548, 960)
        Me.NumericTextBox3.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.NumericTextBox3)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(8, 988)
        Me.Label2.Size = New System.Drawing.Size(260, 22)
        Me.Label2.Text = "Label2"
        Me.TabPageDatosEconomicos.Controls.Add(Me.Label2)
        '
        'NumericTextBox2
        '
        Me.NumericTextBox2.Name = "NumericTextBox2"
        Me.NumericTextBox2.Location = New System.Drawing.Point(278, 988)
        Me.NumericTextBox2.Size = New System.Drawing.Size(260, 22)
        Me.TabPageDatosEconomicos.Controls.Add(Me.NumericTextBox2)
        '
        'FrmAdmonPublica
        '
        Me.FrmAdmonPublica.Name = "FrmAdmonPublica"
        Me.FrmAdmonPublica.Location = New System.Drawing.Point(8, 288)
        Me.FrmAdmonPublica.Size = New System.Drawing.Size(16, 16)
        Me.FrmAdmonPublica.Text = "Admon Publica"
        Me.TabPageSeguimiento.Controls.Add(Me.FrmAdmonPublica)
        '
        'ULblDescUnidadTramitadora
        '
        Me.ULblDescUnidadTramitadora.Name = "ULblDescUnidadTramitadora"
        Me.ULblDescUnidadTramitadora.Location = New System.Drawing.Point(278, 288)
        Me.ULblDescUnidadTramitadora.Size = New System.Drawing.Size(260, 22)
        Me.TabPageSeguimiento.Controls.Add(Me.ULblDescUnidadTramitadora)
        '
        'AdvUnidadTramitadora
        '
        Me.AdvUnidadTramitadora.Name = "AdvUnidadTramitadora"
        Me.AdvUnidadTramitadora.Location = New System.Drawing.Point(548, 288)
        Me.AdvUnidadTramitadora.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.AdvUnidadTramitadora, New System.Windows.Forms.Binding("Text", Me, "IDUnidadTramitadora", True))
        Me.TabPageSeguimiento.Controls.Add(Me.AdvUnidadTramitadora)
        '
        'LblUnidadTramitadora
        '
        Me.LblUnidadTramitadora.Name = "LblUnidadTramitadora"
        Me.LblUnidadTramitadora.Location = New System.Drawing.Point(8, 316)
        Me.LblUnidadTramitadora.Size = New System.Drawing.Size(260, 22)
        Me.LblUnidadTramitadora.Text = "Unidad Tramitadora"
        Me.TabPageSeguimiento.Controls.Add(Me.LblUnidadTramitadora)
        '
        'ULblDescOrganoGestor
        '
        Me.ULblDescOrganoGestor.Name = "ULblDescOrganoGestor"
        Me.ULblDescOrganoGestor.Location = New System.Drawing.Point(278, 316)
        Me.ULblDescOrganoGestor.Size = New System.Drawing.Size(260, 22)
        Me.TabPageSeguimiento.Controls.Add(Me.ULblDescOrganoGestor)
        '
        'AdvOrganoGestor
        '
        Me.AdvOrganoGestor.Name = "AdvOrganoGestor"
        Me.AdvOrganoGestor.Location = New System.Drawing.Point(548, 316)
        Me.AdvOrganoGestor.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.AdvOrganoGestor, New System.Windows.Forms.Binding("Text", Me, "IDOrganoGestor", True))
        Me.TabPageSeguimiento.Controls.Add(Me.AdvOrganoGestor)
        '
        'LblOrganoGestor
        '
        Me.LblOrganoGestor.Name = "LblOrganoGestor"
        Me.LblOrganoGestor.Location = New System.Drawing.Point(8, 344)
        Me.LblOrganoGestor.Size = New System.Drawing.Size(260, 22)
        Me.LblOrganoGestor.Text = "Organo Gestor"
        Me.TabPageSeguimiento.Controls.Add(Me.LblOrganoGestor)
        '
        'ULblDescOficinaContable
        '
        Me.ULblDescOficinaContable.Name = "ULblDescOficinaContable"
        Me.ULblDescOficinaContable.Location = New System.Drawing.Point(278, 344)
        Me.ULblDescOficinaContable.Size = New System.Drawing.Size(260, 22)
        Me.TabPageSeguimiento.Controls.Add(Me.ULblDescOficinaContable)
        '
        'AdvOficinaContable
        '
        Me.AdvOficinaContable.Name = "AdvOficinaContable"
        Me.AdvOficinaContable.Location = New System.Drawing.Point(548, 344)
        Me.AdvOficinaContable.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.AdvOficinaContable, New System.Windows.Forms.Binding("Text", Me, "IDOficinaContable", True))
        Me.TabPageSeguimiento.Controls.Add(Me.AdvOficinaContable)
        '
        'LblIDOficinaContable
        '
        Me.LblIDOficinaContable.Name = "LblIDOficinaContable"
        Me.LblIDOficinaContable.Location = New System.Drawing.Point(8, 372)
        Me.LblIDOficinaContable.Size = New System.Drawing.Size(260, 22)
        Me.LblIDOficinaContable.Text = "IDOficina Contable"
        Me.TabPageSeguimiento.Controls.Add(Me.LblIDOficinaContable)
        '
        'cboMotivoNoAsegurado
        '
        Me.cboMotivoNoAsegurado.Name = "cboMotivoNoAsegurado"
        Me.cboMotivoNoAsegurado.Location = New System.Drawing.Point(278, 204)
        Me.cboMotivoNoAsegurado.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.cboMotivoNoAsegurado, New System.Windows.Forms.Binding("Value", Me, "IDMotivoNoAsegurado", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.cboMotivoNoAsegurado)
        '
        'lblMotivo
        '
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Location = New System.Drawing.Point(548, 204)
        Me.lblMotivo.Size = New System.Drawing.Size(260, 22)
        Me.lblMotivo.Text = "Motivo"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblMotivo)
        '
        'fraCorreoElectronico
        '
        Me.fraCorreoElectronico.Name = "fraCorreoElectronico"
        Me.fraCorreoElectronico.Location = New System.Drawing.Point(278, 372)
        Me.fraCorreoElectronico.Size = New System.Drawing.Size(16, 16)
        Me.fraCorreoElectronico.Text = "Correo Electronico"
        Me.TabPageSeguimiento.Controls.Add(Me.fraCorreoElectronico)
        '
        'fraComentarios
        '
        Me.fraComentarios.Name = "fraComentarios"
        Me.fraComentarios.Location = New System.Drawing.Point(548, 372)
        Me.fraComentarios.Size = New System.Drawing.Size(16, 16)
        Me.fraComentarios.Text = "Comentarios"
        Me.TabPageSeguimiento.Controls.Add(Me.fraComentarios)
        '
        'lblSelloSII
        '
        Me.lblSelloSII.Name = "lblSelloSII"
        Me.lblSelloSII.Location = New System.Drawing.Point(728, 72)
        Me.lblSelloSII.Size = New System.Drawing.Size(170, 20)
        Me.lblSelloSII.Text = "Sello SII"
        Me.PicCabecera.Controls.Add(Me.lblSelloSII)
        '
        'lblFechaOperacion
        '
        Me.lblFechaOperacion.Name = "lblFechaOperacion"
        Me.lblFechaOperacion.Location = New System.Drawing.Point(8, 232)
        Me.lblFechaOperacion.Size = New System.Drawing.Size(260, 22)
        Me.lblFechaOperacion.Text = "Fecha Operacion"
        Me.TabPageDeclaraciones.Controls.Add(Me.lblFechaOperacion)
        '
        'FwiFechaOperacion
        '
        Me.FwiFechaOperacion.Name = "FwiFechaOperacion"
        Me.FwiFechaOperacion.Location = New System.Drawing.Point(278, 232)
        Me.FwiFechaOperacion.Size = New System.Drawing.Size(260, 22)
        Me.TryDataBinding(Me.FwiFechaOperacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaOperacion", True))
        Me.TabPageDeclaraciones.Controls.Add(Me.FwiFechaOperacion)
        '
        'fraContabilizada
        '
        Me.fraContabilizada.Name = "fraContabilizada"
        Me.fraContabilizada.Location = New System.Drawing.Point(548, 988)
        Me.fraContabilizada.Size = New System.Drawing.Size(16, 16)
        Me.fraContabilizada.Text = "Contabilizada"
        Me.TabPageDatosEconomicos.Controls.Add(Me.fraContabilizada)
        Me.LblSelloContabilizado.Visible = False
        Me.lblSelloSII.Visible = False
        Me.PnlRiesgo.Visible = False
        Me.pnlEntregaCuenta.Visible = False
        '
        'MntoFacturaVenta
        '
        Me.ClientSize = New System.Drawing.Size(880, 600)
        Me.EntityName = "FacturaVentaCabecera"
        Me.ViewName = "tbFacturaVentaCabecera"
        Me.FindTextField = "NFactura"
        Me.LastUsedDescFields = "NFactura"
        Me.NavigationFields = "FechaFactura;NFactura"
        Me.Name = "MntoFacturaVenta"
        Me.Text = "Facturas de venta"
        Me.ResumeLayout(False)
    End Sub

End Class
