Partial Public Class MntoOT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOT))
        Me.PicCabecera1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblGarantia = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraEstadoOT = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkImpresa = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFechaControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaControl = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.TxtIDOT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPrioridad = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblPrioridad = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvPrioridad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblTipoOT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvTipoOT = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblNROT = New Cyrinex.Expertis.Engine.UI.Label
        Me.CntNROT = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.TxtDescOT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabOT = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCabecera = New Janus.Windows.UI.Tab.UITabPage
        Me.ulblActivoComponente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulblProyectoOT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.nbxCosteParada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxContador = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCosteParada = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblProyecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProyecto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCuentaCargo = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblCuentaCargo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCuentaCargo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.PrevenActivo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtIDRutaOT = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.UlblDescRutaOT = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCoeficiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblRutaOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxCoeficiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNumRevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNRevision = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblOpSolicit = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblOpSolicit = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvOpSolicit = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOpResp = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblOpResp = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvOpResp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaRevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRevision = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraRealizacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxHoraRealizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblHoraRealizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaRealizacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaRealizacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraSolicitud = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxHoraSolicitud = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblHoraSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaSolicitud = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaSolicitud = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraCierre = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FraInicio = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblActivoComp = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivoComp = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ullPreventivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPuntoAveria = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblPuntoAveria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvPuntoAveria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulblActivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPageCondFacturacion = New Janus.Windows.UI.Tab.UITabPage
        Me.FraInfoAdicional = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtProvincia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblProvincia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTelefonoContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPersonaContacto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPersonaContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTelefonoContacto = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulbladvIDTrabajo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.UlblObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCondFacturacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.UlblCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.UlblFormaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.UlblDiaPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.UlblCondPago = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDDiaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDCondicionPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFormaPago = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFormaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDCondicionPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDDiaPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraEstadoFactura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cboEstadoFactura = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkFacturable = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageResumen = New Janus.Windows.UI.Tab.UITabPage
        Me.LblPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblImpReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblHorasReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalParadaImpRes = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalGastosReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalMatRes = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.nbxTotalMODPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalMODHorasPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalGastosRes = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalParadaHorasReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalParadaReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalContrataHorasReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalHorasPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalParadaPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalParadaHorasPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalRes = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalHorasReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblHorasPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpPrev = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalContrataHorasPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalContrataPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalMatPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalMatReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalContrataRes = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalGastosPrev = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalMODHorasReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalMODReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxTotalContrataReal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalMODRes = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePrevistos = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPrevistos = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePrevistoMOD = New Janus.Windows.UI.Tab.UITabPage
        Me.GridManoObra = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FraTotalMOD = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxGridMODImp = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMODImpParada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMODHoras = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMOD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMODParada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalParada = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalImpParada = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMODImp = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMOD = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePrevistoMaterial = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraTotalMaterial = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalMat = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxGridMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPagePrevistoContrata = New Janus.Windows.UI.Tab.UITabPage
        Me.GridContratas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraTotalContratas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxGridContratasMOD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasParadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalParadaCon = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxGridContratasMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasImpParadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalContrata = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxGridContratasHoras = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalGastosCON = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalOpeCon = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpParadaCon = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMODCon = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMatCon = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagePrevistoGasto = New Janus.Windows.UI.Tab.UITabPage
        Me.GridGastos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraTotalGastos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTotalGastos = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxGridGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageControl = New Janus.Windows.UI.Tab.UITabPage
        Me.TabControl = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageControlMOD = New Janus.Windows.UI.Tab.UITabPage
        Me.GridManoObraCtrl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraTotalesMODControl = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxGridMODCtlImp = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMODCtlImpParada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMODCtlHoras = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMODCtlParada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridMODCtl = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalMODImpControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalImpParadaControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalOperarioControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalParadaControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMODControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageControlMateriales = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMaterialesCtrl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraTotalesContratasControl = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxGridMatCtl = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblnbxTotalMatCtl = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageControlContrata = New Janus.Windows.UI.Tab.UITabPage
        Me.GridContratasCtrl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraTotalContratasControl = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxGridContratasCtlImpParadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasCtlHoras = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasCtlMOD = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasCtlGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasCtlParadas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasCtlMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.nbxGridContratasCtl = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalContrataControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMODConControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalOpeConControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMatConControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalParadaConControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalGastosConControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblImpParadaConControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageControlGasto = New Janus.Windows.UI.Tab.UITabPage
        Me.GridGastosCtrl = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrameTotalesGastosCtl = New Cyrinex.Expertis.Engine.UI.Frame
        Me.nbxGridGastosCtl = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalGastosControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageDCAs = New Janus.Windows.UI.Tab.UITabPage
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.GridAccion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridCausa = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridDefecto = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PicCabecera1.suspendlayout()
        Me.FraEstadoOT.SuspendLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOT.SuspendLayout()
        Me.TabPageCabecera.SuspendLayout()
        Me.PrevenActivo.SuspendLayout()
        Me.FraRealizacion.SuspendLayout()
        Me.FraSolicitud.SuspendLayout()
        Me.FraCierre.SuspendLayout()
        Me.FraInicio.SuspendLayout()
        Me.TabPageCondFacturacion.SuspendLayout()
        Me.FraInfoAdicional.SuspendLayout()
        Me.FraCondFacturacion.SuspendLayout()
        Me.FraEstadoFactura.SuspendLayout()
        CType(Me.cboEstadoFactura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageResumen.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePrevistos.SuspendLayout()
        CType(Me.TabPrevistos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPrevistos.SuspendLayout()
        Me.TabPagePrevistoMOD.SuspendLayout()
        CType(Me.GridManoObra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTotalMOD.SuspendLayout()
        Me.TabPagePrevistoMaterial.SuspendLayout()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTotalMaterial.SuspendLayout()
        Me.TabPagePrevistoContrata.SuspendLayout()
        CType(Me.GridContratas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTotalContratas.SuspendLayout()
        Me.TabPagePrevistoGasto.SuspendLayout()
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTotalGastos.SuspendLayout()
        Me.TabPageControl.SuspendLayout()
        CType(Me.TabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPageControlMOD.SuspendLayout()
        CType(Me.GridManoObraCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTotalesMODControl.SuspendLayout()
        Me.TabPageControlMateriales.SuspendLayout()
        CType(Me.GridMaterialesCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTotalesContratasControl.SuspendLayout()
        Me.TabPageControlContrata.SuspendLayout()
        CType(Me.GridContratasCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTotalContratasControl.SuspendLayout()
        Me.TabPageControlGasto.SuspendLayout()
        CType(Me.GridGastosCtrl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameTotalesGastosCtl.SuspendLayout()
        Me.TabPageDCAs.SuspendLayout()
        CType(Me.GridAccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridCausa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDefecto, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabOT)
        Me.MainPanel.Controls.Add(Me.PicCabecera1)
        Me.MainPanel.Size = New System.Drawing.Size(821, 493)
        '
        'PicCabecera1
        '
        Me.PicCabecera1.Controls.Add(Me.lblGarantia)
        Me.PicCabecera1.Controls.Add(Me.FraEstadoOT)
        Me.PicCabecera1.Controls.Add(Me.lblFechaControl)
        Me.PicCabecera1.Controls.Add(Me.ClbFechaControl)
        Me.PicCabecera1.Controls.Add(Me.TxtIDOT)
        Me.PicCabecera1.Controls.Add(Me.lblPrioridad)
        Me.PicCabecera1.Controls.Add(Me.UlblPrioridad)
        Me.PicCabecera1.Controls.Add(Me.AdvPrioridad)
        Me.PicCabecera1.Controls.Add(Me.lblTipoOT)
        Me.PicCabecera1.Controls.Add(Me.UlblTipoOT)
        Me.PicCabecera1.Controls.Add(Me.AdvTipoOT)
        Me.PicCabecera1.Controls.Add(Me.lblNROT)
        Me.PicCabecera1.Controls.Add(Me.CntNROT)
        Me.PicCabecera1.Controls.Add(Me.TxtDescOT)
        Me.PicCabecera1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera1.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera1.Name = "PicCabecera1"
        Me.PicCabecera1.Size = New System.Drawing.Size(821, 93)
        Me.PicCabecera1.TabIndex = 2
        '
        'lblGarantia
        '
        Me.lblGarantia.Location = New System.Drawing.Point(628, 12)
        Me.lblGarantia.Name = "lblGarantia"
        Me.lblGarantia.Size = New System.Drawing.Size(190, 13)
        Me.lblGarantia.TabIndex = 20
        Me.lblGarantia.Text = "Garantía en periodo de vigencia"
        '
        'FraEstadoOT
        '
        Me.FraEstadoOT.Controls.Add(Me.ChkImpresa)
        Me.FraEstadoOT.Controls.Add(Me.lblEstado)
        Me.FraEstadoOT.Controls.Add(Me.CmbEstado)
        Me.FraEstadoOT.Location = New System.Drawing.Point(629, 29)
        Me.FraEstadoOT.Name = "FraEstadoOT"
        Me.FraEstadoOT.Size = New System.Drawing.Size(188, 60)
        Me.FraEstadoOT.TabIndex = 5
        Me.FraEstadoOT.TabStop = False
        '
        'ChkImpresa
        '
        Me.TryDataBinding(CType(Me.ChkImpresa, System.Windows.Forms.Control), New System.Windows.Forms.Binding("BindableValue", Me, "Impresa", True))
        Me.ChkImpresa.Location = New System.Drawing.Point(8, 11)
        Me.ChkImpresa.Name = "ChkImpresa"
        Me.ChkImpresa.Size = New System.Drawing.Size(165, 19)
        Me.ChkImpresa.TabIndex = 6
        Me.ChkImpresa.Text = "O.T. Impresa"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(8, 36)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 46
        Me.lblEstado.Text = "Estado"
        '
        'CmbEstado
        '
        Me.TryDataBinding(Me.CmbEstado, New System.Windows.Forms.Binding("Value", Me, "IDEstadoOT", True))
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.DisplayMember = "IDEstadoOT"
        Me.CmbEstado.EntityName = "MntoOTEstado"
        Me.CmbEstado.Location = New System.Drawing.Point(57, 34)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.PrimaryDataFields = "IDEstadoOT"
        Me.CmbEstado.SecondaryDataFields = "IDEstadoOT"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(124, 21)
        Me.CmbEstado.TabIndex = 7
        Me.CmbEstado.ValueMember = "IDEstadoOT"
        Me.CmbEstado.ViewName = "tbMntoOTEstado"
        '
        'lblFechaControl
        '
        Me.lblFechaControl.Location = New System.Drawing.Point(416, 64)
        Me.lblFechaControl.Name = "lblFechaControl"
        Me.lblFechaControl.Size = New System.Drawing.Size(86, 13)
        Me.lblFechaControl.TabIndex = 45
        Me.lblFechaControl.Text = "Fecha Control"
        Me.lblFechaControl.Visible = False
        '
        'ClbFechaControl
        '
        Me.ClbFechaControl.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaControl.Location = New System.Drawing.Point(506, 60)
        Me.ClbFechaControl.Name = "ClbFechaControl"
        Me.ClbFechaControl.Size = New System.Drawing.Size(117, 21)
        Me.ClbFechaControl.TabIndex = 4
        Me.ClbFechaControl.Visible = False
        '
        'TxtIDOT
        '
        Me.TryDataBinding(Me.TxtIDOT, New System.Windows.Forms.Binding("Text", Me, "IDOT", True))
        Me.TxtIDOT.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDOT.Location = New System.Drawing.Point(383, 113)
        Me.TxtIDOT.Name = "TxtIDOT"
        Me.TxtIDOT.Size = New System.Drawing.Size(26, 21)
        Me.TxtIDOT.TabIndex = 37
        '
        'lblPrioridad
        '
        Me.lblPrioridad.Location = New System.Drawing.Point(8, 63)
        Me.lblPrioridad.Name = "lblPrioridad"
        Me.lblPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.lblPrioridad.TabIndex = 38
        Me.lblPrioridad.Text = "Prioridad"
        '
        'UlblPrioridad
        '
        Me.TryDataBinding(Me.UlblPrioridad, New System.Windows.Forms.Binding("Text", Me.AdvPrioridad, "DescPrioridad", True))
        Me.UlblPrioridad.Location = New System.Drawing.Point(232, 58)
        Me.UlblPrioridad.Name = "UlblPrioridad"
        Me.UlblPrioridad.Size = New System.Drawing.Size(177, 23)
        Me.UlblPrioridad.TabIndex = 39
        Me.UlblPrioridad.UseMnemonic = False
        '
        'AdvPrioridad
        '
        Me.TryDataBinding(Me.AdvPrioridad, New System.Windows.Forms.Binding("Text", Me, "IDPrioridad", True))
        Me.AdvPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPrioridad.EntityName = "MntoOTPrioridad"
        Me.AdvPrioridad.Location = New System.Drawing.Point(101, 58)
        Me.AdvPrioridad.Name = "AdvPrioridad"
        Me.AdvPrioridad.PrimaryDataFields = "IDPrioridad"
        Me.AdvPrioridad.SecondaryDataFields = "IDPrioridad"
        Me.AdvPrioridad.Size = New System.Drawing.Size(128, 23)
        Me.AdvPrioridad.TabIndex = 3
        Me.AdvPrioridad.ViewName = "tbMntoOTPrioridad"
        '
        'lblTipoOT
        '
        Me.lblTipoOT.Location = New System.Drawing.Point(8, 38)
        Me.lblTipoOT.Name = "lblTipoOT"
        Me.lblTipoOT.Size = New System.Drawing.Size(61, 13)
        Me.lblTipoOT.TabIndex = 40
        Me.lblTipoOT.Text = "Tipo O.T. "
        '
        'UlblTipoOT
        '
        Me.TryDataBinding(Me.UlblTipoOT, New System.Windows.Forms.Binding("Text", Me.AdvTipoOT, "DescTipoOT", True))
        Me.UlblTipoOT.Location = New System.Drawing.Point(232, 33)
        Me.UlblTipoOT.Name = "UlblTipoOT"
        Me.UlblTipoOT.Size = New System.Drawing.Size(389, 23)
        Me.UlblTipoOT.TabIndex = 41
        Me.UlblTipoOT.UseMnemonic = False
        '
        'AdvTipoOT
        '
        Me.TryDataBinding(Me.AdvTipoOT, New System.Windows.Forms.Binding("Text", Me, "IDTipoOT", True))
        Me.AdvTipoOT.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoOT.EntityName = "MntoOTTipo"
        Me.AdvTipoOT.Location = New System.Drawing.Point(101, 33)
        Me.AdvTipoOT.Name = "AdvTipoOT"
        Me.AdvTipoOT.PrimaryDataFields = "IDTipoOT"
        Me.AdvTipoOT.SecondaryDataFields = "IDTipoOT"
        Me.AdvTipoOT.Size = New System.Drawing.Size(128, 23)
        Me.AdvTipoOT.TabIndex = 2
        Me.AdvTipoOT.ViewName = "tbMntoOTTipo"
        '
        'lblNROT
        '
        Me.lblNROT.Location = New System.Drawing.Point(8, 12)
        Me.lblNROT.Name = "lblNROT"
        Me.lblNROT.Size = New System.Drawing.Size(89, 13)
        Me.lblNROT.TabIndex = 42
        Me.lblNROT.Text = "Orden Trabajo"
        '
        'CntNROT
        '
        Me.TryDataBinding(Me.CntNROT, New System.Windows.Forms.Binding("Text", Me, "NROT", True))
        Me.CntNROT.DisabledBackColor = System.Drawing.Color.White
        Me.CntNROT.Location = New System.Drawing.Point(101, 8)
        Me.CntNROT.Name = "CntNROT"
        Me.CntNROT.Size = New System.Drawing.Size(128, 23)
        Me.CntNROT.TabIndex = 0
        '
        'TxtDescOT
        '
        Me.TryDataBinding(Me.TxtDescOT, New System.Windows.Forms.Binding("Text", Me, "DescOT", True))
        Me.TxtDescOT.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescOT.Location = New System.Drawing.Point(232, 8)
        Me.TxtDescOT.Name = "TxtDescOT"
        Me.TxtDescOT.Size = New System.Drawing.Size(389, 21)
        Me.TxtDescOT.TabIndex = 1
        '
        'TabOT
        '
        Me.TabOT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabOT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabOT.Location = New System.Drawing.Point(0, 93)
        Me.TabOT.Name = "TabOT"
        Me.TabOT.Size = New System.Drawing.Size(821, 400)
        Me.TabOT.TabIndex = 8
        Me.TabOT.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCabecera, Me.TabPageCondFacturacion, Me.TabPageResumen, Me.TabPagePrevistos, Me.TabPageControl, Me.TabPageDCAs})
        Me.TabOT.UseThemes = True
        '
        'TabPageCabecera
        '
        Me.TabPageCabecera.Controls.Add(Me.ulblActivoComponente)
        Me.TabPageCabecera.Controls.Add(Me.ulblProyectoOT)
        Me.TabPageCabecera.Controls.Add(Me.nbxCosteParada)
        Me.TabPageCabecera.Controls.Add(Me.nbxContador)
        Me.TabPageCabecera.Controls.Add(Me.lblCosteParada)
        Me.TabPageCabecera.Controls.Add(Me.LblProyecto)
        Me.TabPageCabecera.Controls.Add(Me.AdvProyecto)
        Me.TabPageCabecera.Controls.Add(Me.lblCuentaCargo)
        Me.TabPageCabecera.Controls.Add(Me.UlblCuentaCargo)
        Me.TabPageCabecera.Controls.Add(Me.AdvCuentaCargo)
        Me.TabPageCabecera.Controls.Add(Me.lblContador)
        Me.TabPageCabecera.Controls.Add(Me.PrevenActivo)
        Me.TabPageCabecera.Controls.Add(Me.lblFwiTexto)
        Me.TabPageCabecera.Controls.Add(Me.TxtTexto)
        Me.TabPageCabecera.Controls.Add(Me.LblNumRevision)
        Me.TabPageCabecera.Controls.Add(Me.TxtNRevision)
        Me.TabPageCabecera.Controls.Add(Me.LblOpSolicit)
        Me.TabPageCabecera.Controls.Add(Me.UlblOpSolicit)
        Me.TabPageCabecera.Controls.Add(Me.AdvOpSolicit)
        Me.TabPageCabecera.Controls.Add(Me.LblOpResp)
        Me.TabPageCabecera.Controls.Add(Me.UlblOpResp)
        Me.TabPageCabecera.Controls.Add(Me.AdvOpResp)
        Me.TabPageCabecera.Controls.Add(Me.lblFechaRevision)
        Me.TabPageCabecera.Controls.Add(Me.ClbFechaRevision)
        Me.TabPageCabecera.Controls.Add(Me.FraRealizacion)
        Me.TabPageCabecera.Controls.Add(Me.FraSolicitud)
        Me.TabPageCabecera.Controls.Add(Me.FraCierre)
        Me.TabPageCabecera.Controls.Add(Me.FraInicio)
        Me.TabPageCabecera.Controls.Add(Me.lblActivoComp)
        Me.TabPageCabecera.Controls.Add(Me.AdvActivoComp)
        Me.TabPageCabecera.Controls.Add(Me.LblPreventivo)
        Me.TabPageCabecera.Controls.Add(Me.ullPreventivo)
        Me.TabPageCabecera.Controls.Add(Me.AdvPreventivo)
        Me.TabPageCabecera.Controls.Add(Me.LblPuntoAveria)
        Me.TabPageCabecera.Controls.Add(Me.UlblPuntoAveria)
        Me.TabPageCabecera.Controls.Add(Me.AdvPuntoAveria)
        Me.TabPageCabecera.Controls.Add(Me.lblActivo)
        Me.TabPageCabecera.Controls.Add(Me.ulblActivo)
        Me.TabPageCabecera.Controls.Add(Me.AdvActivo)
        Me.TabPageCabecera.Key = "Cabecera"
        Me.TabPageCabecera.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCabecera.Name = "TabPageCabecera"
        Me.TabPageCabecera.Size = New System.Drawing.Size(819, 378)
        Me.TabPageCabecera.TabStop = True
        Me.TabPageCabecera.Text = "Cabecera"
        '
        'ulblActivoComponente
        '
        Me.TryDataBinding(Me.ulblActivoComponente, New System.Windows.Forms.Binding("Text", Me.AdvActivoComp, "DescActivo", True))
        Me.ulblActivoComponente.Location = New System.Drawing.Point(199, 37)
        Me.ulblActivoComponente.Name = "ulblActivoComponente"
        Me.ulblActivoComponente.Size = New System.Drawing.Size(229, 23)
        Me.ulblActivoComponente.TabIndex = 250
        Me.ulblActivoComponente.UseMnemonic = False
        '
        'ulblProyectoOT
        '
        Me.TryDataBinding(Me.ulblProyectoOT, New System.Windows.Forms.Binding("Text", Me.AdvProyecto, "DescPresup", True))
        Me.ulblProyectoOT.Location = New System.Drawing.Point(199, 218)
        Me.ulblProyectoOT.Name = "ulblProyectoOT"
        Me.ulblProyectoOT.Size = New System.Drawing.Size(229, 23)
        Me.ulblProyectoOT.TabIndex = 249
        Me.ulblProyectoOT.UseMnemonic = False
        '
        'nbxCosteParada
        '
        Me.TryDataBinding(Me.nbxCosteParada, New System.Windows.Forms.Binding("Value", Me, "CosteParada", True))
        Me.nbxCosteParada.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCosteParada.Location = New System.Drawing.Point(113, 270)
        Me.nbxCosteParada.Name = "nbxCosteParada"
        Me.nbxCosteParada.Size = New System.Drawing.Size(80, 21)
        Me.nbxCosteParada.TabIndex = 15
        '
        'nbxContador
        '
        Me.TryDataBinding(Me.nbxContador, New System.Windows.Forms.Binding("Value", Me, "MedidaContador", True))
        Me.nbxContador.DisabledBackColor = System.Drawing.Color.White
        Me.nbxContador.Location = New System.Drawing.Point(113, 294)
        Me.nbxContador.Name = "nbxContador"
        Me.nbxContador.NullBehavior = CType(1, Janus.Windows.GridEX.NumericEditNullBehavior)
        Me.nbxContador.ReadOnly = True
        Me.nbxContador.Size = New System.Drawing.Size(80, 21)
        Me.nbxContador.TabIndex = 16
        '
        'lblCosteParada
        '
        Me.lblCosteParada.Location = New System.Drawing.Point(11, 270)
        Me.lblCosteParada.Name = "lblCosteParada"
        Me.lblCosteParada.Size = New System.Drawing.Size(84, 13)
        Me.lblCosteParada.TabIndex = 244
        Me.lblCosteParada.Text = "Coste Parada"
        '
        'LblProyecto
        '
        Me.LblProyecto.Location = New System.Drawing.Point(11, 218)
        Me.LblProyecto.Name = "LblProyecto"
        Me.LblProyecto.Size = New System.Drawing.Size(57, 13)
        Me.LblProyecto.TabIndex = 245
        Me.LblProyecto.Text = "Proyecto"
        '
        'AdvProyecto
        '
        Me.TryDataBinding(Me.AdvProyecto, New System.Windows.Forms.Binding("Value", Me, "IDProyecto", True))
        Me.AdvProyecto.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProyecto.DisplayField = "NumProyecto"
        Me.AdvProyecto.EntityName = "MntoProyecto"
        Me.AdvProyecto.Location = New System.Drawing.Point(113, 218)
        Me.AdvProyecto.Name = "AdvProyecto"
        Me.AdvProyecto.PrimaryDataFields = "IDProyecto"
        Me.AdvProyecto.SecondaryDataFields = "IDProyecto"
        Me.AdvProyecto.Size = New System.Drawing.Size(80, 23)
        Me.AdvProyecto.TabIndex = 13
        Me.AdvProyecto.ViewName = "tbMntoProyecto"
        '
        'lblCuentaCargo
        '
        Me.lblCuentaCargo.Location = New System.Drawing.Point(11, 244)
        Me.lblCuentaCargo.Name = "lblCuentaCargo"
        Me.lblCuentaCargo.Size = New System.Drawing.Size(87, 13)
        Me.lblCuentaCargo.TabIndex = 246
        Me.lblCuentaCargo.Text = "Cuenta Cargo"
        '
        'UlblCuentaCargo
        '
        Me.TryDataBinding(Me.UlblCuentaCargo, New System.Windows.Forms.Binding("Text", Me.AdvCuentaCargo, "DescCuentaCargo", True))
        Me.UlblCuentaCargo.Location = New System.Drawing.Point(199, 244)
        Me.UlblCuentaCargo.Name = "UlblCuentaCargo"
        Me.UlblCuentaCargo.Size = New System.Drawing.Size(229, 23)
        Me.UlblCuentaCargo.TabIndex = 247
        Me.UlblCuentaCargo.UseMnemonic = False
        '
        'AdvCuentaCargo
        '
        Me.TryDataBinding(Me.AdvCuentaCargo, New System.Windows.Forms.Binding("Text", Me, "IDCuentaCargo", True))
        Me.AdvCuentaCargo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCuentaCargo.EntityName = "MntoCuentaCargo"
        Me.AdvCuentaCargo.Location = New System.Drawing.Point(113, 244)
        Me.AdvCuentaCargo.Name = "AdvCuentaCargo"
        Me.AdvCuentaCargo.PrimaryDataFields = "IDCuentaCargo"
        Me.AdvCuentaCargo.SecondaryDataFields = "IDCuentaCargo"
        Me.AdvCuentaCargo.Size = New System.Drawing.Size(80, 23)
        Me.AdvCuentaCargo.TabIndex = 14
        Me.AdvCuentaCargo.ViewName = "tbMntoCuentaCargo"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(11, 294)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(104, 13)
        Me.lblContador.TabIndex = 248
        Me.lblContador.Text = "Medida Contador"
        Me.lblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrevenActivo
        '
        Me.PrevenActivo.Controls.Add(Me.txtIDRutaOT)
        Me.PrevenActivo.Controls.Add(Me.UlblDescRutaOT)
        Me.PrevenActivo.Controls.Add(Me.lblCoeficiente)
        Me.PrevenActivo.Controls.Add(Me.LblOrden)
        Me.PrevenActivo.Controls.Add(Me.LblRutaOT)
        Me.PrevenActivo.Controls.Add(Me.nbxCoeficiente)
        Me.PrevenActivo.Controls.Add(Me.txtOrden)
        Me.PrevenActivo.Enabled = False
        Me.PrevenActivo.Location = New System.Drawing.Point(11, 113)
        Me.PrevenActivo.Name = "PrevenActivo"
        Me.PrevenActivo.Size = New System.Drawing.Size(418, 96)
        Me.PrevenActivo.TabIndex = 13
        Me.PrevenActivo.TabStop = False
        '
        'txtIDRutaOT
        '
        Me.TryDataBinding(Me.txtIDRutaOT, New System.Windows.Forms.Binding("Text", Me, "IDRutaOT", True))
        Me.txtIDRutaOT.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDRutaOT.Location = New System.Drawing.Point(104, 16)
        Me.txtIDRutaOT.Name = "txtIDRutaOT"
        Me.txtIDRutaOT.Size = New System.Drawing.Size(80, 21)
        Me.txtIDRutaOT.TabIndex = 8
        '
        'UlblDescRutaOT
        '
        Me.TryDataBinding(Me.UlblDescRutaOT, New System.Windows.Forms.Binding("Text", Me, "DescRutaOT", True))
        Me.UlblDescRutaOT.Location = New System.Drawing.Point(188, 17)
        Me.UlblDescRutaOT.Name = "UlblDescRutaOT"
        Me.UlblDescRutaOT.Size = New System.Drawing.Size(219, 21)
        Me.UlblDescRutaOT.TabIndex = 6
        Me.UlblDescRutaOT.UseMnemonic = False
        '
        'lblCoeficiente
        '
        Me.lblCoeficiente.Location = New System.Drawing.Point(8, 64)
        Me.lblCoeficiente.Name = "lblCoeficiente"
        Me.lblCoeficiente.Size = New System.Drawing.Size(71, 13)
        Me.lblCoeficiente.TabIndex = 5
        Me.lblCoeficiente.Text = "Coeficiente"
        Me.lblCoeficiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOrden
        '
        Me.LblOrden.Location = New System.Drawing.Point(8, 40)
        Me.LblOrden.Name = "LblOrden"
        Me.LblOrden.Size = New System.Drawing.Size(42, 13)
        Me.LblOrden.TabIndex = 4
        Me.LblOrden.Text = "Orden"
        Me.LblOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRutaOT
        '
        Me.LblRutaOT.Location = New System.Drawing.Point(8, 16)
        Me.LblRutaOT.Name = "LblRutaOT"
        Me.LblRutaOT.Size = New System.Drawing.Size(33, 13)
        Me.LblRutaOT.TabIndex = 3
        Me.LblRutaOT.Text = "Ruta"
        Me.LblRutaOT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nbxCoeficiente
        '
        Me.TryDataBinding(Me.nbxCoeficiente, New System.Windows.Forms.Binding("Text", Me, "Coeficiente", True))
        Me.nbxCoeficiente.DisabledBackColor = System.Drawing.Color.White
        Me.nbxCoeficiente.Location = New System.Drawing.Point(104, 64)
        Me.nbxCoeficiente.Name = "nbxCoeficiente"
        Me.nbxCoeficiente.Size = New System.Drawing.Size(80, 21)
        Me.nbxCoeficiente.TabIndex = 2
        '
        'txtOrden
        '
        Me.TryDataBinding(Me.txtOrden, New System.Windows.Forms.Binding("Text", Me, "OrdenRuta", True))
        Me.txtOrden.DisabledBackColor = System.Drawing.Color.White
        Me.txtOrden.Location = New System.Drawing.Point(104, 40)
        Me.txtOrden.Name = "txtOrden"
        Me.txtOrden.Size = New System.Drawing.Size(80, 21)
        Me.txtOrden.TabIndex = 1
        Me.txtOrden.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
