Option Compare Text

Partial Public Class BdgFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cmbIDPedregosidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDMarco_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDRelieve_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDSuelo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDTipoViñedo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDPortaInjerto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDRiego_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDPoda_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDOrientacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDExposicion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboIDGestionPlagas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboIDAireLibre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDUsoSigpac_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgFinca))
        Dim grdFincaSigpac_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdFincaTrabajo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdFincaInversion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoC_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoFacturaC_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstadoFactura_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jngFinMun_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jngFinMun_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim jngFinProv_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim gridFincaHistorico_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdClones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdFoto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdFoto_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim jngFinCat_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.tspLineas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tbpFinca = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlTopFinca = New Cyrinex.Expertis.Engine.UI.Panel
        Me.frameCaracteristicas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFwIFecMed = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIFecMed = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cmbIDPedregosidad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulbDescPedregosidad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDPedregosidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMarco = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDRiego = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAño = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulbDescPortaInjerto = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwIPlanta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescRelieve = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwIPlanta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulbDescOrientacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cmbIDMarco = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbIDRelieve = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbIDSuelo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwIVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblcFwIVariedad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwICepas = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cmbIDPortaInjerto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwICepas = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbIDRiego = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulbDescPoda1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescMarco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cmbIDPoda = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulbDescSuelo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cmbIDOrientacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulbDescTipoViñedo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulbDescExposicion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDSuelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDExposicion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDExposicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDRelieve = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDPortaInjerto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDPoda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDOrientacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwISuperViñedo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwISuperficie = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwISuperViñedo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwISuperficie = New Cyrinex.Expertis.Engine.UI.Label
        Me.frameSigpac = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblIDGestionPlagas = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboIDGestionPlagas = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDAireLibre = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboIDAireLibre = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDUsoSigpac = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDUsoSigpac = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtRefUrbana = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRefUrbana = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDProvinciaSigpac = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbIDProvinciaSigpac = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDProvinciaSigpac = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAgregadoSigpac = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAgregadoSigpac = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblZonaSigpac = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtZonaSigpac = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtRecintoSigpac = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRecintoSigpac = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbLongitud = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.advIDMunicipioSigpac = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblLongitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbLatitud = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblLatitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbDescMunicipioSigpac = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblIDMunicipioSigpac = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtParcela = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoligono = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblParcela = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoligono = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.frameVendimia = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcFWIMUNICIPIO = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFWIMUNICIPIO = New Cyrinex.Expertis.Engine.UI.Label
        Me.FWIMUNICIPIO = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.frameClasificacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbZonaFinca = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbExplotacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIDFincaPadre = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwIExplotacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwIFincaPadre = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwIPropietario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcFwIPropietario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblFwIPropietario = New Cyrinex.Expertis.Engine.UI.Label
        Me.frameGeneral = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkFincaSigpac = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkFincaTrabajo = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FwIFecAlta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwIFecAlta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIActiva = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.tbpFincasSigpacTrabajo = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitContainerArbol = New System.Windows.Forms.SplitContainer
        Me.frameArbol = New Cyrinex.Expertis.Engine.UI.Frame
        Me.tvwEstructura = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainerFincasSigPacTrabajo = New System.Windows.Forms.SplitContainer
        Me.frameFincasSigpac = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdFincaSigpac = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frameFincasTrabajo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdFincaTrabajo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tbpObras = New Janus.Windows.UI.Tab.UITabPage
        Me.frameInversion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grdFincaInversion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frameObraCampana = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbDescTipoObra1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDTipoObra1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtTotalObraRealC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalObraFacturadoC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalObraPresupVtaC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalObraPresupC = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmbEstadoC = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbEstadoFacturaC = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.clbFechaFinC = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaInicioC = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDObraCampaña = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDObraCampaña = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescObra1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.frameObraInversion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbDescTipoObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDTipoObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDObra1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalObraPresupVta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.clbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDObra1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTotalObraFacturado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotalObraPresup = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmbEstadoFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtTotalObraReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTipoObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.tbpVendimia = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitContainerVendimia = New System.Windows.Forms.SplitContainer
        Me.frameMunicipios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.jngFinMun = New Cyrinex.Expertis.Engine.UI.Grid
        Me.frameProveedoresFacturacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.jngFinProv = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tbpHistorico = New Janus.Windows.UI.Tab.UITabPage
        Me.gridFincaHistorico = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tbpClones = New Janus.Windows.UI.Tab.UITabPage
        Me.grdClones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tbpFoto = New Janus.Windows.UI.Tab.UITabPage
        Me.grdFoto = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tbpObservaciones = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitContainerObservaciones = New System.Windows.Forms.SplitContainer
        Me.frameObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.frameTexto = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.jngFinCat = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnCab = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiDescFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiDescFinca = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIDFinca = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.MenuEstructura = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.MnuVerFinca2 = New Janus.Windows.UI.CommandBars.UICommand("MnuVerFinca")
        Me.MnuVerObras1 = New Janus.Windows.UI.CommandBars.UICommand("MnuVerObras")
        Me.MnuVerObras = New Janus.Windows.UI.CommandBars.UICommand("MnuVerObras")
        Me.MnuVerFinca = New Janus.Windows.UI.CommandBars.UICommand("MnuVerFinca")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.tspLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tspLineas.SuspendLayout()
        Me.tbpFinca.SuspendLayout()
        Me.pnlTopFinca.SuspendLayout()
        Me.frameCaracteristicas.SuspendLayout()
        CType(Me.cmbIDPedregosidad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDMarco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDRelieve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDSuelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDTipoViñedo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDPortaInjerto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDRiego, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDPoda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDOrientacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDExposicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameSigpac.SuspendLayout()
        CType(Me.cboIDGestionPlagas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboIDAireLibre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDUsoSigpac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameVendimia.SuspendLayout()
        Me.frameClasificacion.SuspendLayout()
        Me.frameGeneral.SuspendLayout()
        Me.tbpFincasSigpacTrabajo.SuspendLayout()
        Me.SplitContainerArbol.Panel1.SuspendLayout()
        Me.SplitContainerArbol.Panel2.SuspendLayout()
        Me.SplitContainerArbol.SuspendLayout()
        Me.frameArbol.SuspendLayout()
        Me.SplitContainerFincasSigPacTrabajo.Panel1.SuspendLayout()
        Me.SplitContainerFincasSigPacTrabajo.Panel2.SuspendLayout()
        Me.SplitContainerFincasSigPacTrabajo.SuspendLayout()
        Me.frameFincasSigpac.SuspendLayout()
        CType(Me.grdFincaSigpac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameFincasTrabajo.SuspendLayout()
        CType(Me.grdFincaTrabajo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpObras.SuspendLayout()
        Me.frameInversion.SuspendLayout()
        CType(Me.grdFincaInversion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameObraCampana.SuspendLayout()
        CType(Me.cmbEstadoC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstadoFacturaC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameObraInversion.SuspendLayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEstadoFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpVendimia.SuspendLayout()
        Me.SplitContainerVendimia.Panel1.SuspendLayout()
        Me.SplitContainerVendimia.Panel2.SuspendLayout()
        Me.SplitContainerVendimia.SuspendLayout()
        Me.frameMunicipios.SuspendLayout()
        CType(Me.jngFinMun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameProveedoresFacturacion.SuspendLayout()
        CType(Me.jngFinProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpHistorico.SuspendLayout()
        CType(Me.gridFincaHistorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpClones.SuspendLayout()
        CType(Me.grdClones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpFoto.SuspendLayout()
        CType(Me.grdFoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpObservaciones.SuspendLayout()
        Me.SplitContainerObservaciones.Panel1.SuspendLayout()
        Me.SplitContainerObservaciones.Panel2.SuspendLayout()
        Me.SplitContainerObservaciones.SuspendLayout()
        Me.frameObservaciones.SuspendLayout()
        Me.frameTexto.SuspendLayout()
        CType(Me.jngFinCat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnCab.SuspendLayout()
        CType(Me.MenuEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MnuVerObras, Me.MnuVerFinca})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.MenuEstructura})
        Me.UiCommandManager1.ImageList = Me.ImageList1
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.tspLineas)
        Me.MainPanel.Controls.Add(Me.pnCab)
        Me.MainPanel.Size = New System.Drawing.Size(688, 549)
        '
        'tspLineas
        '
        Me.tspLineas.BackColor = System.Drawing.Color.White
        Me.tspLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tspLineas.Location = New System.Drawing.Point(0, 32)
        Me.tspLineas.Name = "tspLineas"
        Me.tspLineas.Size = New System.Drawing.Size(688, 517)
        Me.tspLineas.TabIndex = 2
        Me.tspLineas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tbpFinca, Me.tbpFincasSigpacTrabajo, Me.tbpObras, Me.tbpVendimia, Me.tbpHistorico, Me.tbpClones, Me.tbpFoto, Me.tbpObservaciones})
        Me.tspLineas.Text = "Municipio"
        Me.tspLineas.UseThemes = True
        '
        'tbpFinca
        '
        Me.tbpFinca.Controls.Add(Me.pnlTopFinca)
        Me.tbpFinca.Key = "Finca"
        Me.tbpFinca.Location = New System.Drawing.Point(1, 21)
        Me.tbpFinca.Name = "tbpFinca"
        Me.tbpFinca.Size = New System.Drawing.Size(686, 495)
        Me.tbpFinca.TabStop = True
        Me.tbpFinca.Text = "Finca"
        '
        'pnlTopFinca
        '
        Me.pnlTopFinca.Controls.Add(Me.frameCaracteristicas)
        Me.pnlTopFinca.Controls.Add(Me.frameSigpac)
        Me.pnlTopFinca.Controls.Add(Me.frameVendimia)
        Me.pnlTopFinca.Controls.Add(Me.frameClasificacion)
        Me.pnlTopFinca.Controls.Add(Me.frameGeneral)
        Me.pnlTopFinca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTopFinca.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTopFinca.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.pnlTopFinca.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopFinca.Name = "pnlTopFinca"
        Me.pnlTopFinca.Size = New System.Drawing.Size(686, 495)
        Me.pnlTopFinca.TabIndex = 3
        '
        'frameCaracteristicas
        '
        Me.frameCaracteristicas.Controls.Add(Me.lblFwIFecMed)
        Me.frameCaracteristicas.Controls.Add(Me.FwIFecMed)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDPedregosidad)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescPedregosidad)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDPedregosidad)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDMarco)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDTipoViñedo)
        Me.frameCaracteristicas.Controls.Add(Me.txtAño)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescPortaInjerto)
        Me.frameCaracteristicas.Controls.Add(Me.lblFwIPlanta)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescRelieve)
        Me.frameCaracteristicas.Controls.Add(Me.FwIPlanta)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescOrientacion)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDMarco)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDRelieve)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDSuelo)
        Me.frameCaracteristicas.Controls.Add(Me.lblFwIVariedad)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDTipoViñedo)
        Me.frameCaracteristicas.Controls.Add(Me.lblcFwIVariedad)
        Me.frameCaracteristicas.Controls.Add(Me.lblFwICepas)
        Me.frameCaracteristicas.Controls.Add(Me.FwIVariedad)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDPortaInjerto)
        Me.frameCaracteristicas.Controls.Add(Me.FwICepas)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescPoda1)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescMarco)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDPoda)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescSuelo)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDOrientacion)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescTipoViñedo)
        Me.frameCaracteristicas.Controls.Add(Me.ulbDescExposicion)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDSuelo)
        Me.frameCaracteristicas.Controls.Add(Me.cmbIDExposicion)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDExposicion)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDRelieve)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDPortaInjerto)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDPoda)
        Me.frameCaracteristicas.Controls.Add(Me.lblIDOrientacion)
        Me.frameCaracteristicas.Controls.Add(Me.lblFwISuperViñedo)
        Me.frameCaracteristicas.Controls.Add(Me.FwISuperficie)
        Me.frameCaracteristicas.Controls.Add(Me.FwISuperViñedo)
        Me.frameCaracteristicas.Controls.Add(Me.lblAño)
        Me.frameCaracteristicas.Controls.Add(Me.lblFwISuperficie)
        Me.frameCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameCaracteristicas.Location = New System.Drawing.Point(0, 279)
        Me.frameCaracteristicas.Name = "frameCaracteristicas"
        Me.frameCaracteristicas.Size = New System.Drawing.Size(686, 216)
        Me.frameCaracteristicas.TabIndex = 5
        Me.frameCaracteristicas.TabStop = False
        Me.frameCaracteristicas.Text = "Características"
        '
        'lblFwIFecMed
        '
        Me.lblFwIFecMed.Location = New System.Drawing.Point(8, 23)
        Me.lblFwIFecMed.Name = "lblFwIFecMed"
        Me.lblFwIFecMed.Size = New System.Drawing.Size(85, 13)
        Me.lblFwIFecMed.TabIndex = 84
        Me.lblFwIFecMed.Text = "Fec.Ult.Medic."
        '
        'FwIFecMed
        '
        Me.TryDataBinding(Me.FwIFecMed, New System.Windows.Forms.Binding("BindableValue", Me, "FechaMedicion", True))
        Me.FwIFecMed.DisabledBackColor = System.Drawing.Color.White
        Me.FwIFecMed.Location = New System.Drawing.Point(96, 19)
        Me.FwIFecMed.Name = "FwIFecMed"
        Me.FwIFecMed.Size = New System.Drawing.Size(61, 21)
        Me.FwIFecMed.TabIndex = 22
        '
        'cmbIDPedregosidad
        '
        Me.TryDataBinding(Me.cmbIDPedregosidad, New System.Windows.Forms.Binding("Value", Me, "IDPedregosidad", True))
        cmbIDPedregosidad_DesignTimeLayout.LayoutString = resources.GetString("cmbIDPedregosidad_DesignTimeLayout.LayoutString")
        Me.cmbIDPedregosidad.DesignTimeLayout = cmbIDPedregosidad_DesignTimeLayout
        Me.cmbIDPedregosidad.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDPedregosidad.EntityName = "BdgFincaPedregosidad"
        Me.cmbIDPedregosidad.Location = New System.Drawing.Point(440, 165)
        Me.cmbIDPedregosidad.Name = "cmbIDPedregosidad"
        Me.cmbIDPedregosidad.SelectedIndex = -1
        Me.cmbIDPedregosidad.SelectedItem = Nothing
        Me.cmbIDPedregosidad.Size = New System.Drawing.Size(64, 21)
        Me.cmbIDPedregosidad.TabIndex = 37
        '
        'ulbDescPedregosidad
        '
        Me.TryDataBinding(Me.ulbDescPedregosidad, New System.Windows.Forms.Binding("Text", Me.cmbIDPedregosidad, "DescPedregosidad", True))
        Me.ulbDescPedregosidad.Location = New System.Drawing.Point(512, 164)
        Me.ulbDescPedregosidad.Name = "ulbDescPedregosidad"
        Me.ulbDescPedregosidad.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescPedregosidad.TabIndex = 138
        '
        'lblIDPedregosidad
        '
        Me.lblIDPedregosidad.Location = New System.Drawing.Point(328, 169)
        Me.lblIDPedregosidad.Name = "lblIDPedregosidad"
        Me.lblIDPedregosidad.Size = New System.Drawing.Size(84, 13)
        Me.lblIDPedregosidad.TabIndex = 137
        Me.lblIDPedregosidad.Text = "Pedregosidad"
        '
        'lblIDMarco
        '
        Me.lblIDMarco.Location = New System.Drawing.Point(8, 73)
        Me.lblIDMarco.Name = "lblIDMarco"
        Me.lblIDMarco.Size = New System.Drawing.Size(41, 13)
        Me.lblIDMarco.TabIndex = 119
        Me.lblIDMarco.Text = "Marco"
        '
        'lblIDTipoViñedo
        '
        Me.lblIDTipoViñedo.Location = New System.Drawing.Point(328, 97)
        Me.lblIDTipoViñedo.Name = "lblIDTipoViñedo"
        Me.lblIDTipoViñedo.Size = New System.Drawing.Size(74, 13)
        Me.lblIDTipoViñedo.TabIndex = 122
        Me.lblIDTipoViñedo.Text = "Tipo Viñedo"
        '
        'lblIDRiego
        '
        Me.lblIDRiego.Location = New System.Drawing.Point(465, 18)
        Me.lblIDRiego.Name = "lblIDRiego"
        Me.lblIDRiego.Size = New System.Drawing.Size(39, 13)
        Me.lblIDRiego.TabIndex = 120
        Me.lblIDRiego.Text = "Riego"
        '
        'txtAño
        '
        Me.TryDataBinding(Me.txtAño, New System.Windows.Forms.Binding("Text", Me, "Año", True))
        Me.txtAño.DisabledBackColor = System.Drawing.Color.White
        Me.txtAño.Location = New System.Drawing.Point(611, 21)
        Me.txtAño.Name = "txtAño"
        Me.txtAño.Size = New System.Drawing.Size(61, 21)
        Me.txtAño.TabIndex = 24
        '
        'ulbDescPortaInjerto
        '
        Me.TryDataBinding(Me.ulbDescPortaInjerto, New System.Windows.Forms.Binding("Text", Me.cmbIDPortaInjerto, "DescPortaInjerto", True))
        Me.ulbDescPortaInjerto.Location = New System.Drawing.Point(512, 141)
        Me.ulbDescPortaInjerto.Name = "ulbDescPortaInjerto"
        Me.ulbDescPortaInjerto.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescPortaInjerto.TabIndex = 134
        '
        'lblFwIPlanta
        '
        Me.lblFwIPlanta.Location = New System.Drawing.Point(8, 194)
        Me.lblFwIPlanta.Name = "lblFwIPlanta"
        Me.lblFwIPlanta.Size = New System.Drawing.Size(42, 13)
        Me.lblFwIPlanta.TabIndex = 93
        Me.lblFwIPlanta.Text = "Planta"
        '
        'ulbDescRelieve
        '
        Me.TryDataBinding(Me.ulbDescRelieve, New System.Windows.Forms.Binding("Text", Me.cmbIDRelieve, "DescRelieve", True))
        Me.ulbDescRelieve.Location = New System.Drawing.Point(163, 165)
        Me.ulbDescRelieve.Name = "ulbDescRelieve"
        Me.ulbDescRelieve.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescRelieve.TabIndex = 136
        '
        'FwIPlanta
        '
        Me.TryDataBinding(Me.FwIPlanta, New System.Windows.Forms.Binding("Text", Me, "Planta", True))
        Me.FwIPlanta.DisabledBackColor = System.Drawing.Color.White
        Me.FwIPlanta.Location = New System.Drawing.Point(96, 190)
        Me.FwIPlanta.Name = "FwIPlanta"
        Me.FwIPlanta.Size = New System.Drawing.Size(576, 21)
        Me.FwIPlanta.TabIndex = 38
        '
        'ulbDescOrientacion
        '
        Me.TryDataBinding(Me.ulbDescOrientacion, New System.Windows.Forms.Binding("Text", Me.cmbIDOrientacion, "DescOrientacion", True))
        Me.ulbDescOrientacion.Location = New System.Drawing.Point(512, 118)
        Me.ulbDescOrientacion.Name = "ulbDescOrientacion"
        Me.ulbDescOrientacion.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescOrientacion.TabIndex = 130
        '
        'cmbIDMarco
        '
        Me.TryDataBinding(Me.cmbIDMarco, New System.Windows.Forms.Binding("Value", Me, "IDMarco", True))
        cmbIDMarco_DesignTimeLayout.LayoutString = resources.GetString("cmbIDMarco_DesignTimeLayout.LayoutString")
        Me.cmbIDMarco.DesignTimeLayout = cmbIDMarco_DesignTimeLayout
        Me.cmbIDMarco.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDMarco.EntityName = "BdgMarco"
        Me.cmbIDMarco.Location = New System.Drawing.Point(96, 69)
        Me.cmbIDMarco.Name = "cmbIDMarco"
        Me.cmbIDMarco.SelectedIndex = -1
        Me.cmbIDMarco.SelectedItem = Nothing
        Me.cmbIDMarco.Size = New System.Drawing.Size(61, 21)
        Me.cmbIDMarco.TabIndex = 28
        '
        'cmbIDRelieve
        '
        Me.TryDataBinding(Me.cmbIDRelieve, New System.Windows.Forms.Binding("Value", Me, "IDRelieve", True))
        cmbIDRelieve_DesignTimeLayout.LayoutString = resources.GetString("cmbIDRelieve_DesignTimeLayout.LayoutString")
        Me.cmbIDRelieve.DesignTimeLayout = cmbIDRelieve_DesignTimeLayout
        Me.cmbIDRelieve.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDRelieve.EntityName = "BdgFincaRelieve"
        Me.cmbIDRelieve.Location = New System.Drawing.Point(96, 165)
        Me.cmbIDRelieve.Name = "cmbIDRelieve"
        Me.cmbIDRelieve.SelectedIndex = -1
        Me.cmbIDRelieve.SelectedItem = Nothing
        Me.cmbIDRelieve.Size = New System.Drawing.Size(61, 21)
        Me.cmbIDRelieve.TabIndex = 36
        '
        'cmbIDSuelo
        '
        Me.TryDataBinding(Me.cmbIDSuelo, New System.Windows.Forms.Binding("Value", Me, "IDSuelo", True))
        cmbIDSuelo_DesignTimeLayout.LayoutString = resources.GetString("cmbIDSuelo_DesignTimeLayout.LayoutString")
        Me.cmbIDSuelo.DesignTimeLayout = cmbIDSuelo_DesignTimeLayout
        Me.cmbIDSuelo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDSuelo.EntityName = "BdgSuelo"
        Me.cmbIDSuelo.Location = New System.Drawing.Point(96, 93)
        Me.cmbIDSuelo.Name = "cmbIDSuelo"
        Me.cmbIDSuelo.SelectedIndex = -1
        Me.cmbIDSuelo.SelectedItem = Nothing
        Me.cmbIDSuelo.Size = New System.Drawing.Size(61, 21)
        Me.cmbIDSuelo.TabIndex = 30
        '
        'lblFwIVariedad
        '
        Me.lblFwIVariedad.Location = New System.Drawing.Point(8, 47)
        Me.lblFwIVariedad.Name = "lblFwIVariedad"
        Me.lblFwIVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwIVariedad.TabIndex = 95
        Me.lblFwIVariedad.Text = "Variedad"
        '
        'cmbIDTipoViñedo
        '
        Me.TryDataBinding(Me.cmbIDTipoViñedo, New System.Windows.Forms.Binding("Value", Me, "IDTipoViñedo", True))
        cmbIDTipoViñedo_DesignTimeLayout.LayoutString = resources.GetString("cmbIDTipoViñedo_DesignTimeLayout.LayoutString")
        Me.cmbIDTipoViñedo.DesignTimeLayout = cmbIDTipoViñedo_DesignTimeLayout
        Me.cmbIDTipoViñedo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDTipoViñedo.EntityName = "BdgTipoVinedo"
        Me.cmbIDTipoViñedo.Location = New System.Drawing.Point(440, 93)
        Me.cmbIDTipoViñedo.Name = "cmbIDTipoViñedo"
        Me.cmbIDTipoViñedo.SelectedIndex = -1
        Me.cmbIDTipoViñedo.SelectedItem = Nothing
        Me.cmbIDTipoViñedo.Size = New System.Drawing.Size(64, 21)
        Me.cmbIDTipoViñedo.TabIndex = 31
        '
        'lblcFwIVariedad
        '
        Me.TryDataBinding(Me.lblcFwIVariedad, New System.Windows.Forms.Binding("Text", Me.FwIVariedad, "DescVariedad", True))
        Me.lblcFwIVariedad.Location = New System.Drawing.Point(163, 47)
        Me.lblcFwIVariedad.Name = "lblcFwIVariedad"
        Me.lblcFwIVariedad.Size = New System.Drawing.Size(160, 19)
        Me.lblcFwIVariedad.TabIndex = 98
        '
        'lblFwICepas
        '
        Me.lblFwICepas.Location = New System.Drawing.Point(512, 51)
        Me.lblFwICepas.Name = "lblFwICepas"
        Me.lblFwICepas.Size = New System.Drawing.Size(65, 13)
        Me.lblFwICepas.TabIndex = 72
        Me.lblFwICepas.Text = "Nº. Cepas"
        '
        'FwIVariedad
        '
        Me.TryDataBinding(Me.FwIVariedad, New System.Windows.Forms.Binding("Text", Me, "IDVariedad", True))
        Me.FwIVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwIVariedad.EntityName = "BdgVariedad"
        Me.FwIVariedad.Location = New System.Drawing.Point(96, 43)
        Me.FwIVariedad.Name = "FwIVariedad"
        Me.FwIVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwIVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwIVariedad.Size = New System.Drawing.Size(61, 23)
        Me.FwIVariedad.TabIndex = 25
        Me.FwIVariedad.ViewName = "tbBdgVariedad"
        '
        'cmbIDPortaInjerto
        '
        Me.TryDataBinding(Me.cmbIDPortaInjerto, New System.Windows.Forms.Binding("Value", Me, "IDPortaInjerto", True))
        cmbIDPortaInjerto_DesignTimeLayout.LayoutString = resources.GetString("cmbIDPortaInjerto_DesignTimeLayout.LayoutString")
        Me.cmbIDPortaInjerto.DesignTimeLayout = cmbIDPortaInjerto_DesignTimeLayout
        Me.cmbIDPortaInjerto.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDPortaInjerto.EntityName = "BdgFincaPortaInjerto"
        Me.cmbIDPortaInjerto.Location = New System.Drawing.Point(440, 141)
        Me.cmbIDPortaInjerto.Name = "cmbIDPortaInjerto"
        Me.cmbIDPortaInjerto.SelectedIndex = -1
        Me.cmbIDPortaInjerto.SelectedItem = Nothing
        Me.cmbIDPortaInjerto.Size = New System.Drawing.Size(64, 21)
        Me.cmbIDPortaInjerto.TabIndex = 35
        '
        'FwICepas
        '
        Me.TryDataBinding(Me.FwICepas, New System.Windows.Forms.Binding("Text", Me, "NCepas", True))
        Me.FwICepas.DisabledBackColor = System.Drawing.Color.White
        Me.FwICepas.Location = New System.Drawing.Point(611, 48)
        Me.FwICepas.Name = "FwICepas"
        Me.FwICepas.Size = New System.Drawing.Size(61, 21)
        Me.FwICepas.TabIndex = 27
        '
        'cmbIDRiego
        '
        Me.TryDataBinding(Me.cmbIDRiego, New System.Windows.Forms.Binding("Value", Me, "IDRiego", True))
        cmbIDRiego_DesignTimeLayout.LayoutString = resources.GetString("cmbIDRiego_DesignTimeLayout.LayoutString")
        Me.cmbIDRiego.DesignTimeLayout = cmbIDRiego_DesignTimeLayout
        Me.cmbIDRiego.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDRiego.DisplayMember = "DescRiego"
        Me.cmbIDRiego.EntityName = "BdgRiego"
        Me.cmbIDRiego.Location = New System.Drawing.Point(557, 14)
        Me.cmbIDRiego.Name = "cmbIDRiego"
        Me.cmbIDRiego.SelectedIndex = -1
        Me.cmbIDRiego.SelectedItem = Nothing
        Me.cmbIDRiego.Size = New System.Drawing.Size(115, 21)
        Me.cmbIDRiego.TabIndex = 19
        '
        'ulbDescPoda1
        '
        Me.TryDataBinding(Me.ulbDescPoda1, New System.Windows.Forms.Binding("Text", Me.cmbIDPoda, "DescPoda", True))
        Me.ulbDescPoda1.Location = New System.Drawing.Point(163, 141)
        Me.ulbDescPoda1.Name = "ulbDescPoda1"
        Me.ulbDescPoda1.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescPoda1.TabIndex = 132
        '
        'ulbDescMarco
        '
        Me.TryDataBinding(Me.ulbDescMarco, New System.Windows.Forms.Binding("Text", Me.cmbIDMarco, "DescMarco", True))
        Me.ulbDescMarco.Location = New System.Drawing.Point(163, 69)
        Me.ulbDescMarco.Name = "ulbDescMarco"
        Me.ulbDescMarco.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescMarco.TabIndex = 123
        '
        'cmbIDPoda
        '
        Me.TryDataBinding(Me.cmbIDPoda, New System.Windows.Forms.Binding("Value", Me, "IDPoda", True))
        cmbIDPoda_DesignTimeLayout.LayoutString = resources.GetString("cmbIDPoda_DesignTimeLayout.LayoutString")
        Me.cmbIDPoda.DesignTimeLayout = cmbIDPoda_DesignTimeLayout
        Me.cmbIDPoda.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDPoda.EntityName = "BdgFincaPoda"
        Me.cmbIDPoda.Location = New System.Drawing.Point(96, 141)
        Me.cmbIDPoda.Name = "cmbIDPoda"
        Me.cmbIDPoda.SelectedIndex = -1
        Me.cmbIDPoda.SelectedItem = Nothing
        Me.cmbIDPoda.Size = New System.Drawing.Size(61, 21)
        Me.cmbIDPoda.TabIndex = 34
        '
        'ulbDescSuelo
        '
        Me.TryDataBinding(Me.ulbDescSuelo, New System.Windows.Forms.Binding("Text", Me.cmbIDSuelo, "DescSuelo", True))
        Me.ulbDescSuelo.Location = New System.Drawing.Point(163, 93)
        Me.ulbDescSuelo.Name = "ulbDescSuelo"
        Me.ulbDescSuelo.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescSuelo.TabIndex = 124
        '
        'cmbIDOrientacion
        '
        Me.TryDataBinding(Me.cmbIDOrientacion, New System.Windows.Forms.Binding("Value", Me, "IDOrientacion", True))
        cmbIDOrientacion_DesignTimeLayout.LayoutString = resources.GetString("cmbIDOrientacion_DesignTimeLayout.LayoutString")
        Me.cmbIDOrientacion.DesignTimeLayout = cmbIDOrientacion_DesignTimeLayout
        Me.cmbIDOrientacion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDOrientacion.EntityName = "BdgFincaOrientacion"
        Me.cmbIDOrientacion.Location = New System.Drawing.Point(440, 117)
        Me.cmbIDOrientacion.Name = "cmbIDOrientacion"
        Me.cmbIDOrientacion.SelectedIndex = -1
        Me.cmbIDOrientacion.SelectedItem = Nothing
        Me.cmbIDOrientacion.Size = New System.Drawing.Size(64, 21)
        Me.cmbIDOrientacion.TabIndex = 33
        '
        'ulbDescTipoViñedo
        '
        Me.TryDataBinding(Me.ulbDescTipoViñedo, New System.Windows.Forms.Binding("Text", Me.cmbIDTipoViñedo, "DescTipoViñedo", True))
        Me.ulbDescTipoViñedo.Location = New System.Drawing.Point(512, 93)
        Me.ulbDescTipoViñedo.Name = "ulbDescTipoViñedo"
        Me.ulbDescTipoViñedo.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescTipoViñedo.TabIndex = 126
        '
        'ulbDescExposicion
        '
        Me.TryDataBinding(Me.ulbDescExposicion, New System.Windows.Forms.Binding("Text", Me.cmbIDExposicion, "DescExposicion", True))
        Me.ulbDescExposicion.Location = New System.Drawing.Point(163, 117)
        Me.ulbDescExposicion.Name = "ulbDescExposicion"
        Me.ulbDescExposicion.Size = New System.Drawing.Size(160, 21)
        Me.ulbDescExposicion.TabIndex = 128
        '
        'lblIDSuelo
        '
        Me.lblIDSuelo.Location = New System.Drawing.Point(8, 97)
        Me.lblIDSuelo.Name = "lblIDSuelo"
        Me.lblIDSuelo.Size = New System.Drawing.Size(39, 13)
        Me.lblIDSuelo.TabIndex = 121
        Me.lblIDSuelo.Text = "Suelo"
        '
        'cmbIDExposicion
        '
        Me.TryDataBinding(Me.cmbIDExposicion, New System.Windows.Forms.Binding("Value", Me, "IDExposicion", True))
        cmbIDExposicion_DesignTimeLayout.LayoutString = resources.GetString("cmbIDExposicion_DesignTimeLayout.LayoutString")
        Me.cmbIDExposicion.DesignTimeLayout = cmbIDExposicion_DesignTimeLayout
        Me.cmbIDExposicion.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDExposicion.EntityName = "BdgFincaExposicion"
        Me.cmbIDExposicion.Location = New System.Drawing.Point(96, 117)
        Me.cmbIDExposicion.Name = "cmbIDExposicion"
        Me.cmbIDExposicion.SelectedIndex = -1
        Me.cmbIDExposicion.SelectedItem = Nothing
        Me.cmbIDExposicion.Size = New System.Drawing.Size(61, 21)
        Me.cmbIDExposicion.TabIndex = 32
        '
        'lblIDExposicion
        '
        Me.lblIDExposicion.Location = New System.Drawing.Point(8, 121)
        Me.lblIDExposicion.Name = "lblIDExposicion"
        Me.lblIDExposicion.Size = New System.Drawing.Size(67, 13)
        Me.lblIDExposicion.TabIndex = 127
        Me.lblIDExposicion.Text = "Exposición"
        '
        'lblIDRelieve
        '
        Me.lblIDRelieve.Location = New System.Drawing.Point(8, 169)
        Me.lblIDRelieve.Name = "lblIDRelieve"
        Me.lblIDRelieve.Size = New System.Drawing.Size(49, 13)
        Me.lblIDRelieve.TabIndex = 135
        Me.lblIDRelieve.Text = "Relieve"
        '
        'lblIDPortaInjerto
        '
        Me.lblIDPortaInjerto.Location = New System.Drawing.Point(328, 145)
        Me.lblIDPortaInjerto.Name = "lblIDPortaInjerto"
        Me.lblIDPortaInjerto.Size = New System.Drawing.Size(80, 13)
        Me.lblIDPortaInjerto.TabIndex = 133
        Me.lblIDPortaInjerto.Text = "Porta Injerto"
        '
        'lblIDPoda
        '
        Me.lblIDPoda.Location = New System.Drawing.Point(8, 145)
        Me.lblIDPoda.Name = "lblIDPoda"
        Me.lblIDPoda.Size = New System.Drawing.Size(35, 13)
        Me.lblIDPoda.TabIndex = 131
        Me.lblIDPoda.Text = "Poda"
        '
        'lblIDOrientacion
        '
        Me.lblIDOrientacion.Location = New System.Drawing.Point(328, 121)
        Me.lblIDOrientacion.Name = "lblIDOrientacion"
        Me.lblIDOrientacion.Size = New System.Drawing.Size(72, 13)
        Me.lblIDOrientacion.TabIndex = 129
        Me.lblIDOrientacion.Text = "Orientación"
        '
        'lblFwISuperViñedo
        '
        Me.lblFwISuperViñedo.Location = New System.Drawing.Point(328, 49)
        Me.lblFwISuperViñedo.Name = "lblFwISuperViñedo"
        Me.lblFwISuperViñedo.Size = New System.Drawing.Size(107, 13)
        Me.lblFwISuperViñedo.TabIndex = 99
        Me.lblFwISuperViñedo.Text = "Superficie Viñedo"
        '
        'FwISuperficie
        '
        Me.TryDataBinding(Me.FwISuperficie, New System.Windows.Forms.Binding("Text", Me, "Superficie", True))
        Me.FwISuperficie.DecimalDigits = 3
        Me.FwISuperficie.DisabledBackColor = System.Drawing.Color.White
        Me.FwISuperficie.Location = New System.Drawing.Point(440, 21)
        Me.FwISuperficie.Name = "FwISuperficie"
        Me.FwISuperficie.Size = New System.Drawing.Size(64, 21)
        Me.FwISuperficie.TabIndex = 23
        '
        'FwISuperViñedo
        '
        Me.TryDataBinding(Me.FwISuperViñedo, New System.Windows.Forms.Binding("Text", Me, "Superficieviñedo", True))
        Me.FwISuperViñedo.DecimalDigits = 3
        Me.FwISuperViñedo.DisabledBackColor = System.Drawing.Color.White
        Me.FwISuperViñedo.Location = New System.Drawing.Point(440, 45)
        Me.FwISuperViñedo.Name = "FwISuperViñedo"
        Me.FwISuperViñedo.Size = New System.Drawing.Size(64, 21)
        Me.FwISuperViñedo.TabIndex = 26
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(512, 25)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 115
        Me.lblAño.Text = "Año"
        '
        'lblFwISuperficie
        '
        Me.lblFwISuperficie.Location = New System.Drawing.Point(328, 25)
        Me.lblFwISuperficie.Name = "lblFwISuperficie"
        Me.lblFwISuperficie.Size = New System.Drawing.Size(87, 13)
        Me.lblFwISuperficie.TabIndex = 103
        Me.lblFwISuperficie.Text = "Superficie Ha."
        '
        'frameSigpac
        '
        Me.frameSigpac.Controls.Add(Me.lblIDGestionPlagas)
        Me.frameSigpac.Controls.Add(Me.cboIDGestionPlagas)
        Me.frameSigpac.Controls.Add(Me.lblIDAireLibre)
        Me.frameSigpac.Controls.Add(Me.cboIDAireLibre)
        Me.frameSigpac.Controls.Add(Me.lblIDUsoSigpac)
        Me.frameSigpac.Controls.Add(Me.cmbIDUsoSigpac)
        Me.frameSigpac.Controls.Add(Me.txtRefUrbana)
        Me.frameSigpac.Controls.Add(Me.lblIDRiego)
        Me.frameSigpac.Controls.Add(Me.lblRefUrbana)
        Me.frameSigpac.Controls.Add(Me.AdvIDProvinciaSigpac)
        Me.frameSigpac.Controls.Add(Me.ulbIDProvinciaSigpac)
        Me.frameSigpac.Controls.Add(Me.lblIDProvinciaSigpac)
        Me.frameSigpac.Controls.Add(Me.lblAgregadoSigpac)
        Me.frameSigpac.Controls.Add(Me.txtAgregadoSigpac)
        Me.frameSigpac.Controls.Add(Me.lblZonaSigpac)
        Me.frameSigpac.Controls.Add(Me.txtZonaSigpac)
        Me.frameSigpac.Controls.Add(Me.txtRecintoSigpac)
        Me.frameSigpac.Controls.Add(Me.lblRecintoSigpac)
        Me.frameSigpac.Controls.Add(Me.NtbLongitud)
        Me.frameSigpac.Controls.Add(Me.advIDMunicipioSigpac)
        Me.frameSigpac.Controls.Add(Me.LblLongitud)
        Me.frameSigpac.Controls.Add(Me.NtbLatitud)
        Me.frameSigpac.Controls.Add(Me.LblLatitud)
        Me.frameSigpac.Controls.Add(Me.ulbDescMunicipioSigpac)
        Me.frameSigpac.Controls.Add(Me.lblIDMunicipioSigpac)
        Me.frameSigpac.Controls.Add(Me.cmbIDRiego)
        Me.frameSigpac.Controls.Add(Me.txtParcela)
        Me.frameSigpac.Controls.Add(Me.lblPoligono)
        Me.frameSigpac.Controls.Add(Me.lblParcela)
        Me.frameSigpac.Controls.Add(Me.txtPoligono)
        Me.frameSigpac.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameSigpac.Location = New System.Drawing.Point(0, 160)
        Me.frameSigpac.Name = "frameSigpac"
        Me.frameSigpac.Size = New System.Drawing.Size(686, 119)
        Me.frameSigpac.TabIndex = 4
        Me.frameSigpac.TabStop = False
        Me.frameSigpac.Text = "Sigpac, Cuaderno de Explotación y Catastro"
        '
        'lblIDGestionPlagas
        '
        Me.lblIDGestionPlagas.Location = New System.Drawing.Point(465, 93)
        Me.lblIDGestionPlagas.Name = "lblIDGestionPlagas"
        Me.lblIDGestionPlagas.Size = New System.Drawing.Size(91, 13)
        Me.lblIDGestionPlagas.TabIndex = 135
        Me.lblIDGestionPlagas.Text = "Gestión Plagas"
        '
        'cboIDGestionPlagas
        '
        Me.TryDataBinding(Me.cboIDGestionPlagas, New System.Windows.Forms.Binding("Value", Me, "IDGestionPlagas", True))
        cboIDGestionPlagas_DesignTimeLayout.LayoutString = resources.GetString("cboIDGestionPlagas_DesignTimeLayout.LayoutString")
        Me.cboIDGestionPlagas.DesignTimeLayout = cboIDGestionPlagas_DesignTimeLayout
        Me.cboIDGestionPlagas.DisabledBackColor = System.Drawing.Color.White
        Me.cboIDGestionPlagas.DisplayMember = "DescGestionPlagas"
        Me.cboIDGestionPlagas.EntityName = "BdgGestionPlagas"
        Me.cboIDGestionPlagas.Location = New System.Drawing.Point(557, 89)
        Me.cboIDGestionPlagas.Name = "cboIDGestionPlagas"
        Me.cboIDGestionPlagas.SelectedIndex = -1
        Me.cboIDGestionPlagas.SelectedItem = Nothing
        Me.cboIDGestionPlagas.Size = New System.Drawing.Size(115, 21)
        Me.cboIDGestionPlagas.TabIndex = 22
        '
        'lblIDAireLibre
        '
        Me.lblIDAireLibre.Location = New System.Drawing.Point(465, 68)
        Me.lblIDAireLibre.Name = "lblIDAireLibre"
        Me.lblIDAireLibre.Size = New System.Drawing.Size(62, 13)
        Me.lblIDAireLibre.TabIndex = 133
        Me.lblIDAireLibre.Text = "Aire Libre"
        '
        'cboIDAireLibre
        '
        Me.TryDataBinding(Me.cboIDAireLibre, New System.Windows.Forms.Binding("Value", Me, "IDAireLibre", True))
        cboIDAireLibre_DesignTimeLayout.LayoutString = resources.GetString("cboIDAireLibre_DesignTimeLayout.LayoutString")
        Me.cboIDAireLibre.DesignTimeLayout = cboIDAireLibre_DesignTimeLayout
        Me.cboIDAireLibre.DisabledBackColor = System.Drawing.Color.White
        Me.cboIDAireLibre.DisplayMember = "DescAireLibre"
        Me.cboIDAireLibre.EntityName = "BdgAireLibre"
        Me.cboIDAireLibre.Location = New System.Drawing.Point(557, 64)
        Me.cboIDAireLibre.Name = "cboIDAireLibre"
        Me.cboIDAireLibre.SelectedIndex = -1
        Me.cboIDAireLibre.SelectedItem = Nothing
        Me.cboIDAireLibre.Size = New System.Drawing.Size(115, 21)
        Me.cboIDAireLibre.TabIndex = 21
        '
        'lblIDUsoSigpac
        '
        Me.lblIDUsoSigpac.Location = New System.Drawing.Point(465, 43)
        Me.lblIDUsoSigpac.Name = "lblIDUsoSigpac"
        Me.lblIDUsoSigpac.Size = New System.Drawing.Size(28, 13)
        Me.lblIDUsoSigpac.TabIndex = 131
        Me.lblIDUsoSigpac.Text = "Uso"
        '
        'cmbIDUsoSigpac
        '
        Me.TryDataBinding(Me.cmbIDUsoSigpac, New System.Windows.Forms.Binding("Value", Me, "IDUsoSigpac", True))
        cmbIDUsoSigpac_DesignTimeLayout.LayoutString = resources.GetString("cmbIDUsoSigpac_DesignTimeLayout.LayoutString")
        Me.cmbIDUsoSigpac.DesignTimeLayout = cmbIDUsoSigpac_DesignTimeLayout
        Me.cmbIDUsoSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDUsoSigpac.DisplayMember = "DescUsoSigpac"
        Me.cmbIDUsoSigpac.EntityName = "BdgUsoSigpac"
        Me.cmbIDUsoSigpac.Location = New System.Drawing.Point(557, 39)
        Me.cmbIDUsoSigpac.Name = "cmbIDUsoSigpac"
        Me.cmbIDUsoSigpac.SelectedIndex = -1
        Me.cmbIDUsoSigpac.SelectedItem = Nothing
        Me.cmbIDUsoSigpac.Size = New System.Drawing.Size(115, 21)
        Me.cmbIDUsoSigpac.TabIndex = 20
        '
        'txtRefUrbana
        '
        Me.TryDataBinding(Me.txtRefUrbana, New System.Windows.Forms.Binding("Text", Me, "RefUrbana", True))
        Me.txtRefUrbana.DisabledBackColor = System.Drawing.Color.White
        Me.txtRefUrbana.Location = New System.Drawing.Point(75, 89)
        Me.txtRefUrbana.Name = "txtRefUrbana"
        Me.txtRefUrbana.Size = New System.Drawing.Size(124, 21)
        Me.txtRefUrbana.TabIndex = 16
        '
        'lblRefUrbana
        '
        Me.lblRefUrbana.Location = New System.Drawing.Point(11, 93)
        Me.lblRefUrbana.Name = "lblRefUrbana"
        Me.lblRefUrbana.Size = New System.Drawing.Size(56, 13)
        Me.lblRefUrbana.TabIndex = 129
        Me.lblRefUrbana.Text = "Catastro"
        '
        'AdvIDProvinciaSigpac
        '
        Me.TryDataBinding(Me.AdvIDProvinciaSigpac, New System.Windows.Forms.Binding("Value", Me, "IDProvinciaSigpac", True))
        Me.AdvIDProvinciaSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDProvinciaSigpac.EntityName = "BdgProvinciaSigpac"
        Me.AdvIDProvinciaSigpac.Location = New System.Drawing.Point(11, 38)
        Me.AdvIDProvinciaSigpac.Name = "AdvIDProvinciaSigpac"
        Me.AdvIDProvinciaSigpac.PrimaryDataFields = "IDProvinciaSigpac"
        Me.AdvIDProvinciaSigpac.SecondaryDataFields = "IDProvinciaSigpac"
        Me.AdvIDProvinciaSigpac.Size = New System.Drawing.Size(60, 23)
        Me.AdvIDProvinciaSigpac.TabIndex = 9
        Me.AdvIDProvinciaSigpac.ViewName = "tbBdgMaestroProvinciaSigpac"
        '
        'ulbIDProvinciaSigpac
        '
        Me.TryDataBinding(Me.ulbIDProvinciaSigpac, New System.Windows.Forms.Binding("Text", Me.AdvIDProvinciaSigpac, "DescProvinciaSigpac", True))
        Me.ulbIDProvinciaSigpac.Location = New System.Drawing.Point(11, 64)
        Me.ulbIDProvinciaSigpac.Name = "ulbIDProvinciaSigpac"
        Me.ulbIDProvinciaSigpac.Size = New System.Drawing.Size(190, 21)
        Me.ulbIDProvinciaSigpac.TabIndex = 127
        '
        'lblIDProvinciaSigpac
        '
        Me.lblIDProvinciaSigpac.Location = New System.Drawing.Point(11, 22)
        Me.lblIDProvinciaSigpac.Name = "lblIDProvinciaSigpac"
        Me.lblIDProvinciaSigpac.Size = New System.Drawing.Size(59, 13)
        Me.lblIDProvinciaSigpac.TabIndex = 126
        Me.lblIDProvinciaSigpac.Text = "Provincia"
        '
        'lblAgregadoSigpac
        '
        Me.lblAgregadoSigpac.Location = New System.Drawing.Point(139, 22)
        Me.lblAgregadoSigpac.Name = "lblAgregadoSigpac"
        Me.lblAgregadoSigpac.Size = New System.Drawing.Size(62, 13)
        Me.lblAgregadoSigpac.TabIndex = 124
        Me.lblAgregadoSigpac.Text = "Agregado"
        '
        'txtAgregadoSigpac
        '
        Me.TryDataBinding(Me.txtAgregadoSigpac, New System.Windows.Forms.Binding("Text", Me, "AgregadoSigpac", True))
        Me.txtAgregadoSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.txtAgregadoSigpac.Location = New System.Drawing.Point(139, 39)
        Me.txtAgregadoSigpac.Name = "txtAgregadoSigpac"
        Me.txtAgregadoSigpac.Size = New System.Drawing.Size(60, 21)
        Me.txtAgregadoSigpac.TabIndex = 11
        '
        'lblZonaSigpac
        '
        Me.lblZonaSigpac.Location = New System.Drawing.Point(203, 22)
        Me.lblZonaSigpac.Name = "lblZonaSigpac"
        Me.lblZonaSigpac.Size = New System.Drawing.Size(36, 13)
        Me.lblZonaSigpac.TabIndex = 122
        Me.lblZonaSigpac.Text = "Zona"
        '
        'txtZonaSigpac
        '
        Me.TryDataBinding(Me.txtZonaSigpac, New System.Windows.Forms.Binding("Text", Me, "ZonaSigpac", True))
        Me.txtZonaSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.txtZonaSigpac.Location = New System.Drawing.Point(203, 39)
        Me.txtZonaSigpac.Name = "txtZonaSigpac"
        Me.txtZonaSigpac.Size = New System.Drawing.Size(60, 21)
        Me.txtZonaSigpac.TabIndex = 12
        '
        'txtRecintoSigpac
        '
        Me.TryDataBinding(Me.txtRecintoSigpac, New System.Windows.Forms.Binding("Text", Me, "RecintoSigpac", True))
        Me.txtRecintoSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.txtRecintoSigpac.Location = New System.Drawing.Point(395, 39)
        Me.txtRecintoSigpac.Name = "txtRecintoSigpac"
        Me.txtRecintoSigpac.Size = New System.Drawing.Size(60, 21)
        Me.txtRecintoSigpac.TabIndex = 15
        '
        'lblRecintoSigpac
        '
        Me.lblRecintoSigpac.Location = New System.Drawing.Point(395, 22)
        Me.lblRecintoSigpac.Name = "lblRecintoSigpac"
        Me.lblRecintoSigpac.Size = New System.Drawing.Size(49, 13)
        Me.lblRecintoSigpac.TabIndex = 120
        Me.lblRecintoSigpac.Text = "Recinto"
        '
        'NtbLongitud
        '
        Me.TryDataBinding(Me.NtbLongitud, New System.Windows.Forms.Binding("Value", Me, "Longitud", True))
        Me.NtbLongitud.DecimalDigits = 5
        Me.NtbLongitud.DisabledBackColor = System.Drawing.Color.White
        Me.NtbLongitud.Location = New System.Drawing.Point(395, 89)
        Me.NtbLongitud.Name = "NtbLongitud"
        Me.NtbLongitud.Size = New System.Drawing.Size(60, 21)
        Me.NtbLongitud.TabIndex = 18
        '
        'advIDMunicipioSigpac
        '
        Me.TryDataBinding(Me.advIDMunicipioSigpac, New System.Windows.Forms.Binding("Value", Me, "IDMunicipioSigpac", True))
        Me.advIDMunicipioSigpac.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMunicipioSigpac.EntityName = "BdgMunicipioSigpac"
        Me.advIDMunicipioSigpac.Location = New System.Drawing.Point(75, 38)
        Me.advIDMunicipioSigpac.Name = "advIDMunicipioSigpac"
        Me.advIDMunicipioSigpac.PrimaryDataFields = "IDMunicipioSigpac;IDProvinciaSigpac"
        Me.advIDMunicipioSigpac.SecondaryDataFields = "IDMunicipioSigpac;IDProvinciaSigpac"
        Me.advIDMunicipioSigpac.Size = New System.Drawing.Size(60, 23)
        Me.advIDMunicipioSigpac.TabIndex = 10
        Me.advIDMunicipioSigpac.ViewName = "tbBdgMaestroMunicipioSigpac"
        '
        'LblLongitud
        '
        Me.LblLongitud.Location = New System.Drawing.Point(331, 93)
        Me.LblLongitud.Name = "LblLongitud"
        Me.LblLongitud.Size = New System.Drawing.Size(55, 13)
        Me.LblLongitud.TabIndex = 80
        Me.LblLongitud.Text = "Longitud"
        '
        'NtbLatitud
        '
        Me.TryDataBinding(Me.NtbLatitud, New System.Windows.Forms.Binding("Value", Me, "Latitud", True))
        Me.NtbLatitud.DecimalDigits = 5
        Me.NtbLatitud.DisabledBackColor = System.Drawing.Color.White
        Me.NtbLatitud.Location = New System.Drawing.Point(267, 89)
        Me.NtbLatitud.Name = "NtbLatitud"
        Me.NtbLatitud.Size = New System.Drawing.Size(60, 21)
        Me.NtbLatitud.TabIndex = 17
        '
        'LblLatitud
        '
        Me.LblLatitud.Location = New System.Drawing.Point(203, 93)
        Me.LblLatitud.Name = "LblLatitud"
        Me.LblLatitud.Size = New System.Drawing.Size(45, 13)
        Me.LblLatitud.TabIndex = 78
        Me.LblLatitud.Text = "Latitud"
        '
        'ulbDescMunicipioSigpac
        '
        Me.TryDataBinding(Me.ulbDescMunicipioSigpac, New System.Windows.Forms.Binding("Text", Me.advIDMunicipioSigpac, "DescMunicipioSigpac", True))
        Me.ulbDescMunicipioSigpac.Location = New System.Drawing.Point(203, 64)
        Me.ulbDescMunicipioSigpac.Name = "ulbDescMunicipioSigpac"
        Me.ulbDescMunicipioSigpac.Size = New System.Drawing.Size(252, 21)
        Me.ulbDescMunicipioSigpac.TabIndex = 91
        '
        'lblIDMunicipioSigpac
        '
        Me.lblIDMunicipioSigpac.Location = New System.Drawing.Point(75, 22)
        Me.lblIDMunicipioSigpac.Name = "lblIDMunicipioSigpac"
        Me.lblIDMunicipioSigpac.Size = New System.Drawing.Size(59, 13)
        Me.lblIDMunicipioSigpac.TabIndex = 90
        Me.lblIDMunicipioSigpac.Text = "Municipio"
        '
        'txtParcela
        '
        Me.TryDataBinding(Me.txtParcela, New System.Windows.Forms.Binding("Text", Me, "Parcela", True))
        Me.txtParcela.DisabledBackColor = System.Drawing.Color.White
        Me.txtParcela.Location = New System.Drawing.Point(331, 39)
        Me.txtParcela.Name = "txtParcela"
        Me.txtParcela.Size = New System.Drawing.Size(60, 21)
        Me.txtParcela.TabIndex = 14
        '
        'lblPoligono
        '
        Me.lblPoligono.Location = New System.Drawing.Point(267, 22)
        Me.lblPoligono.Name = "lblPoligono"
        Me.lblPoligono.Size = New System.Drawing.Size(55, 13)
        Me.lblPoligono.TabIndex = 118
        Me.lblPoligono.Text = "Polígono"
        '
        'lblParcela
        '
        Me.lblParcela.Location = New System.Drawing.Point(331, 22)
        Me.lblParcela.Name = "lblParcela"
        Me.lblParcela.Size = New System.Drawing.Size(49, 13)
        Me.lblParcela.TabIndex = 117
        Me.lblParcela.Text = "Parcela"
        '
        'txtPoligono
        '
        Me.TryDataBinding(Me.txtPoligono, New System.Windows.Forms.Binding("Text", Me, "Poligono", True))
        Me.txtPoligono.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoligono.Location = New System.Drawing.Point(267, 39)
        Me.txtPoligono.Name = "txtPoligono"
        Me.txtPoligono.Size = New System.Drawing.Size(60, 21)
        Me.txtPoligono.TabIndex = 13
        '
        'frameVendimia
        '
        Me.frameVendimia.Controls.Add(Me.lblcFWIMUNICIPIO)
        Me.frameVendimia.Controls.Add(Me.lblFWIMUNICIPIO)
        Me.frameVendimia.Controls.Add(Me.FWIMUNICIPIO)
        Me.frameVendimia.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameVendimia.Location = New System.Drawing.Point(0, 115)
        Me.frameVendimia.Name = "frameVendimia"
        Me.frameVendimia.Size = New System.Drawing.Size(686, 45)
        Me.frameVendimia.TabIndex = 3
        Me.frameVendimia.TabStop = False
        Me.frameVendimia.Text = "Vendimia"
        '
        'lblcFWIMUNICIPIO
        '
        Me.TryDataBinding(Me.lblcFWIMUNICIPIO, New System.Windows.Forms.Binding("Text", Me.FWIMUNICIPIO, "DescMunicipio", True))
        Me.lblcFWIMUNICIPIO.Location = New System.Drawing.Point(163, 15)
        Me.lblcFWIMUNICIPIO.Name = "lblcFWIMUNICIPIO"
        Me.lblcFWIMUNICIPIO.Size = New System.Drawing.Size(160, 21)
        Me.lblcFWIMUNICIPIO.TabIndex = 91
        '
        'lblFWIMUNICIPIO
        '
        Me.lblFWIMUNICIPIO.Location = New System.Drawing.Point(8, 18)
        Me.lblFWIMUNICIPIO.Name = "lblFWIMUNICIPIO"
        Me.lblFWIMUNICIPIO.Size = New System.Drawing.Size(59, 13)
        Me.lblFWIMUNICIPIO.TabIndex = 90
        Me.lblFWIMUNICIPIO.Text = "Municipio"
        '
        'FWIMUNICIPIO
        '
        Me.TryDataBinding(Me.FWIMUNICIPIO, New System.Windows.Forms.Binding("Value", Me, "IDMunicipio", True))
        Me.FWIMUNICIPIO.DisabledBackColor = System.Drawing.Color.White
        Me.FWIMUNICIPIO.EntityName = "BdgMunicipio"
        Me.FWIMUNICIPIO.Location = New System.Drawing.Point(96, 14)
        Me.FWIMUNICIPIO.Name = "FWIMUNICIPIO"
        Me.FWIMUNICIPIO.PrimaryDataFields = "IDMunicipio"
        Me.FWIMUNICIPIO.SecondaryDataFields = "IDMunicipio"
        Me.FWIMUNICIPIO.Size = New System.Drawing.Size(61, 23)
        Me.FWIMUNICIPIO.TabIndex = 8
        '
        'frameClasificacion
        '
        Me.frameClasificacion.Controls.Add(Me.ulbZonaFinca)
        Me.frameClasificacion.Controls.Add(Me.lblZona)
        Me.frameClasificacion.Controls.Add(Me.advZonaFinca)
        Me.frameClasificacion.Controls.Add(Me.ulbExplotacion)
        Me.frameClasificacion.Controls.Add(Me.lblExplotacion)
        Me.frameClasificacion.Controls.Add(Me.FwIDFincaPadre)
        Me.frameClasificacion.Controls.Add(Me.lblcFwIExplotacion)
        Me.frameClasificacion.Controls.Add(Me.lblFwIFincaPadre)
        Me.frameClasificacion.Controls.Add(Me.FwIPropietario)
        Me.frameClasificacion.Controls.Add(Me.lblcFwIPropietario)
        Me.frameClasificacion.Controls.Add(Me.lblFwIPropietario)
        Me.frameClasificacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameClasificacion.Location = New System.Drawing.Point(0, 43)
        Me.frameClasificacion.Name = "frameClasificacion"
        Me.frameClasificacion.Size = New System.Drawing.Size(686, 72)
        Me.frameClasificacion.TabIndex = 2
        Me.frameClasificacion.TabStop = False
        Me.frameClasificacion.Text = "Clasificación"
        '
        'ulbZonaFinca
        '
        Me.TryDataBinding(Me.ulbZonaFinca, New System.Windows.Forms.Binding("Text", Me.advZonaFinca, "DescZonaFinca", True))
        Me.ulbZonaFinca.Location = New System.Drawing.Point(163, 17)
        Me.ulbZonaFinca.Name = "ulbZonaFinca"
        Me.ulbZonaFinca.Size = New System.Drawing.Size(160, 19)
        Me.ulbZonaFinca.TabIndex = 148
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(8, 20)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 147
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.TryDataBinding(Me.advZonaFinca, New System.Windows.Forms.Binding("Value", Me, "IDZonaFinca", True))
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.DisplayField = "IDZonaFinca"
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(96, 15)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(61, 23)
        Me.advZonaFinca.TabIndex = 6
        Me.advZonaFinca.ViewName = "advBdgZonaFinca"
        '
        'ulbExplotacion
        '
        Me.TryDataBinding(Me.ulbExplotacion, New System.Windows.Forms.Binding("Text", Me.advZonaFinca, "DescExplotacionFinca", True))
        Me.ulbExplotacion.Location = New System.Drawing.Point(440, 17)
        Me.ulbExplotacion.Name = "ulbExplotacion"
        Me.ulbExplotacion.Size = New System.Drawing.Size(232, 19)
        Me.ulbExplotacion.TabIndex = 150
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(328, 20)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacion.TabIndex = 149
        Me.lblExplotacion.Text = "Explotación"
        '
        'FwIDFincaPadre
        '
        Me.TryDataBinding(Me.FwIDFincaPadre, New System.Windows.Forms.Binding("Value", Me, "IDFincaPadre", True))
        Me.FwIDFincaPadre.DisabledBackColor = System.Drawing.Color.White
        Me.FwIDFincaPadre.DisplayField = "CFinca"
        Me.FwIDFincaPadre.EntityName = "BdgFinca"
        Me.FwIDFincaPadre.Location = New System.Drawing.Point(96, 41)
        Me.FwIDFincaPadre.Name = "FwIDFincaPadre"
        Me.FwIDFincaPadre.PrimaryDataFields = "IDFincaPadre"
        Me.FwIDFincaPadre.SecondaryDataFields = "IDFinca"
        Me.FwIDFincaPadre.Size = New System.Drawing.Size(61, 23)
        Me.FwIDFincaPadre.TabIndex = 7
        Me.FwIDFincaPadre.ViewName = "tbBdgFinca"
        '
        'lblcFwIExplotacion
        '
        Me.TryDataBinding(Me.lblcFwIExplotacion, New System.Windows.Forms.Binding("Text", Me.FwIDFincaPadre, "DescFinca", True))
        Me.lblcFwIExplotacion.Location = New System.Drawing.Point(163, 43)
        Me.lblcFwIExplotacion.Name = "lblcFwIExplotacion"
        Me.lblcFwIExplotacion.Size = New System.Drawing.Size(160, 19)
        Me.lblcFwIExplotacion.TabIndex = 88
        '
        'lblFwIFincaPadre
        '
        Me.lblFwIFincaPadre.Location = New System.Drawing.Point(8, 46)
        Me.lblFwIFincaPadre.Name = "lblFwIFincaPadre"
        Me.lblFwIFincaPadre.Size = New System.Drawing.Size(73, 13)
        Me.lblFwIFincaPadre.TabIndex = 86
        Me.lblFwIFincaPadre.Text = "Finca Padre"
        '
        'FwIPropietario
        '
        Me.TryDataBinding(Me.FwIPropietario, New System.Windows.Forms.Binding("Text", Me, "IDpropietario", True))
        Me.FwIPropietario.DisabledBackColor = System.Drawing.Color.White
        Me.FwIPropietario.EntityName = "Proveedor"
        Me.FwIPropietario.Location = New System.Drawing.Point(440, 41)
        Me.FwIPropietario.Name = "FwIPropietario"
        Me.FwIPropietario.PrimaryDataFields = "IDpropietario"
        Me.FwIPropietario.SecondaryDataFields = "IDProveedor"
        Me.FwIPropietario.Size = New System.Drawing.Size(61, 23)
        Me.FwIPropietario.TabIndex = 8
        Me.FwIPropietario.ViewName = "tbMaestroProveedor"
        '
        'lblcFwIPropietario
        '
        Me.TryDataBinding(Me.lblcFwIPropietario, New System.Windows.Forms.Binding("Text", Me.FwIPropietario, "DescProveedor", True))
        Me.lblcFwIPropietario.Location = New System.Drawing.Point(512, 42)
        Me.lblcFwIPropietario.Name = "lblcFwIPropietario"
        Me.lblcFwIPropietario.Size = New System.Drawing.Size(160, 21)
        Me.lblcFwIPropietario.TabIndex = 109
        '
        'lblFwIPropietario
        '
        Me.lblFwIPropietario.Location = New System.Drawing.Point(328, 46)
        Me.lblFwIPropietario.Name = "lblFwIPropietario"
        Me.lblFwIPropietario.Size = New System.Drawing.Size(69, 13)
        Me.lblFwIPropietario.TabIndex = 108
        Me.lblFwIPropietario.Text = "Propietario"
        '
        'frameGeneral
        '
        Me.frameGeneral.Controls.Add(Me.chkFincaSigpac)
        Me.frameGeneral.Controls.Add(Me.chkFincaTrabajo)
        Me.frameGeneral.Controls.Add(Me.FwIFecAlta)
        Me.frameGeneral.Controls.Add(Me.lblFwIFecAlta)
        Me.frameGeneral.Controls.Add(Me.fwiIActiva)
        Me.frameGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameGeneral.Location = New System.Drawing.Point(0, 0)
        Me.frameGeneral.Name = "frameGeneral"
        Me.frameGeneral.Size = New System.Drawing.Size(686, 43)
        Me.frameGeneral.TabIndex = 1
        Me.frameGeneral.TabStop = False
        Me.frameGeneral.Text = "General"
        '
        'chkFincaSigpac
        '
        Me.TryDataBinding(Me.chkFincaSigpac, New System.Windows.Forms.Binding("BindableValue", Me, "FincaSigpac", True))
        Me.chkFincaSigpac.Location = New System.Drawing.Point(381, 12)
        Me.chkFincaSigpac.Name = "chkFincaSigpac"
        Me.chkFincaSigpac.Size = New System.Drawing.Size(126, 23)
        Me.chkFincaSigpac.TabIndex = 4
        Me.chkFincaSigpac.Text = "Finca Sigpac"
        '
        'chkFincaTrabajo
        '
        Me.TryDataBinding(Me.chkFincaTrabajo, New System.Windows.Forms.Binding("BindableValue", Me, "FincaTrabajo", True))
        Me.chkFincaTrabajo.Location = New System.Drawing.Point(219, 12)
        Me.chkFincaTrabajo.Name = "chkFincaTrabajo"
        Me.chkFincaTrabajo.Size = New System.Drawing.Size(126, 23)
        Me.chkFincaTrabajo.TabIndex = 3
        Me.chkFincaTrabajo.Text = "Finca de Trabajo"
        '
        'FwIFecAlta
        '
        Me.TryDataBinding(Me.FwIFecAlta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAlta", True))
        Me.FwIFecAlta.DisabledBackColor = System.Drawing.Color.White
        Me.FwIFecAlta.Location = New System.Drawing.Point(96, 14)
        Me.FwIFecAlta.Name = "FwIFecAlta"
        Me.FwIFecAlta.Size = New System.Drawing.Size(88, 21)
        Me.FwIFecAlta.TabIndex = 2
        '
        'lblFwIFecAlta
        '
        Me.lblFwIFecAlta.Location = New System.Drawing.Point(8, 18)
        Me.lblFwIFecAlta.Name = "lblFwIFecAlta"
        Me.lblFwIFecAlta.Size = New System.Drawing.Size(66, 13)
        Me.lblFwIFecAlta.TabIndex = 76
        Me.lblFwIFecAlta.Text = "Fecha Alta"
        '
        'fwiIActiva
        '
        Me.TryDataBinding(Me.fwiIActiva, New System.Windows.Forms.Binding("BindableValue", Me, "Activo", True))
        Me.fwiIActiva.Location = New System.Drawing.Point(557, 12)
        Me.fwiIActiva.Name = "fwiIActiva"
        Me.fwiIActiva.Size = New System.Drawing.Size(126, 23)
        Me.fwiIActiva.TabIndex = 5
        Me.fwiIActiva.Text = "Activa"
        '
        'tbpFincasSigpacTrabajo
        '
        Me.tbpFincasSigpacTrabajo.Controls.Add(Me.SplitContainerArbol)
        Me.tbpFincasSigpacTrabajo.Key = "FincasSigpacTrabajo"
        Me.tbpFincasSigpacTrabajo.Location = New System.Drawing.Point(1, 21)
        Me.tbpFincasSigpacTrabajo.Name = "tbpFincasSigpacTrabajo"
        Me.tbpFincasSigpacTrabajo.Size = New System.Drawing.Size(686, 495)
        Me.tbpFincasSigpacTrabajo.TabStop = True
        Me.tbpFincasSigpacTrabajo.Text = "Fincas Sigpac y de Trabajo"
        '
        'SplitContainerArbol
        '
        Me.SplitContainerArbol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerArbol.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerArbol.Name = "SplitContainerArbol"
        Me.SplitContainerArbol.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerArbol.Panel1
        '
        Me.SplitContainerArbol.Panel1.Controls.Add(Me.frameArbol)
        '
        'SplitContainerArbol.Panel2
        '
        Me.SplitContainerArbol.Panel2.Controls.Add(Me.SplitContainerFincasSigPacTrabajo)
        Me.SplitContainerArbol.Size = New System.Drawing.Size(686, 495)
        Me.SplitContainerArbol.SplitterDistance = 328
        Me.SplitContainerArbol.TabIndex = 39
        '
        'frameArbol
        '
        Me.frameArbol.Controls.Add(Me.tvwEstructura)
        Me.frameArbol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameArbol.Location = New System.Drawing.Point(0, 0)
        Me.frameArbol.Name = "frameArbol"
        Me.frameArbol.Size = New System.Drawing.Size(686, 328)
        Me.frameArbol.TabIndex = 169
        Me.frameArbol.TabStop = False
        Me.frameArbol.Text = "Arbol"
        '
        'tvwEstructura
        '
        Me.UiCommandManager1.SetContextMenu(Me.tvwEstructura, Me.MenuEstructura)
        Me.tvwEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwEstructura.ImageIndex = 0
        Me.tvwEstructura.ImageList = Me.ImageList1
        Me.tvwEstructura.Location = New System.Drawing.Point(3, 17)
        Me.tvwEstructura.Name = "tvwEstructura"
        Me.tvwEstructura.SelectedImageIndex = 0
        Me.tvwEstructura.Size = New System.Drawing.Size(680, 308)
        Me.tvwEstructura.TabIndex = 168
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "photo_scenery.ico")
        Me.ImageList1.Images.SetKeyName(1, "xProyectos.ico")
        Me.ImageList1.Images.SetKeyName(2, "arrow_right_green.ico")
        Me.ImageList1.Images.SetKeyName(3, "xElementosAmort.ico")
        Me.ImageList1.Images.SetKeyName(4, "component_new.ico")
        Me.ImageList1.Images.SetKeyName(5, "component_green.ico")
        '
        'SplitContainerFincasSigPacTrabajo
        '
        Me.SplitContainerFincasSigPacTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerFincasSigPacTrabajo.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerFincasSigPacTrabajo.Name = "SplitContainerFincasSigPacTrabajo"
        '
        'SplitContainerFincasSigPacTrabajo.Panel1
        '
        Me.SplitContainerFincasSigPacTrabajo.Panel1.Controls.Add(Me.frameFincasSigpac)
        '
        'SplitContainerFincasSigPacTrabajo.Panel2
        '
        Me.SplitContainerFincasSigPacTrabajo.Panel2.Controls.Add(Me.frameFincasTrabajo)
        Me.SplitContainerFincasSigPacTrabajo.Size = New System.Drawing.Size(686, 163)
        Me.SplitContainerFincasSigPacTrabajo.SplitterDistance = 338
        Me.SplitContainerFincasSigPacTrabajo.TabIndex = 38
        '
        'frameFincasSigpac
        '
        Me.frameFincasSigpac.Controls.Add(Me.grdFincaSigpac)
        Me.frameFincasSigpac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameFincasSigpac.Location = New System.Drawing.Point(0, 0)
        Me.frameFincasSigpac.Name = "frameFincasSigpac"
        Me.frameFincasSigpac.Size = New System.Drawing.Size(338, 163)
        Me.frameFincasSigpac.TabIndex = 38
        Me.frameFincasSigpac.TabStop = False
        Me.frameFincasSigpac.Text = "Fincas Sigpac"
        '
        'grdFincaSigpac
        '
        Me.grdFincaSigpac.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFincaSigpac"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}), "")})
        grdFincaSigpac_DesignTimeLayout.LayoutString = resources.GetString("grdFincaSigpac_DesignTimeLayout.LayoutString")
        Me.grdFincaSigpac.DesignTimeLayout = grdFincaSigpac_DesignTimeLayout
        Me.grdFincaSigpac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFincaSigpac.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdFincaSigpac.EntityName = "BdgFincaSigpac"
        Me.grdFincaSigpac.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdFincaSigpac.Location = New System.Drawing.Point(3, 17)
        Me.grdFincaSigpac.Name = "grdFincaSigpac"
        Me.grdFincaSigpac.PrimaryDataFields = "IDFinca"
        Me.grdFincaSigpac.SecondaryDataFields = "IDFincaTrabajo"
        Me.grdFincaSigpac.Size = New System.Drawing.Size(332, 143)
        Me.grdFincaSigpac.TabIndex = 37
        Me.grdFincaSigpac.ViewName = "frmBdgFincaSigpac"
        '
        'frameFincasTrabajo
        '
        Me.frameFincasTrabajo.Controls.Add(Me.grdFincaTrabajo)
        Me.frameFincasTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameFincasTrabajo.Location = New System.Drawing.Point(0, 0)
        Me.frameFincasTrabajo.Name = "frameFincasTrabajo"
        Me.frameFincasTrabajo.Size = New System.Drawing.Size(344, 163)
        Me.frameFincasTrabajo.TabIndex = 40
        Me.frameFincasTrabajo.TabStop = False
        Me.frameFincasTrabajo.Text = "Fincas de Trabajo"
        '
        'grdFincaTrabajo
        '
        Me.grdFincaTrabajo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFincaTrabajo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}), "")})
        grdFincaTrabajo_DesignTimeLayout.LayoutString = resources.GetString("grdFincaTrabajo_DesignTimeLayout.LayoutString")
        Me.grdFincaTrabajo.DesignTimeLayout = grdFincaTrabajo_DesignTimeLayout
        Me.grdFincaTrabajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFincaTrabajo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdFincaTrabajo.EntityName = "BdgFincaSigpac"
        Me.grdFincaTrabajo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdFincaTrabajo.Location = New System.Drawing.Point(3, 17)
        Me.grdFincaTrabajo.Name = "grdFincaTrabajo"
        Me.grdFincaTrabajo.PrimaryDataFields = "IDFinca"
        Me.grdFincaTrabajo.SecondaryDataFields = "IDFincaSigpac"
        Me.grdFincaTrabajo.Size = New System.Drawing.Size(338, 143)
        Me.grdFincaTrabajo.TabIndex = 39
        Me.grdFincaTrabajo.ViewName = "frmBdgFincaTrabajo"
        '
        'tbpObras
        '
        Me.tbpObras.Controls.Add(Me.frameInversion)
        Me.tbpObras.Controls.Add(Me.frameObraCampana)
        Me.tbpObras.Controls.Add(Me.frameObraInversion)
        Me.tbpObras.Key = "Obras"
        Me.tbpObras.Location = New System.Drawing.Point(1, 21)
        Me.tbpObras.Name = "tbpObras"
        Me.tbpObras.Size = New System.Drawing.Size(686, 495)
        Me.tbpObras.TabStop = True
        Me.tbpObras.Text = "Obras"
        '
        'frameInversion
        '
        Me.frameInversion.Controls.Add(Me.grdFincaInversion)
        Me.frameInversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameInversion.Location = New System.Drawing.Point(0, 244)
        Me.frameInversion.Name = "frameInversion"
        Me.frameInversion.Size = New System.Drawing.Size(686, 251)
        Me.frameInversion.TabIndex = 78
        Me.frameInversion.TabStop = False
        Me.frameInversion.Text = "Periodos de Inversión"
        '
        'grdFincaInversion
        '
        Me.grdFincaInversion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFincaTrabajo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}), "")})
        grdFincaInversion_DesignTimeLayout.LayoutString = resources.GetString("grdFincaInversion_DesignTimeLayout.LayoutString")
        Me.grdFincaInversion.DesignTimeLayout = grdFincaInversion_DesignTimeLayout
        Me.grdFincaInversion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFincaInversion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdFincaInversion.EntityName = "BdgFincaInversion"
        Me.grdFincaInversion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdFincaInversion.Location = New System.Drawing.Point(3, 17)
        Me.grdFincaInversion.Name = "grdFincaInversion"
        Me.grdFincaInversion.PrimaryDataFields = "IDFinca"
        Me.grdFincaInversion.SecondaryDataFields = "IDFinca"
        Me.grdFincaInversion.Size = New System.Drawing.Size(680, 231)
        Me.grdFincaInversion.TabIndex = 40
        Me.grdFincaInversion.ViewName = "frmBdgFincaInversion"
        '
        'frameObraCampana
        '
        Me.frameObraCampana.Controls.Add(Me.ulbDescTipoObra1)
        Me.frameObraCampana.Controls.Add(Me.advIDTipoObra1)
        Me.frameObraCampana.Controls.Add(Me.txtTotalObraRealC)
        Me.frameObraCampana.Controls.Add(Me.txtTotalObraFacturadoC)
        Me.frameObraCampana.Controls.Add(Me.txtTotalObraPresupVtaC)
        Me.frameObraCampana.Controls.Add(Me.txtTotalObraPresupC)
        Me.frameObraCampana.Controls.Add(Me.cmbEstadoC)
        Me.frameObraCampana.Controls.Add(Me.cmbEstadoFacturaC)
        Me.frameObraCampana.Controls.Add(Me.clbFechaFinC)
        Me.frameObraCampana.Controls.Add(Me.clbFechaInicioC)
        Me.frameObraCampana.Controls.Add(Me.Label8)
        Me.frameObraCampana.Controls.Add(Me.Label9)
        Me.frameObraCampana.Controls.Add(Me.Label11)
        Me.frameObraCampana.Controls.Add(Me.Label12)
        Me.frameObraCampana.Controls.Add(Me.Label13)
        Me.frameObraCampana.Controls.Add(Me.Label14)
        Me.frameObraCampana.Controls.Add(Me.lblIDObraCampaña)
        Me.frameObraCampana.Controls.Add(Me.advIDObraCampaña)
        Me.frameObraCampana.Controls.Add(Me.ulbDescObra1)
        Me.frameObraCampana.Controls.Add(Me.Label15)
        Me.frameObraCampana.Controls.Add(Me.Label16)
        Me.frameObraCampana.Controls.Add(Me.Label17)
        Me.frameObraCampana.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameObraCampana.Location = New System.Drawing.Point(0, 121)
        Me.frameObraCampana.Name = "frameObraCampana"
        Me.frameObraCampana.Size = New System.Drawing.Size(686, 123)
        Me.frameObraCampana.TabIndex = 77
        Me.frameObraCampana.TabStop = False
        Me.frameObraCampana.Text = "Obra de Campaña"
        '
        'ulbDescTipoObra1
        '
        Me.TryDataBinding(Me.ulbDescTipoObra1, New System.Windows.Forms.Binding("Text", Me.advIDTipoObra1, "DescTipoObra", True))
        Me.ulbDescTipoObra1.Location = New System.Drawing.Point(192, 92)
        Me.ulbDescTipoObra1.Name = "ulbDescTipoObra1"
        Me.ulbDescTipoObra1.Size = New System.Drawing.Size(232, 23)
        Me.ulbDescTipoObra1.TabIndex = 43
        '
        'advIDTipoObra1
        '
        Me.TryDataBinding(Me.advIDTipoObra1, New System.Windows.Forms.Binding("Text", Me.advIDObraCampaña, "IDTipoObra", True))
        Me.advIDTipoObra1.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoObra1.Enabled = False
        Me.advIDTipoObra1.EntityName = "ObraTipo"
        Me.advIDTipoObra1.Location = New System.Drawing.Point(88, 92)
        Me.advIDTipoObra1.Name = "advIDTipoObra1"
        Me.advIDTipoObra1.PrimaryDataFields = "IDTipoObra"
        Me.advIDTipoObra1.SecondaryDataFields = "IDTipoObra"
        Me.advIDTipoObra1.Size = New System.Drawing.Size(96, 23)
        Me.advIDTipoObra1.TabIndex = 81
        '
        'txtTotalObraRealC
        '
        Me.txtTotalObraRealC.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraRealC.Enabled = False
        Me.txtTotalObraRealC.Location = New System.Drawing.Point(568, 68)
        Me.txtTotalObraRealC.Name = "txtTotalObraRealC"
        Me.txtTotalObraRealC.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraRealC.TabIndex = 40
        '
        'txtTotalObraFacturadoC
        '
        Me.txtTotalObraFacturadoC.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraFacturadoC.Enabled = False
        Me.txtTotalObraFacturadoC.Location = New System.Drawing.Point(568, 93)
        Me.txtTotalObraFacturadoC.Name = "txtTotalObraFacturadoC"
        Me.txtTotalObraFacturadoC.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraFacturadoC.TabIndex = 39
        '
        'txtTotalObraPresupVtaC
        '
        Me.txtTotalObraPresupVtaC.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraPresupVtaC.Enabled = False
        Me.txtTotalObraPresupVtaC.Location = New System.Drawing.Point(568, 44)
        Me.txtTotalObraPresupVtaC.Name = "txtTotalObraPresupVtaC"
        Me.txtTotalObraPresupVtaC.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraPresupVtaC.TabIndex = 38
        '
        'txtTotalObraPresupC
        '
        Me.txtTotalObraPresupC.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraPresupC.Enabled = False
        Me.txtTotalObraPresupC.Location = New System.Drawing.Point(568, 19)
        Me.txtTotalObraPresupC.Name = "txtTotalObraPresupC"
        Me.txtTotalObraPresupC.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraPresupC.TabIndex = 37
        '
        'cmbEstadoC
        '
        Me.TryDataBinding(Me.cmbEstadoC, New System.Windows.Forms.Binding("Value", Me.advIDObraCampaña, "Estado", True))
        cmbEstadoC_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoC_DesignTimeLayout.LayoutString")
        Me.cmbEstadoC.DesignTimeLayout = cmbEstadoC_DesignTimeLayout
        Me.cmbEstadoC.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoC.Location = New System.Drawing.Point(320, 44)
        Me.cmbEstadoC.Name = "cmbEstadoC"
        Me.cmbEstadoC.ReadOnly = True
        Me.cmbEstadoC.SelectedIndex = -1
        Me.cmbEstadoC.SelectedItem = Nothing
        Me.cmbEstadoC.Size = New System.Drawing.Size(104, 21)
        Me.cmbEstadoC.TabIndex = 82
        '
        'cmbEstadoFacturaC
        '
        Me.TryDataBinding(Me.cmbEstadoFacturaC, New System.Windows.Forms.Binding("Value", Me.advIDObraCampaña, "EstadoFactura", True))
        cmbEstadoFacturaC_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoFacturaC_DesignTimeLayout.LayoutString")
        Me.cmbEstadoFacturaC.DesignTimeLayout = cmbEstadoFacturaC_DesignTimeLayout
        Me.cmbEstadoFacturaC.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoFacturaC.Location = New System.Drawing.Point(320, 68)
        Me.cmbEstadoFacturaC.Name = "cmbEstadoFacturaC"
        Me.cmbEstadoFacturaC.ReadOnly = True
        Me.cmbEstadoFacturaC.SelectedIndex = -1
        Me.cmbEstadoFacturaC.SelectedItem = Nothing
        Me.cmbEstadoFacturaC.Size = New System.Drawing.Size(104, 21)
        Me.cmbEstadoFacturaC.TabIndex = 83
        '
        'clbFechaFinC
        '
        Me.TryDataBinding(Me.clbFechaFinC, New System.Windows.Forms.Binding("BindableValue", Me.advIDObraCampaña, "FechaFin", True))
        Me.clbFechaFinC.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFinC.Location = New System.Drawing.Point(88, 68)
        Me.clbFechaFinC.Name = "clbFechaFinC"
        Me.clbFechaFinC.ReadOnly = True
        Me.clbFechaFinC.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaFinC.TabIndex = 80
        '
        'clbFechaInicioC
        '
        Me.TryDataBinding(Me.clbFechaInicioC, New System.Windows.Forms.Binding("BindableValue", Me.advIDObraCampaña, "FechaInicio", True))
        Me.clbFechaInicioC.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicioC.Location = New System.Drawing.Point(88, 44)
        Me.clbFechaInicioC.Name = "clbFechaInicioC"
        Me.clbFechaInicioC.ReadOnly = True
        Me.clbFechaInicioC.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaInicioC.TabIndex = 79
        Me.clbFechaInicioC.Tag = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "F. Inicio"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "F. Fin"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(192, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Estado"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(16, 97)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Tipo Obra"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(192, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(90, 13)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Estado Factura"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(448, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Imp. Facturado"
        '
        'lblIDObraCampaña
        '
        Me.lblIDObraCampaña.Location = New System.Drawing.Point(16, 23)
        Me.lblIDObraCampaña.Name = "lblIDObraCampaña"
        Me.lblIDObraCampaña.Size = New System.Drawing.Size(35, 13)
        Me.lblIDObraCampaña.TabIndex = 3
        Me.lblIDObraCampaña.Text = "Obra"
        '
        'advIDObraCampaña
        '
        Me.TryDataBinding(Me.advIDObraCampaña, New System.Windows.Forms.Binding("Value", Me, "IDObraCampaña", True))
        Me.advIDObraCampaña.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObraCampaña.DisplayField = "NObra"
        Me.advIDObraCampaña.EntityName = "ObraCabecera"
        Me.advIDObraCampaña.Location = New System.Drawing.Point(88, 18)
        Me.advIDObraCampaña.Name = "advIDObraCampaña"
        Me.advIDObraCampaña.PrimaryDataFields = "IDObraCampaña"
        Me.advIDObraCampaña.SecondaryDataFields = "IDObra"
        Me.advIDObraCampaña.Size = New System.Drawing.Size(96, 23)
        Me.advIDObraCampaña.TabIndex = 78
        Me.advIDObraCampaña.ViewName = "frmMntoObras"
        '
        'ulbDescObra1
        '
        Me.TryDataBinding(Me.ulbDescObra1, New System.Windows.Forms.Binding("Text", Me.advIDObraCampaña, "DescObra", True))
        Me.ulbDescObra1.Location = New System.Drawing.Point(192, 19)
        Me.ulbDescObra1.Name = "ulbDescObra1"
        Me.ulbDescObra1.Size = New System.Drawing.Size(232, 21)
        Me.ulbDescObra1.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(448, 72)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(69, 13)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Coste Real"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(448, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Coste Previsto"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(448, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Imp. Venta Prev."
        '
        'frameObraInversion
        '
        Me.frameObraInversion.Controls.Add(Me.ulbDescTipoObra)
        Me.frameObraInversion.Controls.Add(Me.advIDTipoObra)
        Me.frameObraInversion.Controls.Add(Me.advIDObra1)
        Me.frameObraInversion.Controls.Add(Me.ulbDescObra)
        Me.frameObraInversion.Controls.Add(Me.Label4)
        Me.frameObraInversion.Controls.Add(Me.Label3)
        Me.frameObraInversion.Controls.Add(Me.lblFechaInicio)
        Me.frameObraInversion.Controls.Add(Me.clbFechaInicio)
        Me.frameObraInversion.Controls.Add(Me.lblFechaFin)
        Me.frameObraInversion.Controls.Add(Me.txtTotalObraPresupVta)
        Me.frameObraInversion.Controls.Add(Me.clbFechaFin)
        Me.frameObraInversion.Controls.Add(Me.lblIDObra1)
        Me.frameObraInversion.Controls.Add(Me.Label2)
        Me.frameObraInversion.Controls.Add(Me.lblEstado)
        Me.frameObraInversion.Controls.Add(Me.cmbEstado)
        Me.frameObraInversion.Controls.Add(Me.lblEstadoFactura)
        Me.frameObraInversion.Controls.Add(Me.txtTotalObraFacturado)
        Me.frameObraInversion.Controls.Add(Me.txtTotalObraPresup)
        Me.frameObraInversion.Controls.Add(Me.cmbEstadoFactura)
        Me.frameObraInversion.Controls.Add(Me.txtTotalObraReal)
        Me.frameObraInversion.Controls.Add(Me.Label5)
        Me.frameObraInversion.Controls.Add(Me.lblIDTipoObra)
        Me.frameObraInversion.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameObraInversion.Location = New System.Drawing.Point(0, 0)
        Me.frameObraInversion.Name = "frameObraInversion"
        Me.frameObraInversion.Size = New System.Drawing.Size(686, 121)
        Me.frameObraInversion.TabIndex = 70
        Me.frameObraInversion.TabStop = False
        Me.frameObraInversion.Text = "Obra de Inversión (Padre)"
        '
        'ulbDescTipoObra
        '
        Me.TryDataBinding(Me.ulbDescTipoObra, New System.Windows.Forms.Binding("Text", Me.advIDTipoObra, "DescTipoObra", True))
        Me.ulbDescTipoObra.Location = New System.Drawing.Point(192, 90)
        Me.ulbDescTipoObra.Name = "ulbDescTipoObra"
        Me.ulbDescTipoObra.Size = New System.Drawing.Size(232, 23)
        Me.ulbDescTipoObra.TabIndex = 27
        '
        'advIDTipoObra
        '
        Me.TryDataBinding(Me.advIDTipoObra, New System.Windows.Forms.Binding("Text", Me.advIDObra1, "IDTipoObra", True))
        Me.advIDTipoObra.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoObra.Enabled = False
        Me.advIDTipoObra.EntityName = "ObraTipo"
        Me.advIDTipoObra.Location = New System.Drawing.Point(88, 90)
        Me.advIDTipoObra.Name = "advIDTipoObra"
        Me.advIDTipoObra.PrimaryDataFields = "IDTipoObra"
        Me.advIDTipoObra.ReadOnly = True
        Me.advIDTipoObra.SecondaryDataFields = "IDTipoObra"
        Me.advIDTipoObra.Size = New System.Drawing.Size(96, 23)
        Me.advIDTipoObra.TabIndex = 74
        '
        'advIDObra1
        '
        Me.TryDataBinding(Me.advIDObra1, New System.Windows.Forms.Binding("Value", Me, "IDObra", True))
        Me.advIDObra1.DisabledBackColor = System.Drawing.Color.White
        Me.advIDObra1.DisplayField = "NObra"
        Me.advIDObra1.EntityName = "ObraCabecera"
        Me.advIDObra1.Location = New System.Drawing.Point(88, 16)
        Me.advIDObra1.Name = "advIDObra1"
        Me.advIDObra1.PrimaryDataFields = "IDObra"
        Me.advIDObra1.SecondaryDataFields = "IDObra"
        Me.advIDObra1.Size = New System.Drawing.Size(96, 23)
        Me.advIDObra1.TabIndex = 71
        Me.advIDObra1.ViewName = "frmMntoObras"
        '
        'ulbDescObra
        '
        Me.TryDataBinding(Me.ulbDescObra, New System.Windows.Forms.Binding("Text", Me.advIDObra1, "DescObra", True))
        Me.ulbDescObra.Location = New System.Drawing.Point(192, 17)
        Me.ulbDescObra.Name = "ulbDescObra"
        Me.ulbDescObra.Size = New System.Drawing.Size(232, 21)
        Me.ulbDescObra.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(448, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Coste Real"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(448, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Imp. Venta Prev."
        '
        'lblFechaInicio
        '
        Me.lblFechaInicio.Location = New System.Drawing.Point(16, 46)
        Me.lblFechaInicio.Name = "lblFechaInicio"
        Me.lblFechaInicio.Size = New System.Drawing.Size(50, 13)
        Me.lblFechaInicio.TabIndex = 6
        Me.lblFechaInicio.Text = "F. Inicio"
        '
        'clbFechaInicio
        '
        Me.TryDataBinding(Me.clbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me.advIDObra1, "FechaInicio", True))
        Me.clbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInicio.Location = New System.Drawing.Point(88, 42)
        Me.clbFechaInicio.Name = "clbFechaInicio"
        Me.clbFechaInicio.ReadOnly = True
        Me.clbFechaInicio.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaInicio.TabIndex = 72
        '
        'lblFechaFin
        '
        Me.lblFechaFin.Location = New System.Drawing.Point(16, 70)
        Me.lblFechaFin.Name = "lblFechaFin"
        Me.lblFechaFin.Size = New System.Drawing.Size(35, 13)
        Me.lblFechaFin.TabIndex = 8
        Me.lblFechaFin.Text = "F. Fin"
        '
        'txtTotalObraPresupVta
        '
        Me.txtTotalObraPresupVta.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraPresupVta.Enabled = False
        Me.txtTotalObraPresupVta.Location = New System.Drawing.Point(568, 42)
        Me.txtTotalObraPresupVta.Name = "txtTotalObraPresupVta"
        Me.txtTotalObraPresupVta.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraPresupVta.TabIndex = 17
        '
        'clbFechaFin
        '
        Me.TryDataBinding(Me.clbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me.advIDObra1, "FechaFin", True))
        Me.clbFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaFin.Location = New System.Drawing.Point(88, 66)
        Me.clbFechaFin.Name = "clbFechaFin"
        Me.clbFechaFin.ReadOnly = True
        Me.clbFechaFin.Size = New System.Drawing.Size(96, 21)
        Me.clbFechaFin.TabIndex = 73
        '
        'lblIDObra1
        '
        Me.lblIDObra1.Location = New System.Drawing.Point(16, 21)
        Me.lblIDObra1.Name = "lblIDObra1"
        Me.lblIDObra1.Size = New System.Drawing.Size(35, 13)
        Me.lblIDObra1.TabIndex = 0
        Me.lblIDObra1.Text = "Obra"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(448, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Coste Previsto"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(192, 46)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 12
        Me.lblEstado.Text = "Estado"
        '
        'cmbEstado
        '
        Me.TryDataBinding(Me.cmbEstado, New System.Windows.Forms.Binding("Value", Me.advIDObra1, "Estado", True))
        cmbEstado_DesignTimeLayout.LayoutString = resources.GetString("cmbEstado_DesignTimeLayout.LayoutString")
        Me.cmbEstado.DesignTimeLayout = cmbEstado_DesignTimeLayout
        Me.cmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstado.Location = New System.Drawing.Point(320, 42)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.ReadOnly = True
        Me.cmbEstado.SelectedIndex = -1
        Me.cmbEstado.SelectedItem = Nothing
        Me.cmbEstado.Size = New System.Drawing.Size(104, 21)
        Me.cmbEstado.TabIndex = 75
        '
        'lblEstadoFactura
        '
        Me.lblEstadoFactura.Location = New System.Drawing.Point(192, 70)
        Me.lblEstadoFactura.Name = "lblEstadoFactura"
        Me.lblEstadoFactura.Size = New System.Drawing.Size(90, 13)
        Me.lblEstadoFactura.TabIndex = 15
        Me.lblEstadoFactura.Text = "Estado Factura"
        '
        'txtTotalObraFacturado
        '
        Me.txtTotalObraFacturado.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraFacturado.Enabled = False
        Me.txtTotalObraFacturado.Location = New System.Drawing.Point(568, 91)
        Me.txtTotalObraFacturado.Name = "txtTotalObraFacturado"
        Me.txtTotalObraFacturado.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraFacturado.TabIndex = 24
        '
        'txtTotalObraPresup
        '
        Me.txtTotalObraPresup.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraPresup.Enabled = False
        Me.txtTotalObraPresup.Location = New System.Drawing.Point(568, 17)
        Me.txtTotalObraPresup.Name = "txtTotalObraPresup"
        Me.txtTotalObraPresup.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraPresup.TabIndex = 23
        '
        'cmbEstadoFactura
        '
        Me.TryDataBinding(Me.cmbEstadoFactura, New System.Windows.Forms.Binding("Value", Me.advIDObra1, "EstadoFactura", True))
        cmbEstadoFactura_DesignTimeLayout.LayoutString = resources.GetString("cmbEstadoFactura_DesignTimeLayout.LayoutString")
        Me.cmbEstadoFactura.DesignTimeLayout = cmbEstadoFactura_DesignTimeLayout
        Me.cmbEstadoFactura.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstadoFactura.Location = New System.Drawing.Point(320, 66)
        Me.cmbEstadoFactura.Name = "cmbEstadoFactura"
        Me.cmbEstadoFactura.ReadOnly = True
        Me.cmbEstadoFactura.SelectedIndex = -1
        Me.cmbEstadoFactura.SelectedItem = Nothing
        Me.cmbEstadoFactura.Size = New System.Drawing.Size(104, 21)
        Me.cmbEstadoFactura.TabIndex = 76
        '
        'txtTotalObraReal
        '
        Me.txtTotalObraReal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalObraReal.Enabled = False
        Me.txtTotalObraReal.Location = New System.Drawing.Point(568, 66)
        Me.txtTotalObraReal.Name = "txtTotalObraReal"
        Me.txtTotalObraReal.Size = New System.Drawing.Size(104, 21)
        Me.txtTotalObraReal.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(448, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Imp. Facturado"
        '
        'lblIDTipoObra
        '
        Me.lblIDTipoObra.Location = New System.Drawing.Point(16, 95)
        Me.lblIDTipoObra.Name = "lblIDTipoObra"
        Me.lblIDTipoObra.Size = New System.Drawing.Size(63, 13)
        Me.lblIDTipoObra.TabIndex = 25
        Me.lblIDTipoObra.Text = "Tipo Obra"
        '
        'tbpVendimia
        '
        Me.tbpVendimia.Controls.Add(Me.SplitContainerVendimia)
        Me.tbpVendimia.Key = "Vendimia"
        Me.tbpVendimia.Location = New System.Drawing.Point(1, 21)
        Me.tbpVendimia.Name = "tbpVendimia"
        Me.tbpVendimia.Size = New System.Drawing.Size(686, 495)
        Me.tbpVendimia.TabStop = True
        Me.tbpVendimia.Text = "Vendimia"
        '
        'SplitContainerVendimia
        '
        Me.SplitContainerVendimia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerVendimia.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerVendimia.Name = "SplitContainerVendimia"
        Me.SplitContainerVendimia.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerVendimia.Panel1
        '
        Me.SplitContainerVendimia.Panel1.Controls.Add(Me.frameMunicipios)
        '
        'SplitContainerVendimia.Panel2
        '
        Me.SplitContainerVendimia.Panel2.Controls.Add(Me.frameProveedoresFacturacion)
        Me.SplitContainerVendimia.Size = New System.Drawing.Size(686, 495)
        Me.SplitContainerVendimia.SplitterDistance = 257
        Me.SplitContainerVendimia.TabIndex = 38
        '
        'frameMunicipios
        '
        Me.frameMunicipios.Controls.Add(Me.jngFinMun)
        Me.frameMunicipios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameMunicipios.Location = New System.Drawing.Point(0, 0)
        Me.frameMunicipios.Name = "frameMunicipios"
        Me.frameMunicipios.Size = New System.Drawing.Size(686, 257)
        Me.frameMunicipios.TabIndex = 37
        Me.frameMunicipios.TabStop = False
        Me.frameMunicipios.Text = "Municipios"
        '
        'jngFinMun
        '
        Me.jngFinMun.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDmunicipio", "BdgMunicipio", "IDmunicipio")})
        jngFinMun_DesignTimeLayout_Reference_0.Instance = resources.GetObject("jngFinMun_DesignTimeLayout_Reference_0.Instance")
        jngFinMun_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngFinMun_DesignTimeLayout_Reference_0})
        jngFinMun_DesignTimeLayout.LayoutString = resources.GetString("jngFinMun_DesignTimeLayout.LayoutString")
        Me.jngFinMun.DesignTimeLayout = jngFinMun_DesignTimeLayout
        Me.jngFinMun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFinMun.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngFinMun.EntityName = "BdgFincaMunicipio"
        Me.jngFinMun.Location = New System.Drawing.Point(3, 17)
        Me.jngFinMun.Name = "jngFinMun"
        Me.jngFinMun.PrimaryDataFields = "IDFinca"
        Me.jngFinMun.SecondaryDataFields = "IDFinca"
        Me.jngFinMun.Size = New System.Drawing.Size(680, 237)
        Me.jngFinMun.TabIndex = 40
        Me.jngFinMun.ViewName = "tbBdgFincaMunicipio"
        '
        'frameProveedoresFacturacion
        '
        Me.frameProveedoresFacturacion.Controls.Add(Me.jngFinProv)
        Me.frameProveedoresFacturacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameProveedoresFacturacion.Location = New System.Drawing.Point(0, 0)
        Me.frameProveedoresFacturacion.Name = "frameProveedoresFacturacion"
        Me.frameProveedoresFacturacion.Size = New System.Drawing.Size(686, 234)
        Me.frameProveedoresFacturacion.TabIndex = 36
        Me.frameProveedoresFacturacion.TabStop = False
        Me.frameProveedoresFacturacion.Text = "Proveedores Facturación"
        '
        'jngFinProv
        '
        Me.jngFinProv.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDProveedor", "IdProveedor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "tbMaestroProveedor")})
        jngFinProv_DesignTimeLayout.LayoutString = resources.GetString("jngFinProv_DesignTimeLayout.LayoutString")
        Me.jngFinProv.DesignTimeLayout = jngFinProv_DesignTimeLayout
        Me.jngFinProv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFinProv.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngFinProv.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngFinProv.EntityName = "BdgFincaProveedor"
        Me.jngFinProv.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngFinProv.Location = New System.Drawing.Point(3, 17)
        Me.jngFinProv.Name = "jngFinProv"
        Me.jngFinProv.PrimaryDataFields = "IDFinca"
        Me.jngFinProv.SecondaryDataFields = "IDFinca"
        Me.jngFinProv.Size = New System.Drawing.Size(680, 214)
        Me.jngFinProv.TabIndex = 35
        Me.jngFinProv.ViewName = "vfrmBdgFincaProveedor"
        '
        'tbpHistorico
        '
        Me.tbpHistorico.Controls.Add(Me.gridFincaHistorico)
        Me.tbpHistorico.Key = "Historico"
        Me.tbpHistorico.Location = New System.Drawing.Point(1, 21)
        Me.tbpHistorico.Name = "tbpHistorico"
        Me.tbpHistorico.Size = New System.Drawing.Size(686, 495)
        Me.tbpHistorico.TabStop = True
        Me.tbpHistorico.Text = "Histórico"
        '
        'gridFincaHistorico
        '
        Me.gridFincaHistorico.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDClonVariedad", "BdgClonVariedad", "IDClonVariedad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClonVariedad", "DescClonVariedad")}), "tbBdgClonVariedad"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVariedad", "BdgVariedad", "IDVariedad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVariedad", "DescVariedad")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMarco", "BdgMarco", "IDMarco", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescMarco", "DescMarco")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRiego", "BdgRiego", "IDRiego", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescRiego", "DescRiego")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoViñedo", "BdgTipoVinedo", "IDTipoViñedo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoViñedo", "DescTipoViñedo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPortaInjerto", "BdgFincaPortaInjerto", "IDPortaInjerto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPortaInjerto", "DescPortaInjerto")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPoda", "BdgFincaPoda", "IDPoda", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPoda", "DescPoda")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOrientacion", "BdgFincaOrientacion", "IDOrientacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOrientacion", "DescOrientacion")}))})
        gridFincaHistorico_DesignTimeLayout.LayoutString = resources.GetString("gridFincaHistorico_DesignTimeLayout.LayoutString")
        Me.gridFincaHistorico.DesignTimeLayout = gridFincaHistorico_DesignTimeLayout
        Me.gridFincaHistorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridFincaHistorico.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridFincaHistorico.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.gridFincaHistorico.EntityName = "BdgFincaHistorico"
        Me.gridFincaHistorico.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridFincaHistorico.KeyField = "IDFinca"
        Me.gridFincaHistorico.Location = New System.Drawing.Point(0, 0)
        Me.gridFincaHistorico.Name = "gridFincaHistorico"
        Me.gridFincaHistorico.PrimaryDataFields = "IDFinca"
        Me.gridFincaHistorico.SecondaryDataFields = "IDFinca"
        Me.gridFincaHistorico.Size = New System.Drawing.Size(686, 495)
        Me.gridFincaHistorico.TabIndex = 37
        Me.gridFincaHistorico.ViewName = "frmBdgFincaHistorico"
        '
        'tbpClones
        '
        Me.tbpClones.Controls.Add(Me.grdClones)
        Me.tbpClones.Key = "Clones"
        Me.tbpClones.Location = New System.Drawing.Point(1, 21)
        Me.tbpClones.Name = "tbpClones"
        Me.tbpClones.Size = New System.Drawing.Size(686, 556)
        Me.tbpClones.TabStop = True
        Me.tbpClones.Text = "Clones"
        '
        'grdClones
        '
        Me.grdClones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDClonVariedad", "BdgClonVariedad", "IDClonVariedad", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClonVariedad", "DescClonVariedad")}), "tbBdgClonVariedad")})
        grdClones_DesignTimeLayout.LayoutString = resources.GetString("grdClones_DesignTimeLayout.LayoutString")
        Me.grdClones.DesignTimeLayout = grdClones_DesignTimeLayout
        Me.grdClones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdClones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdClones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdClones.EntityName = "BdgFincaClonVariedad"
        Me.grdClones.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdClones.Location = New System.Drawing.Point(0, 0)
        Me.grdClones.Name = "grdClones"
        Me.grdClones.PrimaryDataFields = "IDFinca"
        Me.grdClones.SecondaryDataFields = "IDFinca"
        Me.grdClones.Size = New System.Drawing.Size(686, 556)
        Me.grdClones.TabIndex = 36
        Me.grdClones.ViewName = "frmBdgFincaClonVariedad"
        '
        'tbpFoto
        '
        Me.tbpFoto.Controls.Add(Me.grdFoto)
        Me.tbpFoto.Key = "Foto"
        Me.tbpFoto.Location = New System.Drawing.Point(1, 21)
        Me.tbpFoto.Name = "tbpFoto"
        Me.tbpFoto.Size = New System.Drawing.Size(686, 495)
        Me.tbpFoto.TabStop = True
        Me.tbpFoto.Text = "Foto"
        '
        'grdFoto
        '
        grdFoto_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grdFoto_DesignTimeLayout_Reference_0.Instance")
        grdFoto_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grdFoto_DesignTimeLayout_Reference_0})
        grdFoto_DesignTimeLayout.LayoutString = resources.GetString("grdFoto_DesignTimeLayout.LayoutString")
        Me.grdFoto.DesignTimeLayout = grdFoto_DesignTimeLayout
        Me.grdFoto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFoto.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdFoto.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdFoto.EntityName = "BdgFincaFoto"
        Me.grdFoto.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdFoto.ImageList = Me.ImageList1
        Me.grdFoto.Location = New System.Drawing.Point(0, 0)
        Me.grdFoto.Name = "grdFoto"
        Me.grdFoto.PrimaryDataFields = "IDFinca"
        Me.grdFoto.SecondaryDataFields = "IDFinca"
        Me.grdFoto.Size = New System.Drawing.Size(686, 495)
        Me.grdFoto.TabIndex = 60
        Me.grdFoto.ViewName = "frmBdgFincaFoto"
        '
        'tbpObservaciones
        '
        Me.tbpObservaciones.Controls.Add(Me.SplitContainerObservaciones)
        Me.tbpObservaciones.Key = "Observaciones"
        Me.tbpObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.tbpObservaciones.Name = "tbpObservaciones"
        Me.tbpObservaciones.Padding = New System.Windows.Forms.Padding(5)
        Me.tbpObservaciones.Size = New System.Drawing.Size(686, 556)
        Me.tbpObservaciones.TabStop = True
        Me.tbpObservaciones.Text = "Observaciones"
        '
        'SplitContainerObservaciones
        '
        Me.SplitContainerObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerObservaciones.Location = New System.Drawing.Point(5, 5)
        Me.SplitContainerObservaciones.Name = "SplitContainerObservaciones"
        Me.SplitContainerObservaciones.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerObservaciones.Panel1
        '
        Me.SplitContainerObservaciones.Panel1.Controls.Add(Me.frameObservaciones)
        '
        'SplitContainerObservaciones.Panel2
        '
        Me.SplitContainerObservaciones.Panel2.Controls.Add(Me.frameTexto)
        Me.SplitContainerObservaciones.Size = New System.Drawing.Size(676, 546)
        Me.SplitContainerObservaciones.SplitterDistance = 225
        Me.SplitContainerObservaciones.TabIndex = 92
        '
        'frameObservaciones
        '
        Me.frameObservaciones.Controls.Add(Me.txtObservaciones)
        Me.frameObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.frameObservaciones.Name = "frameObservaciones"
        Me.frameObservaciones.Size = New System.Drawing.Size(676, 225)
        Me.frameObservaciones.TabIndex = 34
        Me.frameObservaciones.TabStop = False
        Me.frameObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.txtObservaciones.AcceptsReturn = True
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones", True))
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(3, 17)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(670, 205)
        Me.txtObservaciones.TabIndex = 39
        '
        'frameTexto
        '
        Me.frameTexto.Controls.Add(Me.txtTexto)
        Me.frameTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameTexto.Location = New System.Drawing.Point(0, 0)
        Me.frameTexto.Name = "frameTexto"
        Me.frameTexto.Size = New System.Drawing.Size(676, 317)
        Me.frameTexto.TabIndex = 91
        Me.frameTexto.TabStop = False
        Me.frameTexto.Text = "Texto"
        '
        'txtTexto
        '
        Me.txtTexto.AcceptsReturn = True
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(3, 17)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(670, 297)
        Me.txtTexto.TabIndex = 90
        '
        'jngFinCat
        '
        jngFinCat_DesignTimeLayout.LayoutString = resources.GetString("jngFinCat_DesignTimeLayout.LayoutString")
        Me.jngFinCat.DesignTimeLayout = jngFinCat_DesignTimeLayout
        Me.jngFinCat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngFinCat.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jngFinCat.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngFinCat.EntityName = "BdgFincaCatastro"
        Me.jngFinCat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jngFinCat.Location = New System.Drawing.Point(0, 0)
        Me.jngFinCat.Name = "jngFinCat"
        Me.jngFinCat.PrimaryDataFields = "IDFinca"
        Me.jngFinCat.SecondaryDataFields = "IDFinca"
        Me.jngFinCat.Size = New System.Drawing.Size(686, 329)
        Me.jngFinCat.TabIndex = 19
        Me.jngFinCat.ViewName = "frmBdgFincaCatastro"
        '
        'pnCab
        '
        Me.pnCab.Controls.Add(Me.lblFwiDescFinca)
        Me.pnCab.Controls.Add(Me.lblFwiIDFinca)
        Me.pnCab.Controls.Add(Me.FwiDescFinca)
        Me.pnCab.Controls.Add(Me.FwiIDFinca)
        Me.pnCab.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnCab.Location = New System.Drawing.Point(0, 0)
        Me.pnCab.Name = "pnCab"
        Me.pnCab.Size = New System.Drawing.Size(688, 32)
        Me.pnCab.TabIndex = 18
        '
        'lblFwiDescFinca
        '
        Me.lblFwiDescFinca.Location = New System.Drawing.Point(178, 8)
        Me.lblFwiDescFinca.Name = "lblFwiDescFinca"
        Me.lblFwiDescFinca.Size = New System.Drawing.Size(52, 13)
        Me.lblFwiDescFinca.TabIndex = 18
        Me.lblFwiDescFinca.Text = "Nombre"
        '
        'lblFwiIDFinca
        '
        Me.lblFwiIDFinca.Location = New System.Drawing.Point(8, 6)
        Me.lblFwiIDFinca.Name = "lblFwiIDFinca"
        Me.lblFwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFwiIDFinca.TabIndex = 20
        Me.lblFwiIDFinca.Text = "Finca"
        '
        'FwiDescFinca
        '
        Me.TryDataBinding(Me.FwiDescFinca, New System.Windows.Forms.Binding("Text", Me, "DescFinca", True))
        Me.FwiDescFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescFinca.Location = New System.Drawing.Point(235, 6)
        Me.FwiDescFinca.Name = "FwiDescFinca"
        Me.FwiDescFinca.Size = New System.Drawing.Size(448, 21)
        Me.FwiDescFinca.TabIndex = 1
        '
        'FwiIDFinca
        '
        Me.TryDataBinding(Me.FwiIDFinca, New System.Windows.Forms.Binding("Text", Me, "CFinca", True))
        Me.FwiIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFinca.Location = New System.Drawing.Point(56, 6)
        Me.FwiIDFinca.Name = "FwiIDFinca"
        Me.FwiIDFinca.Size = New System.Drawing.Size(112, 23)
        Me.FwiIDFinca.TabIndex = 0
        '
        'MenuEstructura
        '
        Me.MenuEstructura.CommandManager = Me.UiCommandManager1
        Me.MenuEstructura.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MnuVerFinca2, Me.MnuVerObras1})
        Me.MenuEstructura.Key = "MenuEstructura"
        '
        'MnuVerFinca2
        '
        Me.MnuVerFinca2.Key = "MnuVerFinca"
        Me.MnuVerFinca2.Name = "MnuVerFinca2"
        '
        'MnuVerObras1
        '
        Me.MnuVerObras1.Key = "MnuVerObras"
        Me.MnuVerObras1.Name = "MnuVerObras1"
        '
        'MnuVerObras
        '
        Me.MnuVerObras.ImageIndex = 4
        Me.MnuVerObras.Key = "MnuVerObras"
        Me.MnuVerObras.Name = "MnuVerObras"
        Me.MnuVerObras.Text = "Ver Obra"
        Me.MnuVerObras.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MnuVerFinca
        '
        Me.MnuVerFinca.ImageIndex = 3
        Me.MnuVerFinca.Key = "MnuVerFinca"
        Me.MnuVerFinca.Name = "MnuVerFinca"
        Me.MnuVerFinca.Text = "Ver Finca"
        '
        'BdgFinca
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 622)
        Me.EntityName = "BdgFinca"
        Me.LastUsedDescFields = "CFinca"
        Me.Name = "BdgFinca"
        Me.NavigationFields = "CFinca"
        Me.ViewName = "frmBdgFinca"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.tspLineas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tspLineas.ResumeLayout(False)
        Me.tbpFinca.ResumeLayout(False)
        Me.pnlTopFinca.ResumeLayout(False)
        Me.frameCaracteristicas.ResumeLayout(False)
        Me.frameCaracteristicas.PerformLayout()
        CType(Me.cmbIDPedregosidad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDMarco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDRelieve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDSuelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDTipoViñedo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDPortaInjerto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDRiego, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDPoda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDOrientacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDExposicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameSigpac.ResumeLayout(False)
        Me.frameSigpac.PerformLayout()
        CType(Me.cboIDGestionPlagas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboIDAireLibre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDUsoSigpac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameVendimia.ResumeLayout(False)
        Me.frameVendimia.PerformLayout()
        Me.frameClasificacion.ResumeLayout(False)
        Me.frameClasificacion.PerformLayout()
        Me.frameGeneral.ResumeLayout(False)
        Me.frameGeneral.PerformLayout()
        Me.tbpFincasSigpacTrabajo.ResumeLayout(False)
        Me.SplitContainerArbol.Panel1.ResumeLayout(False)
        Me.SplitContainerArbol.Panel2.ResumeLayout(False)
        Me.SplitContainerArbol.ResumeLayout(False)
        Me.frameArbol.ResumeLayout(False)
        Me.SplitContainerFincasSigPacTrabajo.Panel1.ResumeLayout(False)
        Me.SplitContainerFincasSigPacTrabajo.Panel2.ResumeLayout(False)
        Me.SplitContainerFincasSigPacTrabajo.ResumeLayout(False)
        Me.frameFincasSigpac.ResumeLayout(False)
        CType(Me.grdFincaSigpac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameFincasTrabajo.ResumeLayout(False)
        CType(Me.grdFincaTrabajo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpObras.ResumeLayout(False)
        Me.frameInversion.ResumeLayout(False)
        CType(Me.grdFincaInversion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameObraCampana.ResumeLayout(False)
        Me.frameObraCampana.PerformLayout()
        CType(Me.cmbEstadoC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstadoFacturaC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameObraInversion.ResumeLayout(False)
        Me.frameObraInversion.PerformLayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEstadoFactura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpVendimia.ResumeLayout(False)
        Me.SplitContainerVendimia.Panel1.ResumeLayout(False)
        Me.SplitContainerVendimia.Panel2.ResumeLayout(False)
        Me.SplitContainerVendimia.ResumeLayout(False)
        Me.frameMunicipios.ResumeLayout(False)
        CType(Me.jngFinMun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameProveedoresFacturacion.ResumeLayout(False)
        CType(Me.jngFinProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpHistorico.ResumeLayout(False)
        CType(Me.gridFincaHistorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpClones.ResumeLayout(False)
        CType(Me.grdClones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpFoto.ResumeLayout(False)
        CType(Me.grdFoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpObservaciones.ResumeLayout(False)
        Me.SplitContainerObservaciones.Panel1.ResumeLayout(False)
        Me.SplitContainerObservaciones.Panel2.ResumeLayout(False)
        Me.SplitContainerObservaciones.ResumeLayout(False)
        Me.frameObservaciones.ResumeLayout(False)
        Me.frameObservaciones.PerformLayout()
        Me.frameTexto.ResumeLayout(False)
        Me.frameTexto.PerformLayout()
        CType(Me.jngFinCat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnCab.ResumeLayout(False)
        Me.pnCab.PerformLayout()
        CType(Me.MenuEstructura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
