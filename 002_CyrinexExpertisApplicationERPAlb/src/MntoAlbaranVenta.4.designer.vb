Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms

Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoAlbaranVenta))
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column11.ButtonImage")
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column12.ButtonImage")
        Dim JanusLayoutReference4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column22.ButtonImage")
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column23.ButtonImage")
        Dim JanusLayoutReference6 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column27.ButtonImage")
        Dim JanusLayoutReference7 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column28.ButtonImage")
        Dim JanusLayoutReference8 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column32.ButtonImage")
        Dim JanusLayoutReference9 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column36.ButtonImage")
        Dim JanusLayoutReference10 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column37.ButtonImage")
        Dim JanusLayoutReference11 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column48.ButtonImage")
        Dim JanusLayoutReference12 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column51.ButtonImage")
        Dim JanusLayoutReference13 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column56.ButtonImage")
        Dim JanusLayoutReference14 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column57.ButtonImage")
        Dim JanusLayoutReference15 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column59.ButtonImage")
        Dim JanusLayoutReference16 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column61.ButtonImage")
        Dim JanusLayoutReference17 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column70.ButtonImage")
        Dim JanusLayoutReference18 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.TabAlbaranes = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPagePicLineas = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridLineaAlbaran = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.PnlTotales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ulAbreviaturaMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblImporteTotal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbImporteTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblDescMonedaA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TabPagePicDatosEconomicos = New Janus.Windows.UI.Tab.UITabPage()
        Me.PnlCondEconomicas = New System.Windows.Forms.Panel()
        Me.FrmValorAlb = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.NtbCambioB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbCambioA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ULblDescMonedaA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblCambioB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblDescMonedaB = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.NtbImporteB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblCambioA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblImpTotalB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbImporteA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblImpTotalA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmCondicEcon = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblBancoPropio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvBancoPropio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblBancoPropio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblMoneda = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblCondicionPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFormaPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblCondicionPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.NtbDtoProntoPago = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FrmResEcon = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.LineDescuentos = New Janus.Windows.EditControls.UIGroupBox()
        Me.LblImpTotal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblPorcenRecFinan = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblPorcenDtoAlb = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblPorcenProntoPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDtoAlb = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbDtoAlbaran = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblImpRecFinan = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbImpRecFinan = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblRecFinan = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblRE = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbRE = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbImporteAlbaran = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblImpLineasSeg = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbImpTotalLineasRes = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblBaseImponible = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbBaseImponible = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblProntoPago = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TabPageEnvios = New Janus.Windows.UI.Tab.UITabPage()
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ulDirClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulFaxEnvioFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulTelefonoEnvioFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulProvinciaFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulPoblacionFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulCPClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulRazonSocialClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulCIFClienteFra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvDirecFra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FraDirCliente = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ulFaxEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulTelefonoEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulProvincia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulPoblacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulCPCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulDirCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulRazonSocialCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulCIFCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advIDDireccionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.pnlEnviosTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraDocumentos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkCertificadoCalidad = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkAlbaranValorado = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblCopias = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtCopias = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraEDI = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblPuntoDescarga = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblMuelle = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ChkGeneradoFichero = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.TxtPuntoDescarga = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtMuelle = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraPesos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtNContenedores = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblNumContenedores = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblPesoNetoManual = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbPesoNetoManual = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.TxtNumBultos = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblNumBultos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblPesoManual = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbPesoBrutoManual = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblPesoNeto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbPesoNeto = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblPesoBruto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbPesoBruto = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FraCondEnvio = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtPrecinto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblPrecinto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtNContenedor = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblNContenedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCifTransp = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCifTransp = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtEmpresa = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbDetalles = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.txtMatricula = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblMatricula = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDniConductor = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDniConducror = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtConductor = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblConductor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPuertoAeropuerto = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPuertoAeropuerto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtAlmacen = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvAlmacenDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblAlmacenDeposito = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblAlmacenDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblRemolque = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtRemolque = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblModoTransporte = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblModoTransporte = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvModoTransporte = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblFormaEnvio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblFormaEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvFormaEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblCondicionEnvio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblCondicionEnvio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvCondicionEnvio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TabPageAnotaciones = New Janus.Windows.UI.Tab.UITabPage()
        Me.TxtTextoAlbaran = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TabPagePicSeguimiento = New Janus.Windows.UI.Tab.UITabPage()
        Me.PnlFactGeneradas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmFactGeneradas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TvFacturasGeneradas = New System.Windows.Forms.TreeView()
        Me.PnlEnvios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraDistribuidor = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblSuNAlbaran = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtSuNAlbaran = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FraAbonoDistrib = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.chkEsAbono = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.nbxImporteUd = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblAlbAbono = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblImporteUD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDAlbaranAbono = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.nbxPorcentajeLogistica = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblPorcentajeLogistica = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDClienteDistribuidor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlSeguimiento = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmDatosAnexoDAA = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtUsuarioAnexo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblUsuarioAnexo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtNAnexo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblNAexo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmNotaTransporte = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FwiEmpresaNotaTransporte = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEmpresaNotaTransporte = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblNotaTransportista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNotaTransportista = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FrmDAA = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.FwiEmpresaDAA = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEmpresaDAA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblARC = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtARC = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblDAA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDAA = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FrmAlbComp = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblAlbAcomp = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtAlbAcomp = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FrmCentros = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbCentroGestion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblCentroCoste = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbCentroCoste = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.TabPagePicVarios = New Janus.Windows.UI.Tab.UITabPage()
        Me.PnlVarios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraGastos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.AdvFacturaOtros = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblFacturaOtros = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvFacturaDespacho = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.UlblFacturaDespacho = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvFacturaPortes = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.UlblFacturaPortes = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblOtros = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDespacho = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblPortes = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fraTPV = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblVendedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvVendedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblVendedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraCliente = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.txtPais = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtFax = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblCIF = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCIF = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.TxtTelefono = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblFax = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblProveedorServicios = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTelefono = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtCodPostal = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvProveedorServicios = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblProveedorServicios = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.TxtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.AdvObra = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblDireccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraTipoAlbaran = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlRiesgo = New System.Windows.Forms.PictureBox()
        Me.AdvTipoAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblTipoAlbaran = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtEstadoCab = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ChkEDI = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.LblEstadoCab = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbResponsable = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblResponsable = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraAlbaran = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblIDAlbaran = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CntNAlbaran = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.LblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblPedido = New Cyrinex.Expertis.Engine.UI.Label()
        Me.TxtPedido = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ToolTipMensajes = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabAlbaranes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAlbaranes.SuspendLayout()
        Me.TabPagePicLineas.SuspendLayout()
        CType(Me.GridLineaAlbaran, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTotales.SuspendLayout()
        Me.TabPagePicDatosEconomicos.SuspendLayout()
        Me.PnlCondEconomicas.SuspendLayout()
        Me.FrmValorAlb.SuspendLayout()
        Me.FrmCondicEcon.SuspendLayout()
        Me.FrmResEcon.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LineDescuentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEnvios.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FraDirCliente.SuspendLayout()
        Me.pnlEnviosTop.SuspendLayout()
        Me.FraDocumentos.SuspendLayout()
        Me.FraEDI.SuspendLayout()
        Me.FraPesos.SuspendLayout()
        Me.FraCondEnvio.SuspendLayout()
        CType(Me.cmbDetalles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAnotaciones.SuspendLayout()
        Me.TabPagePicSeguimiento.SuspendLayout()
        Me.PnlFactGeneradas.SuspendLayout()
        Me.FrmFactGeneradas.SuspendLayout()
        Me.PnlEnvios.SuspendLayout()
        Me.FraDistribuidor.SuspendLayout()
        Me.FraAbonoDistrib.SuspendLayout()
        Me.pnlSeguimiento.SuspendLayout()
        Me.FrmDatosAnexoDAA.SuspendLayout()
        Me.FrmNotaTransporte.SuspendLayout()
        CType(Me.FwiEmpresaNotaTransporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmDAA.SuspendLayout()
        CType(Me.FwiEmpresaDAA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmAlbComp.SuspendLayout()
        Me.FrmCentros.SuspendLayout()
        CType(Me.CmbCentroGestion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbCentroCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicVarios.SuspendLayout()
        Me.PnlVarios.SuspendLayout()
        Me.FraGastos.SuspendLayout()
        Me.fraTPV.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.FraCliente.SuspendLayout()
        Me.FraTipoAlbaran.SuspendLayout()
        CType(Me.PnlRiesgo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbResponsable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraAlbaran.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabAlbaranes)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(880, 677)
        '
        'TabAlbaranes
        '
        Me.TabAlbaranes.BackColor = System.Drawing.Color.White
        Me.TabAlbaranes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabAlbaranes.Location = New System.Drawing.Point(0, 167)
        Me.TabAlbaranes.Name = "TabAlbaranes"
        Me.TabAlbaranes.Size = New System.Drawing.Size(880, 510)
        Me.TabAlbaranes.TabIndex = 18
        Me.TabAlbaranes.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicLineas, Me.TabPagePicDatosEconomicos, Me.TabPageEnvios, Me.TabPageAnotaciones, Me.TabPagePicSeguimiento, Me.TabPagePicVarios})
        Me.TabAlbaranes.Text = "Seguimiento"
        Me.TabAlbaranes.UseThemes = True
        '
        'TabPagePicLineas
        '
        Me.TabPagePicLineas.Controls.Add(Me.GridLineaAlbaran)
        Me.TabPagePicLineas.Controls.Add(Me.PnlTotales)
        Me.TabPagePicLineas.Controls.Add(Me.LblDescMonedaA)
        Me.TabPagePicLineas.Key = "Lineas"
        Me.TabPagePicLineas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicLineas.Name = "TabPagePicLineas"
        Me.TabPagePicLineas.Size = New System.Drawing.Size(878, 488)
        Me.TabPagePicLineas.TabStop = True
        Me.TabPagePicLineas.Text = "Líneas Albarán"
        '
        'GridLineaAlbaran
        '
        Me.GridLineaAlbaran.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("GestionStockPorLotes", "GestionStockPorLotes"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NSerieObligatorio", "NSerieObligatorio")}), "vNegCaractArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDMedida", "UdMedida", "IDUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDInterna", "UdMedida", "IDUDMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticuloContenedor", "Articulo", "IDArticulo", "vNegCaractArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticuloEmbalaje", "Articulo", "IDArticulo", "vNegCaractArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("RefCliente", "ArticuloCliente", "RefCliente"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CContable", "PlanContable", "IDCContable", "tbPlanContable"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CodTrabajo", "ObraTrabajo", "CodTrabajo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTrabajo", "IDTrabajo")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoLinea", "TipoLinea", "IDTipoLinea"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdTipoIva", "TipoIva", "IdTipoIva", "tbmaestrotipoiva"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdFormaPago", "FormaPago", "IdFormaPago", "tbmaestroformapago"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCondicionPago", "CondicionPago", "IDCondicionPago"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra")}), CType(Nothing, String)), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDClienteBanco", "ClienteBanco", "IDClienteBanco"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroGestion", "CentroGestion", "IDCentroGestion", "TbMaestroCentroGestion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDUDExpedicion", "UDMedida", "IDUDMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescUDMedida", "DescUDMedida")}), CType(Nothing, String))})
        JanusLayoutReference1.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference2.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference3.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_2.Instance"), Object)
        JanusLayoutReference4.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_3.Instance"), Object)
        JanusLayoutReference5.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_4.Instance"), Object)
        JanusLayoutReference6.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_5.Instance"), Object)
        JanusLayoutReference7.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_6.Instance"), Object)
        JanusLayoutReference8.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_7.Instance"), Object)
        JanusLayoutReference9.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_8.Instance"), Object)
        JanusLayoutReference10.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_9.Instance"), Object)
        JanusLayoutReference11.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_10.Instance"), Object)
        JanusLayoutReference12.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_11.Instance"), Object)
        JanusLayoutReference13.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_12.Instance"), Object)
        JanusLayoutReference14.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_13.Instance"), Object)
        JanusLayoutReference15.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_14.Instance"), Object)
        JanusLayoutReference16.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_15.Instance"), Object)
        JanusLayoutReference17.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_16.Instance"), Object)
        JanusLayoutReference18.Instance = CType(resources.GetObject("GridLineaAlbaran_DesignTimeLayout_Reference_17.Instance"), Object)
        GridEXLayout2.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference2, JanusLayoutReference3, JanusLayoutReference4, JanusLayoutReference5, JanusLayoutReference6, JanusLayoutReference7, JanusLayoutReference8, JanusLayoutReference9, JanusLayoutReference10, JanusLayoutReference11, JanusLayoutReference12, JanusLayoutReference13, JanusLayoutReference14, JanusLayoutReference15, JanusLayoutReference16, JanusLayoutReference17, JanusLayoutReference18})
        GridEXLayout2.LayoutString = resources.GetString("GridLineaAlbaran_DesignTimeLayout.LayoutString")
        Me.GridLineaAlbaran.DesignTimeLayout = GridEXLayout2
        Me.GridLineaAlbaran.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineaAlbaran.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridLineaAlbaran.EntityName = "AlbaranVentaLinea"
        Me.GridLineaAlbaran.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridLineaAlbaran.FrozenColumns = 6
        Me.GridLineaAlbaran.ImageList = Me.ImgList
        Me.GridLineaAlbaran.Location = New System.Drawing.Point(0, 0)
        Me.GridLineaAlbaran.Name = "GridLineaAlbaran"
        Me.GridLineaAlbaran.PrimaryDataFields = "IDAlbaran"
        Me.GridLineaAlbaran.SecondaryDataFields = "IDAlbaran"
        Me.GridLineaAlbaran.Size = New System.Drawing.Size(878, 456)
        Me.GridLineaAlbaran.TabIndex = 11
        Me.GridLineaAlbaran.Tag = "$MntoAlbaranVenta.ctx:0342"
        Me.GridLineaAlbaran.ViewName = "VFrmMntoAlbaranVentaLinea"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "note_edit.ico")
        Me.ImgList.Images.SetKeyName(2, "users4.ico")
        Me.ImgList.Images.SetKeyName(3, "folders.ico")
        Me.ImgList.Images.SetKeyName(4, "cubes_yellow.ico")
        Me.ImgList.Images.SetKeyName(5, "BarCode.ico")
        '
        'PnlTotales
        '
        Me.PnlTotales.Controls.Add(Me.ulAbreviaturaMoneda)
        Me.PnlTotales.Controls.Add(Me.LblImporteTotal)
        Me.PnlTotales.Controls.Add(Me.NtbImporteTotal)
        Me.PnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlTotales.Location = New System.Drawing.Point(0, 456)
        Me.PnlTotales.Name = "PnlTotales"
        Me.PnlTotales.Size = New System.Drawing.Size(878, 32)
        Me.PnlTotales.TabIndex = 86
        '
        'ulAbreviaturaMoneda
        '
        Me.TryDataBinding(Me.ulAbreviaturaMoneda, New System.Windows.Forms.Binding("Text", Me.AdvMoneda, "Abreviatura", True))
        Me.ulAbreviaturaMoneda.Location = New System.Drawing.Point(839, 5)
        Me.ulAbreviaturaMoneda.Name = "ulAbreviaturaMoneda"
        Me.ulAbreviaturaMoneda.Size = New System.Drawing.Size(33, 21)
        Me.ulAbreviaturaMoneda.TabIndex = 94
        Me.ulAbreviaturaMoneda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblImporteTotal
        '
        Me.LblImporteTotal.Location = New System.Drawing.Point(630, 9)
        Me.LblImporteTotal.Name = "LblImporteTotal"
        Me.LblImporteTotal.Size = New System.Drawing.Size(82, 13)
        Me.LblImporteTotal.TabIndex = 93
        Me.LblImporteTotal.Tag = "IdRec=5767;"
        Me.LblImporteTotal.Text = "Importe total"
        '
        'NtbImporteTotal
        '
        Me.TryDataBinding(Me.NtbImporteTotal, New System.Windows.Forms.Binding("Value", Me, "ImpTotal", True))
        Me.NtbImporteTotal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteTotal.Enabled = False
        Me.NtbImporteTotal.Location = New System.Drawing.Point(718, 5)
        Me.NtbImporteTotal.Name = "NtbImporteTotal"
        Me.NtbImporteTotal.Size = New System.Drawing.Size(114, 21)
        Me.NtbImporteTotal.TabIndex = 86
        '
        'LblDescMonedaA
        '
        Me.LblDescMonedaA.Location = New System.Drawing.Point(516, 266)
        Me.LblDescMonedaA.Name = "LblDescMonedaA"
        Me.LblDescMonedaA.Size = New System.Drawing.Size(0, 13)
        Me.LblDescMonedaA.TabIndex = 83
        Me.LblDescMonedaA.Tag = "IdRec=0;"
        Me.LblDescMonedaA.Visible = False
        '
        'TabPagePicDatosEconomicos
        '
        Me.TabPagePicDatosEconomicos.Controls.Add(Me.PnlCondEconomicas)
        Me.TabPagePicDatosEconomicos.Controls.Add(Me.FrmResEcon)
        Me.TabPagePicDatosEconomicos.Key = "DatosEconomicos"
        Me.TabPagePicDatosEconomicos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicDatosEconomicos.Name = "TabPagePicDatosEconomicos"
        Me.TabPagePicDatosEconomicos.Size = New System.Drawing.Size(878, 488)
        Me.TabPagePicDatosEconomicos.TabStop = True
        Me.TabPagePicDatosEconomicos.Text = "Datos Económicos"
        '
        'PnlCondEconomicas
        '
        Me.PnlCondEconomicas.BackColor = System.Drawing.Color.Transparent
        Me.PnlCondEconomicas.Controls.Add(Me.FrmValorAlb)
        Me.PnlCondEconomicas.Controls.Add(Me.FrmCondicEcon)
        Me.PnlCondEconomicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCondEconomicas.Location = New System.Drawing.Point(0, 0)
        Me.PnlCondEconomicas.Name = "PnlCondEconomicas"
        Me.PnlCondEconomicas.Size = New System.Drawing.Size(394, 488)
        Me.PnlCondEconomicas.TabIndex = 98
        '
        'FrmValorAlb
        '
        Me.FrmValorAlb.Controls.Add(Me.NtbCambioB)
        Me.FrmValorAlb.Controls.Add(Me.NtbCambioA)
        Me.FrmValorAlb.Controls.Add(Me.ULblDescMonedaA)
        Me.FrmValorAlb.Controls.Add(Me.LblCambioB)
        Me.FrmValorAlb.Controls.Add(Me.ULblDescMonedaB)
        Me.FrmValorAlb.Controls.Add(Me.NtbImporteB)
        Me.FrmValorAlb.Controls.Add(Me.LblCambioA)
        Me.FrmValorAlb.Controls.Add(Me.LblImpTotalB)
        Me.FrmValorAlb.Controls.Add(Me.NtbImporteA)
        Me.FrmValorAlb.Controls.Add(Me.LblImpTotalA)
        Me.FrmValorAlb.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmValorAlb.Location = New System.Drawing.Point(0, 162)
        Me.FrmValorAlb.Name = "FrmValorAlb"
        Me.FrmValorAlb.Size = New System.Drawing.Size(394, 160)
        Me.FrmValorAlb.TabIndex = 28
        Me.FrmValorAlb.TabStop = False
        Me.FrmValorAlb.Tag = ""
        Me.FrmValorAlb.Text = "Valoración Albarán"
        '
        'NtbCambioB
        '
        Me.TryDataBinding(Me.NtbCambioB, New System.Windows.Forms.Binding("Value", Me, "CambioB", True))
        Me.NtbCambioB.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCambioB.Enabled = False
        Me.NtbCambioB.Location = New System.Drawing.Point(83, 93)
        Me.NtbCambioB.Name = "NtbCambioB"
        Me.NtbCambioB.Size = New System.Drawing.Size(101, 21)
        Me.NtbCambioB.TabIndex = 135
        '
        'NtbCambioA
        '
        Me.TryDataBinding(Me.NtbCambioA, New System.Windows.Forms.Binding("Value", Me, "CambioA", True))
        Me.NtbCambioA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCambioA.Enabled = False
        Me.NtbCambioA.Location = New System.Drawing.Point(83, 30)
        Me.NtbCambioA.Name = "NtbCambioA"
        Me.NtbCambioA.Size = New System.Drawing.Size(101, 21)
        Me.NtbCambioA.TabIndex = 134
        '
        'ULblDescMonedaA
        '
        Me.ULblDescMonedaA.Location = New System.Drawing.Point(189, 30)
        Me.ULblDescMonedaA.Name = "ULblDescMonedaA"
        Me.ULblDescMonedaA.Size = New System.Drawing.Size(185, 21)
        Me.ULblDescMonedaA.TabIndex = 134
        '
        'LblCambioB
        '
        Me.LblCambioB.Location = New System.Drawing.Point(16, 93)
        Me.LblCambioB.Name = "LblCambioB"
        Me.LblCambioB.Size = New System.Drawing.Size(63, 13)
        Me.LblCambioB.TabIndex = 44
        Me.LblCambioB.Tag = ""
        Me.LblCambioB.Text = "Cambio B"
        Me.LblCambioB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescMonedaB
        '
        Me.ULblDescMonedaB.Location = New System.Drawing.Point(189, 93)
        Me.ULblDescMonedaB.Name = "ULblDescMonedaB"
        Me.ULblDescMonedaB.Size = New System.Drawing.Size(185, 21)
        Me.ULblDescMonedaB.TabIndex = 135
        '
        'NtbImporteB
        '
        Me.TryDataBinding(Me.NtbImporteB, New System.Windows.Forms.Binding("Value", Me, "ImpTotalB", True))
        Me.NtbImporteB.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteB.Enabled = False
        Me.NtbImporteB.Location = New System.Drawing.Point(267, 124)
        Me.NtbImporteB.Name = "NtbImporteB"
        Me.NtbImporteB.Size = New System.Drawing.Size(107, 21)
        Me.NtbImporteB.TabIndex = 23
        '
        'LblCambioA
        '
        Me.LblCambioA.Location = New System.Drawing.Point(16, 30)
        Me.LblCambioA.Name = "LblCambioA"
        Me.LblCambioA.Size = New System.Drawing.Size(63, 13)
        Me.LblCambioA.TabIndex = 45
        Me.LblCambioA.Tag = ""
        Me.LblCambioA.Text = "Cambio A"
        Me.LblCambioA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblImpTotalB
        '
        Me.LblImpTotalB.Location = New System.Drawing.Point(161, 124)
        Me.LblImpTotalB.Name = "LblImpTotalB"
        Me.LblImpTotalB.Size = New System.Drawing.Size(96, 13)
        Me.LblImpTotalB.TabIndex = 49
        Me.LblImpTotalB.Tag = ""
        Me.LblImpTotalB.Text = "Importe Total B"
        Me.LblImpTotalB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbImporteA
        '
        Me.TryDataBinding(Me.NtbImporteA, New System.Windows.Forms.Binding("Value", Me, "ImpTotalA", True))
        Me.NtbImporteA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteA.Enabled = False
        Me.NtbImporteA.Location = New System.Drawing.Point(267, 62)
        Me.NtbImporteA.Name = "NtbImporteA"
        Me.NtbImporteA.Size = New System.Drawing.Size(107, 21)
        Me.NtbImporteA.TabIndex = 24
        '
        'LblImpTotalA
        '
        Me.LblImpTotalA.Location = New System.Drawing.Point(161, 62)
        Me.LblImpTotalA.Name = "LblImpTotalA"
        Me.LblImpTotalA.Size = New System.Drawing.Size(96, 13)
        Me.LblImpTotalA.TabIndex = 48
        Me.LblImpTotalA.Tag = ""
        Me.LblImpTotalA.Text = "Importe Total A"
        Me.LblImpTotalA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmCondicEcon
        '
        Me.FrmCondicEcon.Controls.Add(Me.LblBancoPropio)
        Me.FrmCondicEcon.Controls.Add(Me.AdvBancoPropio)
        Me.FrmCondicEcon.Controls.Add(Me.AdvMoneda)
        Me.FrmCondicEcon.Controls.Add(Me.ULblBancoPropio)
        Me.FrmCondicEcon.Controls.Add(Me.ULblMoneda)
        Me.FrmCondicEcon.Controls.Add(Me.LblMoneda)
        Me.FrmCondicEcon.Controls.Add(Me.AdvFormaPago)
        Me.FrmCondicEcon.Controls.Add(Me.LblCondicionPago)
        Me.FrmCondicEcon.Controls.Add(Me.ULblFormaPago)
        Me.FrmCondicEcon.Controls.Add(Me.LblFormaPago)
        Me.FrmCondicEcon.Controls.Add(Me.ULblCondicionPago)
        Me.FrmCondicEcon.Controls.Add(Me.AdvCondicionPago)
        Me.FrmCondicEcon.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCondicEcon.Location = New System.Drawing.Point(0, 0)
        Me.FrmCondicEcon.Name = "FrmCondicEcon"
        Me.FrmCondicEcon.Size = New System.Drawing.Size(394, 162)
        Me.FrmCondicEcon.TabIndex = 29
        Me.FrmCondicEcon.TabStop = False
        Me.FrmCondicEcon.Tag = ""
        Me.FrmCondicEcon.Text = "Condiciones Económicas"
        '
        'LblBancoPropio
        '
        Me.LblBancoPropio.Location = New System.Drawing.Point(9, 35)
        Me.LblBancoPropio.Name = "LblBancoPropio"
        Me.LblBancoPropio.Size = New System.Drawing.Size(59, 13)
        Me.LblBancoPropio.TabIndex = 21
        Me.LblBancoPropio.Tag = ""
        Me.LblBancoPropio.Text = "B. Propio"
        Me.LblBancoPropio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvBancoPropio
        '
        Me.AdvBancoPropio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescBancoPropio", Me.ULblBancoPropio)})
        Me.TryDataBinding(Me.AdvBancoPropio, New System.Windows.Forms.Binding("Text", Me, "IDBancoPropio", True))
        Me.AdvBancoPropio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvBancoPropio.EntityName = "BancoPropio"
        Me.AdvBancoPropio.Location = New System.Drawing.Point(76, 31)
        Me.AdvBancoPropio.Name = "AdvBancoPropio"
        Me.AdvBancoPropio.PrimaryDataFields = "IDBancoPropio"
        Me.AdvBancoPropio.SecondaryDataFields = "IDBancoPropio"
        Me.AdvBancoPropio.Size = New System.Drawing.Size(66, 23)
        Me.AdvBancoPropio.TabIndex = 12
        Me.AdvBancoPropio.ViewName = "tbMaestroBancoPropio"
        '
        'ULblBancoPropio
        '
        Me.TryDataBinding(Me.ULblBancoPropio, New System.Windows.Forms.Binding("Text", Me.AdvBancoPropio, "DescBancoPropio", True))
        Me.ULblBancoPropio.Location = New System.Drawing.Point(150, 33)
        Me.ULblBancoPropio.Name = "ULblBancoPropio"
        Me.ULblBancoPropio.Size = New System.Drawing.Size(236, 21)
        Me.ULblBancoPropio.TabIndex = 22
        '
        'AdvMoneda
        '
        Me.AdvMoneda.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescMoneda", Me.ULblMoneda)})
        Me.TryDataBinding(Me.AdvMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.AdvMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.AdvMoneda.EntityName = "Moneda"
        Me.AdvMoneda.Location = New System.Drawing.Point(76, 59)
        Me.AdvMoneda.Name = "AdvMoneda"
        Me.AdvMoneda.PrimaryDataFields = "IDMoneda"
        Me.AdvMoneda.SecondaryDataFields = "IDMoneda"
        Me.AdvMoneda.Size = New System.Drawing.Size(66, 23)
        Me.AdvMoneda.TabIndex = 13
        Me.AdvMoneda.ViewName = "tbMaestroMoneda"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()

    End Sub

End Class
