Partial Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCtrlOperacion))
        Dim GrdOperacionOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionDestino_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionVinoMaterial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionVinoCentro_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionVinoMOD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbFactor_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionVinoVarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionVinoAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionMaterial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionCentro_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionMOD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbFactorGlobal_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GrdOperacionVarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerTop = New System.Windows.Forms.SplitContainer()
        Me.FraCabecera = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.pnlDatosOperacion = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraTipoOperacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblTipoOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoOperacion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.UlblDescTipoOperacion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDOrden = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDOrden = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbCantidadOF = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ULblDescAnalisis = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblCantidadOF = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAnalisis = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraOperacionComplementaria = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ulblOperacionComplementaria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraOperacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ClbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblNOperacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CntNOperacion = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmImputGlobales = New System.Windows.Forms.GroupBox()
        Me.ChkImputacionMaterial = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkImputacionCentro = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkImputacionVarios = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkImputacionMOD = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.pnlRight = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraTotales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblTotalOrigen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTotalDestino = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTotalPendiente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbTotalOrigen = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbTotalDestino = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbTotalPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FraGeneradoDesdeAV = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblGeneradoDesdeAV = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlEstado = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.TbcOperaciones = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageReal = New Janus.Windows.UI.Tab.UITabPage()
        Me.SplitDatosOperacion = New System.Windows.Forms.SplitContainer()
        Me.SplDepositos1 = New System.Windows.Forms.SplitContainer()
        Me.FrmOrigen = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdOperacionOrigen = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.SplDepositos2 = New System.Windows.Forms.SplitContainer()
        Me.FrmDestino = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdOperacionDestino = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FraImputacionesDestino = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TbcLineasDestino = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.tbpMaterial = New Janus.Windows.UI.Tab.UITabPage()
        Me.GrdOperacionVinoMaterial = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tbpCentro = New Janus.Windows.UI.Tab.UITabPage()
        Me.GrdOperacionVinoCentro = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpMOD = New Janus.Windows.UI.Tab.UITabPage()
        Me.GrdOperacionVinoMOD = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FrmGrupoOperarios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ULblDescHora = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDHora = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblTipoHora = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFactor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbFactor = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.NtbCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblCantidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmdAsignarOperariosGrupo = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ULblDescGrupo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDGrupo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblGrupoOperario = New Cyrinex.Expertis.Engine.UI.Label()
        Me.tbpVarios = New Janus.Windows.UI.Tab.UITabPage()
        Me.GrdOperacionVinoVarios = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpAnalisis = New Janus.Windows.UI.Tab.UITabPage()
        Me.GrdOperacionVinoAnalisis = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FraImputacionesGlobales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.SplGlobales1 = New System.Windows.Forms.SplitContainer()
        Me.FrmMaterialesGlobal = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdOperacionMaterial = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.SplGlobales2 = New System.Windows.Forms.SplitContainer()
        Me.FrmCentroGlobal = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdOperacionCentro = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.SplGlobales3 = New System.Windows.Forms.SplitContainer()
        Me.FrmMODGlobal = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdOperacionMOD = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FrmGrupoOperariosGlobal = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblCantidadGlobal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ULblDescHoraGlobal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDHoraGlobal = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblTipoHoraGlobal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblFactorGlobal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbFactorGlobal = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.NtbCantidadGlobal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.CmdAsignarOperariosGrupoGlobal = New Cyrinex.Expertis.Engine.UI.Button()
        Me.ULblDescGrupoGlobal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.AdvIDGrupoGlobal = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblGrupoGlobal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrmVariosGlobal = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.GrdOperacionVarios = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.TabPageObservaciones = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlTexto = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        Me.SplitContainerTop.Panel2.SuspendLayout()
        Me.SplitContainerTop.SuspendLayout()
        Me.FraCabecera.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.pnlDatosOperacion.SuspendLayout()
        Me.FraTipoOperacion.SuspendLayout()
        Me.FraOperacionComplementaria.SuspendLayout()
        Me.FraOperacion.SuspendLayout()
        Me.FrmImputGlobales.SuspendLayout()
        Me.pnlRight.SuspendLayout()
        Me.FraTotales.SuspendLayout()
        Me.FraGeneradoDesdeAV.SuspendLayout()
        Me.pnlEstado.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TbcOperaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcOperaciones.SuspendLayout()
        Me.TabPageReal.SuspendLayout()
        Me.SplitDatosOperacion.Panel1.SuspendLayout()
        Me.SplitDatosOperacion.Panel2.SuspendLayout()
        Me.SplitDatosOperacion.SuspendLayout()
        Me.SplDepositos1.Panel1.SuspendLayout()
        Me.SplDepositos1.Panel2.SuspendLayout()
        Me.SplDepositos1.SuspendLayout()
        Me.FrmOrigen.SuspendLayout()
        CType(Me.GrdOperacionOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplDepositos2.Panel1.SuspendLayout()
        Me.SplDepositos2.Panel2.SuspendLayout()
        Me.SplDepositos2.SuspendLayout()
        Me.FrmDestino.SuspendLayout()
        CType(Me.GrdOperacionDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraImputacionesDestino.SuspendLayout()
        CType(Me.TbcLineasDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcLineasDestino.SuspendLayout()
        Me.tbpMaterial.SuspendLayout()
        CType(Me.GrdOperacionVinoMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCentro.SuspendLayout()
        CType(Me.GrdOperacionVinoCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpMOD.SuspendLayout()
        CType(Me.GrdOperacionVinoMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmGrupoOperarios.SuspendLayout()
        CType(Me.CmbFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpVarios.SuspendLayout()
        CType(Me.GrdOperacionVinoVarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpAnalisis.SuspendLayout()
        CType(Me.GrdOperacionVinoAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraImputacionesGlobales.SuspendLayout()
        Me.SplGlobales1.Panel1.SuspendLayout()
        Me.SplGlobales1.Panel2.SuspendLayout()
        Me.SplGlobales1.SuspendLayout()
        Me.FrmMaterialesGlobal.SuspendLayout()
        CType(Me.GrdOperacionMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplGlobales2.Panel1.SuspendLayout()
        Me.SplGlobales2.Panel2.SuspendLayout()
        Me.SplGlobales2.SuspendLayout()
        Me.FrmCentroGlobal.SuspendLayout()
        CType(Me.GrdOperacionCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplGlobales3.Panel1.SuspendLayout()
        Me.SplGlobales3.Panel2.SuspendLayout()
        Me.SplGlobales3.SuspendLayout()
        Me.FrmMODGlobal.SuspendLayout()
        CType(Me.GrdOperacionMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmGrupoOperariosGlobal.SuspendLayout()
        CType(Me.CmbFactorGlobal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmVariosGlobal.SuspendLayout()
        CType(Me.GrdOperacionVarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageObservaciones.SuspendLayout()
        Me.pnlTexto.SuspendLayout()
        Me.FraObservaciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.AllowDrop = True
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        Me.SplitContainerMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SplitContainerTop)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.AllowDrop = True
        Me.SplitContainerMain.Panel2.Controls.Add(Me.TbcOperaciones)
        Me.SplitContainerMain.Size = New System.Drawing.Size(953, 737)
        Me.SplitContainerMain.SplitterDistance = 220
        Me.SplitContainerMain.TabIndex = 1
        '
        'SplitContainerTop
        '
        Me.SplitContainerTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerTop.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerTop.Name = "SplitContainerTop"
        Me.SplitContainerTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainerTop.Panel1Collapsed = True
        '
        'SplitContainerTop.Panel2
        '
        Me.SplitContainerTop.Panel2.Controls.Add(Me.FraCabecera)
        Me.SplitContainerTop.Size = New System.Drawing.Size(953, 220)
        Me.SplitContainerTop.SplitterDistance = 25
        Me.SplitContainerTop.TabIndex = 119
        '
        'FraCabecera
        '
        Me.FraCabecera.Controls.Add(Me.PnlCabecera)
        Me.FraCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FraCabecera.Name = "FraCabecera"
        Me.FraCabecera.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FraCabecera.Size = New System.Drawing.Size(953, 220)
        Me.FraCabecera.TabIndex = 0
        Me.FraCabecera.TabStop = False
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.pnlDatosOperacion)
        Me.PnlCabecera.Controls.Add(Me.FrmImputGlobales)
        Me.PnlCabecera.Controls.Add(Me.pnlRight)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlCabecera.Location = New System.Drawing.Point(3, 14)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(947, 206)
        Me.PnlCabecera.TabIndex = 1
        '
        'pnlDatosOperacion
        '
        Me.pnlDatosOperacion.Controls.Add(Me.FraTipoOperacion)
        Me.pnlDatosOperacion.Controls.Add(Me.FraOperacionComplementaria)
        Me.pnlDatosOperacion.Controls.Add(Me.FraOperacion)
        Me.pnlDatosOperacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatosOperacion.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatosOperacion.Name = "pnlDatosOperacion"
        Me.pnlDatosOperacion.Size = New System.Drawing.Size(565, 206)
        Me.pnlDatosOperacion.TabIndex = 123
        '
        'FraTipoOperacion
        '
        Me.FraTipoOperacion.Controls.Add(Me.lblTipoOperacion)
        Me.FraTipoOperacion.Controls.Add(Me.AdvIDTipoOperacion)
        Me.FraTipoOperacion.Controls.Add(Me.UlblDescTipoOperacion)
        Me.FraTipoOperacion.Controls.Add(Me.AdvIDOrden)
        Me.FraTipoOperacion.Controls.Add(Me.LblIDOrden)
        Me.FraTipoOperacion.Controls.Add(Me.NtbCantidadOF)
        Me.FraTipoOperacion.Controls.Add(Me.ULblDescAnalisis)
        Me.FraTipoOperacion.Controls.Add(Me.LblCantidadOF)
        Me.FraTipoOperacion.Controls.Add(Me.AdvIDAnalisis)
        Me.FraTipoOperacion.Controls.Add(Me.lblAnalisis)
        Me.FraTipoOperacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTipoOperacion.Location = New System.Drawing.Point(0, 43)
        Me.FraTipoOperacion.Name = "FraTipoOperacion"
        Me.FraTipoOperacion.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FraTipoOperacion.Size = New System.Drawing.Size(565, 125)
        Me.FraTipoOperacion.TabIndex = 122
        Me.FraTipoOperacion.TabStop = False
        Me.FraTipoOperacion.Text = "Tipo Operación"
        '
        'lblTipoOperacion
        '
        Me.lblTipoOperacion.Location = New System.Drawing.Point(14, 27)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(93, 13)
        Me.lblTipoOperacion.TabIndex = 90
        Me.lblTipoOperacion.Text = "Tipo Operación"
        '
        'AdvIDTipoOperacion
        '
        Me.AdvIDTipoOperacion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoOperacion", Me.UlblDescTipoOperacion)})
        Me.AdvIDTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoOperacion.EntityName = "BdgTipoOperacion"
        Me.AdvIDTipoOperacion.Location = New System.Drawing.Point(124, 22)
        Me.AdvIDTipoOperacion.Name = "AdvIDTipoOperacion"
        Me.AdvIDTipoOperacion.PrimaryDataFields = "IDTipoOperacion"
        Me.AdvIDTipoOperacion.SecondaryDataFields = "IDTipoOperacion"
        Me.AdvIDTipoOperacion.Size = New System.Drawing.Size(119, 23)
        Me.AdvIDTipoOperacion.TabIndex = 0
        '
        'UlblDescTipoOperacion
        '
        Me.UlblDescTipoOperacion.Location = New System.Drawing.Point(246, 23)
        Me.UlblDescTipoOperacion.Name = "UlblDescTipoOperacion"
        Me.UlblDescTipoOperacion.Size = New System.Drawing.Size(236, 21)
        Me.UlblDescTipoOperacion.TabIndex = 95
        Me.UlblDescTipoOperacion.UseMnemonic = False
        '
        'AdvIDOrden
        '
        Me.AdvIDOrden.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOrden.DisplayField = "NOrden"
        Me.AdvIDOrden.EntityName = "OrdenFabricacion"
        Me.AdvIDOrden.Location = New System.Drawing.Point(124, 52)
        Me.AdvIDOrden.Name = "AdvIDOrden"
        Me.AdvIDOrden.PrimaryDataFields = "IDOrden"
        Me.AdvIDOrden.SecondaryDataFields = "IDOrden"
        Me.AdvIDOrden.Size = New System.Drawing.Size(119, 23)
        Me.AdvIDOrden.TabIndex = 1
        '
        'LblIDOrden
        '
        Me.LblIDOrden.Location = New System.Drawing.Point(14, 57)
        Me.LblIDOrden.Name = "LblIDOrden"
        Me.LblIDOrden.Size = New System.Drawing.Size(109, 13)
        Me.LblIDOrden.TabIndex = 109
        Me.LblIDOrden.Text = "Orden Fabricación"
        '
        'NtbCantidadOF
        '
        Me.NtbCantidadOF.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidadOF.Location = New System.Drawing.Point(399, 52)
        Me.NtbCantidadOF.Name = "NtbCantidadOF"
        Me.NtbCantidadOF.Size = New System.Drawing.Size(101, 21)
        Me.NtbCantidadOF.TabIndex = 2
        '
        'ULblDescAnalisis
        '
        Me.ULblDescAnalisis.Location = New System.Drawing.Point(246, 85)
        Me.ULblDescAnalisis.Name = "ULblDescAnalisis"
        Me.ULblDescAnalisis.Size = New System.Drawing.Size(236, 21)
        Me.ULblDescAnalisis.TabIndex = 99
        Me.ULblDescAnalisis.UseMnemonic = False
        '
        'LblCantidadOF
        '
        Me.LblCantidadOF.Location = New System.Drawing.Point(271, 56)
        Me.LblCantidadOF.Name = "LblCantidadOF"
        Me.LblCantidadOF.Size = New System.Drawing.Size(83, 13)
        Me.LblCantidadOF.TabIndex = 111
        Me.LblCantidadOF.Text = "Cantidad O.F."
        '
        'AdvIDAnalisis
        '
        Me.AdvIDAnalisis.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescAnalisis", Me.ULblDescAnalisis)})
        Me.AdvIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAnalisis.EntityName = "BdgAnalisis"
        Me.AdvIDAnalisis.Location = New System.Drawing.Point(124, 83)
        Me.AdvIDAnalisis.Name = "AdvIDAnalisis"
        Me.AdvIDAnalisis.PrimaryDataFields = "IDAnalisis"
        Me.AdvIDAnalisis.SecondaryDataFields = "IDAnalisis"
        Me.AdvIDAnalisis.Size = New System.Drawing.Size(119, 23)
        Me.AdvIDAnalisis.TabIndex = 3
        '
        'lblAnalisis
        '
        Me.lblAnalisis.Location = New System.Drawing.Point(14, 88)
        Me.lblAnalisis.Name = "lblAnalisis"
        Me.lblAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblAnalisis.TabIndex = 91
        Me.lblAnalisis.Text = "Análisis"
        '
        'FraOperacionComplementaria
        '
        Me.FraOperacionComplementaria.Controls.Add(Me.ulblOperacionComplementaria)
        Me.FraOperacionComplementaria.Controls.Add(Me.Label1)
        Me.FraOperacionComplementaria.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraOperacionComplementaria.Location = New System.Drawing.Point(0, 168)
        Me.FraOperacionComplementaria.Name = "FraOperacionComplementaria"
        Me.FraOperacionComplementaria.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FraOperacionComplementaria.Size = New System.Drawing.Size(565, 38)
        Me.FraOperacionComplementaria.TabIndex = 113
        Me.FraOperacionComplementaria.TabStop = False
        Me.FraOperacionComplementaria.Text = "Operación"
        '
        'ulblOperacionComplementaria
        '
        Me.ulblOperacionComplementaria.Location = New System.Drawing.Point(412, 14)
        Me.ulblOperacionComplementaria.Name = "ulblOperacionComplementaria"
        Me.ulblOperacionComplementaria.Size = New System.Drawing.Size(137, 21)
        Me.ulblOperacionComplementaria.TabIndex = 96
        Me.ulblOperacionComplementaria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ulblOperacionComplementaria.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(320, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Nº Operación"
        '
        'FraOperacion
        '
        Me.FraOperacion.Controls.Add(Me.ClbFecha)
        Me.FraOperacion.Controls.Add(Me.LblNOperacion)
        Me.FraOperacion.Controls.Add(Me.CntNOperacion)
        Me.FraOperacion.Controls.Add(Me.lblFecha)
        Me.FraOperacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraOperacion.Location = New System.Drawing.Point(0, 0)
        Me.FraOperacion.Name = "FraOperacion"
        Me.FraOperacion.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FraOperacion.Size = New System.Drawing.Size(565, 43)
        Me.FraOperacion.TabIndex = 121
        Me.FraOperacion.TabStop = False
        Me.FraOperacion.Text = "Operación"
        '
        'ClbFecha
        '
        Me.ClbFecha.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Long
        Me.ClbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFecha.Location = New System.Drawing.Point(328, 13)
        Me.ClbFecha.Name = "ClbFecha"
        Me.ClbFecha.Size = New System.Drawing.Size(221, 21)
        Me.ClbFecha.TabIndex = 1
        '
        'LblNOperacion
        '
        Me.LblNOperacion.Location = New System.Drawing.Point(14, 18)
        Me.LblNOperacion.Name = "LblNOperacion"
        Me.LblNOperacion.Size = New System.Drawing.Size(83, 13)
        Me.LblNOperacion.TabIndex = 89
        Me.LblNOperacion.Text = "Nº Operación"
        '
        'CntNOperacion
        '
        Me.CntNOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.CntNOperacion.Enabled = False
        Me.CntNOperacion.Location = New System.Drawing.Point(124, 13)
        Me.CntNOperacion.Name = "CntNOperacion"
        Me.CntNOperacion.Size = New System.Drawing.Size(119, 23)
        Me.CntNOperacion.TabIndex = 0
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(271, 17)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 100
        Me.lblFecha.Text = "Fecha"
        '
        'FrmImputGlobales
        '
        Me.FrmImputGlobales.Controls.Add(Me.ChkImputacionMaterial)
        Me.FrmImputGlobales.Controls.Add(Me.ChkImputacionCentro)
        Me.FrmImputGlobales.Controls.Add(Me.ChkImputacionVarios)
        Me.FrmImputGlobales.Controls.Add(Me.ChkImputacionMOD)
        Me.FrmImputGlobales.Dock = System.Windows.Forms.DockStyle.Right
        Me.FrmImputGlobales.Location = New System.Drawing.Point(565, 0)
        Me.FrmImputGlobales.Name = "FrmImputGlobales"
        Me.FrmImputGlobales.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmImputGlobales.Size = New System.Drawing.Size(144, 206)
        Me.FrmImputGlobales.TabIndex = 108
        Me.FrmImputGlobales.TabStop = False
        Me.FrmImputGlobales.Text = "Imputaciones Globales"
        '
        'ChkImputacionMaterial
        '
        Me.ChkImputacionMaterial.Location = New System.Drawing.Point(29, 44)
        Me.ChkImputacionMaterial.Name = "ChkImputacionMaterial"
        Me.ChkImputacionMaterial.Size = New System.Drawing.Size(88, 23)
        Me.ChkImputacionMaterial.TabIndex = 33
        Me.ChkImputacionMaterial.Text = "Materiales"
        '
        'ChkImputacionCentro
        '
        Me.ChkImputacionCentro.Location = New System.Drawing.Point(29, 72)
        Me.ChkImputacionCentro.Name = "ChkImputacionCentro"
        Me.ChkImputacionCentro.Size = New System.Drawing.Size(75, 23)
        Me.ChkImputacionCentro.TabIndex = 34
        Me.ChkImputacionCentro.Text = "Centros"
        '
        'ChkImputacionVarios
        '
        Me.ChkImputacionVarios.Location = New System.Drawing.Point(29, 133)
        Me.ChkImputacionVarios.Name = "ChkImputacionVarios"
        Me.ChkImputacionVarios.Size = New System.Drawing.Size(64, 23)
        Me.ChkImputacionVarios.TabIndex = 36
        Me.ChkImputacionVarios.Text = "Varios"
        '
        'ChkImputacionMOD
        '
        Me.ChkImputacionMOD.Location = New System.Drawing.Point(29, 103)
        Me.ChkImputacionMOD.Name = "ChkImputacionMOD"
        Me.ChkImputacionMOD.Size = New System.Drawing.Size(55, 23)
        Me.ChkImputacionMOD.TabIndex = 35
        Me.ChkImputacionMOD.Text = "MOD"
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.FraTotales)
        Me.pnlRight.Controls.Add(Me.FraGeneradoDesdeAV)
        Me.pnlRight.Controls.Add(Me.pnlEstado)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(709, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(238, 206)
        Me.pnlRight.TabIndex = 120
        '
        'FraTotales
        '
        Me.FraTotales.Controls.Add(Me.LblTotalOrigen)
        Me.FraTotales.Controls.Add(Me.LblTotalDestino)
        Me.FraTotales.Controls.Add(Me.LblTotalPendiente)
        Me.FraTotales.Controls.Add(Me.NtbTotalOrigen)
        Me.FraTotales.Controls.Add(Me.NtbTotalDestino)
        Me.FraTotales.Controls.Add(Me.NtbTotalPendiente)
        Me.FraTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTotales.Location = New System.Drawing.Point(0, 72)
        Me.FraTotales.Name = "FraTotales"
        Me.FraTotales.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FraTotales.Size = New System.Drawing.Size(238, 134)
        Me.FraTotales.TabIndex = 122
        Me.FraTotales.TabStop = False
        Me.FraTotales.Text = "Litros Totales"
        '
        'LblTotalOrigen
        '
        Me.LblTotalOrigen.Location = New System.Drawing.Point(29, 38)
        Me.LblTotalOrigen.Name = "LblTotalOrigen"
        Me.LblTotalOrigen.Size = New System.Drawing.Size(45, 13)
        Me.LblTotalOrigen.TabIndex = 102
        Me.LblTotalOrigen.Text = "Origen"
        '
        'LblTotalDestino
        '
        Me.LblTotalDestino.Location = New System.Drawing.Point(29, 67)
        Me.LblTotalDestino.Name = "LblTotalDestino"
        Me.LblTotalDestino.Size = New System.Drawing.Size(54, 13)
        Me.LblTotalDestino.TabIndex = 103
        Me.LblTotalDestino.Text = "Destino "
        '
        'LblTotalPendiente
        '
        Me.LblTotalPendiente.Location = New System.Drawing.Point(29, 96)
        Me.LblTotalPendiente.Name = "LblTotalPendiente"
        Me.LblTotalPendiente.Size = New System.Drawing.Size(63, 13)
        Me.LblTotalPendiente.TabIndex = 104
        Me.LblTotalPendiente.Text = "Pendiente"
        '
        'NtbTotalOrigen
        '
        Me.NtbTotalOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalOrigen.Enabled = False
        Me.NtbTotalOrigen.Location = New System.Drawing.Point(116, 37)
        Me.NtbTotalOrigen.Name = "NtbTotalOrigen"
        Me.NtbTotalOrigen.Size = New System.Drawing.Size(96, 21)
        Me.NtbTotalOrigen.TabIndex = 105
        '
        'NtbTotalDestino
        '
        Me.NtbTotalDestino.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalDestino.Enabled = False
        Me.NtbTotalDestino.Location = New System.Drawing.Point(116, 66)
        Me.NtbTotalDestino.Name = "NtbTotalDestino"
        Me.NtbTotalDestino.Size = New System.Drawing.Size(96, 21)
        Me.NtbTotalDestino.TabIndex = 106
        '
        'NtbTotalPendiente
        '
        Me.NtbTotalPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalPendiente.Enabled = False
        Me.NtbTotalPendiente.Location = New System.Drawing.Point(116, 95)
        Me.NtbTotalPendiente.Name = "NtbTotalPendiente"
        Me.NtbTotalPendiente.Size = New System.Drawing.Size(96, 21)
        Me.NtbTotalPendiente.TabIndex = 107
        '
        'FraGeneradoDesdeAV
        '
        Me.FraGeneradoDesdeAV.Controls.Add(Me.lblGeneradoDesdeAV)
        Me.FraGeneradoDesdeAV.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraGeneradoDesdeAV.Location = New System.Drawing.Point(0, 36)
        Me.FraGeneradoDesdeAV.Name = "FraGeneradoDesdeAV"
        Me.FraGeneradoDesdeAV.Size = New System.Drawing.Size(238, 36)
        Me.FraGeneradoDesdeAV.TabIndex = 120
        Me.FraGeneradoDesdeAV.TabStop = False
        Me.FraGeneradoDesdeAV.Visible = False
        '
        'lblGeneradoDesdeAV
        '
        Me.lblGeneradoDesdeAV.Location = New System.Drawing.Point(44, 15)
        Me.lblGeneradoDesdeAV.Name = "lblGeneradoDesdeAV"
        Me.lblGeneradoDesdeAV.Size = New System.Drawing.Size(149, 13)
        Me.lblGeneradoDesdeAV.TabIndex = 117
        Me.lblGeneradoDesdeAV.Text = "Generado desde Albarán"
        '
        'pnlEstado
        '
        Me.pnlEstado.Controls.Add(Me.lblEstado)
        Me.pnlEstado.Controls.Add(Me.cbxEstado)
        Me.pnlEstado.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEstado.Location = New System.Drawing.Point(0, 0)
        Me.pnlEstado.Name = "pnlEstado"
        Me.pnlEstado.Size = New System.Drawing.Size(238, 36)
        Me.pnlEstado.TabIndex = 119
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(12, 11)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 117
        Me.lblEstado.Text = "Estado"
        '
        'cbxEstado
        '
        Me.cbxEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "Text"
        Me.cbxEstado.Enabled = False
        Me.cbxEstado.Location = New System.Drawing.Point(71, 7)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(129, 21)
        Me.cbxEstado.TabIndex = 116
        Me.cbxEstado.ValueMember = "Value"
        '
        'TbcOperaciones
        '
        Me.TbcOperaciones.BackColor = System.Drawing.Color.White
        Me.TbcOperaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcOperaciones.Location = New System.Drawing.Point(0, 0)
        Me.TbcOperaciones.Name = "TbcOperaciones"
        Me.TbcOperaciones.Size = New System.Drawing.Size(953, 513)
        Me.TbcOperaciones.TabIndex = 5
        Me.TbcOperaciones.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageReal, Me.TabPageObservaciones})
        Me.TbcOperaciones.UseThemes = True
        '
        'TabPageReal
        '
        Me.TabPageReal.Controls.Add(Me.SplitDatosOperacion)
        Me.TabPageReal.Key = "Real"
        Me.TabPageReal.Location = New System.Drawing.Point(1, 21)
        Me.TabPageReal.Name = "TabPageReal"
        Me.TabPageReal.Size = New System.Drawing.Size(951, 491)
        Me.TabPageReal.TabStop = True
        Me.TabPageReal.Text = "Depósitos"
        '
        'SplitDatosOperacion
        '
        Me.SplitDatosOperacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitDatosOperacion.Location = New System.Drawing.Point(0, 0)
        Me.SplitDatosOperacion.Name = "SplitDatosOperacion"
        '
        'SplitDatosOperacion.Panel1
        '
        Me.SplitDatosOperacion.Panel1.Controls.Add(Me.SplDepositos1)
        '
        'SplitDatosOperacion.Panel2
        '
        Me.SplitDatosOperacion.Panel2.Controls.Add(Me.FraImputacionesGlobales)
        Me.SplitDatosOperacion.Size = New System.Drawing.Size(951, 491)
        Me.SplitDatosOperacion.SplitterDistance = 489
        Me.SplitDatosOperacion.TabIndex = 7
        '
        'SplDepositos1
        '
        Me.SplDepositos1.BackColor = System.Drawing.SystemColors.Highlight
        Me.SplDepositos1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplDepositos1.Location = New System.Drawing.Point(0, 0)
        Me.SplDepositos1.Name = "SplDepositos1"
        Me.SplDepositos1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplDepositos1.Panel1
        '
        Me.SplDepositos1.Panel1.Controls.Add(Me.FrmOrigen)
        '
        'SplDepositos1.Panel2
        '
        Me.SplDepositos1.Panel2.Controls.Add(Me.SplDepositos2)
        Me.SplDepositos1.Size = New System.Drawing.Size(489, 491)
        Me.SplDepositos1.SplitterDistance = 137
        Me.SplDepositos1.SplitterWidth = 1
        Me.SplDepositos1.TabIndex = 10
        '
        'FrmOrigen
        '
        Me.FrmOrigen.Controls.Add(Me.GrdOperacionOrigen)
        Me.FrmOrigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmOrigen.Location = New System.Drawing.Point(0, 0)
        Me.FrmOrigen.Name = "FrmOrigen"
        Me.FrmOrigen.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmOrigen.Size = New System.Drawing.Size(489, 137)
        Me.FrmOrigen.TabIndex = 3
        Me.FrmOrigen.TabStop = False
        Me.FrmOrigen.Text = "ORIGEN"
        '
        'GrdOperacionOrigen
        '
        Me.GrdOperacionOrigen.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoMermaVino", "BdgTipoMermaVino", "IDTipoMermaVino", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoMermaVino", "DescTipoMermaVino")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDeposito", "BdgDeposito", "IDDeposito", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Capacidad", "Capacidad"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Ocupacion", "Ocupacion"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoDeposito", "TipoDeposito"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUDMedida", "IDUDDeposito")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUDInterna", "IDUDMedida")}))})
        Me.GrdOperacionOrigen.AllowDrop = True
        GrdOperacionOrigen_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionOrigen_DesignTimeLayout.LayoutString")
        Me.GrdOperacionOrigen.DesignTimeLayout = GrdOperacionOrigen_DesignTimeLayout
        Me.GrdOperacionOrigen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionOrigen.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionOrigen.EntityName = ""
        Me.GrdOperacionOrigen.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionOrigen.FrozenColumns = 2
        Me.GrdOperacionOrigen.Location = New System.Drawing.Point(3, 14)
        Me.GrdOperacionOrigen.Name = "GrdOperacionOrigen"
        Me.GrdOperacionOrigen.PrimaryDataFields = ""
        Me.GrdOperacionOrigen.SecondaryDataFields = ""
        Me.GrdOperacionOrigen.Size = New System.Drawing.Size(483, 123)
        Me.GrdOperacionOrigen.TabIndex = 2
        Me.GrdOperacionOrigen.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionOrigen.ViewName = ""
        '
        'SplDepositos2
        '
        Me.SplDepositos2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplDepositos2.Location = New System.Drawing.Point(0, 0)
        Me.SplDepositos2.Name = "SplDepositos2"
        Me.SplDepositos2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplDepositos2.Panel1
        '
        Me.SplDepositos2.Panel1.Controls.Add(Me.FrmDestino)
        '
        'SplDepositos2.Panel2
        '
        Me.SplDepositos2.Panel2.Controls.Add(Me.FraImputacionesDestino)
        Me.SplDepositos2.Size = New System.Drawing.Size(489, 353)
        Me.SplDepositos2.SplitterDistance = 138
        Me.SplDepositos2.SplitterWidth = 1
        Me.SplDepositos2.TabIndex = 0
        '
        'FrmDestino
        '
        Me.FrmDestino.Controls.Add(Me.GrdOperacionDestino)
        Me.FrmDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDestino.Location = New System.Drawing.Point(0, 0)
        Me.FrmDestino.Name = "FrmDestino"
        Me.FrmDestino.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmDestino.Size = New System.Drawing.Size(489, 138)
        Me.FrmDestino.TabIndex = 6
        Me.FrmDestino.TabStop = False
        Me.FrmDestino.Text = "DESTINO"
        '
        'GrdOperacionDestino
        '
        Me.GrdOperacionDestino.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDeposito", "BdgDeposito", "IDDeposito", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Capacidad", "Capacidad"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Ocupacion", "Ocupacion"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoDeposito", "TipoDeposito"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUDMedida", "IDUDDeposito")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUDInterna", "IDUDMedida")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstadoVino", "BdgEstadoVino", "IDEstadoVino"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDBarrica", "BdgBarrica", "IDBarrica"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NOrden", "OrdenFabricacion", "NOrden", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOrden", "IDOrden")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDEstructura", "ArticuloEstructura", "IDEstructura")})
        Me.GrdOperacionDestino.AllowDrop = True
        GrdOperacionDestino_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionDestino_DesignTimeLayout.LayoutString")
        Me.GrdOperacionDestino.DesignTimeLayout = GrdOperacionDestino_DesignTimeLayout
        Me.GrdOperacionDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionDestino.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionDestino.EntityName = ""
        Me.GrdOperacionDestino.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionDestino.FrozenColumns = 3
        Me.GrdOperacionDestino.Location = New System.Drawing.Point(3, 14)
        Me.GrdOperacionDestino.Name = "GrdOperacionDestino"
        Me.GrdOperacionDestino.PrimaryDataFields = ""
        Me.GrdOperacionDestino.SecondaryDataFields = ""
        Me.GrdOperacionDestino.Size = New System.Drawing.Size(483, 124)
        Me.GrdOperacionDestino.TabIndex = 5
        Me.GrdOperacionDestino.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionDestino.ViewName = ""
        '
        'FraImputacionesDestino
        '
        Me.FraImputacionesDestino.Controls.Add(Me.TbcLineasDestino)
        Me.FraImputacionesDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraImputacionesDestino.Location = New System.Drawing.Point(0, 0)
        Me.FraImputacionesDestino.Name = "FraImputacionesDestino"
        Me.FraImputacionesDestino.Size = New System.Drawing.Size(489, 214)
        Me.FraImputacionesDestino.TabIndex = 7
        Me.FraImputacionesDestino.TabStop = False
        Me.FraImputacionesDestino.Text = "Imputaciones Destino"
        '
        'TbcLineasDestino
        '
        Me.TbcLineasDestino.BackColor = System.Drawing.Color.White
        Me.TbcLineasDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcLineasDestino.Location = New System.Drawing.Point(3, 17)
        Me.TbcLineasDestino.Name = "TbcLineasDestino"
        Me.TbcLineasDestino.Size = New System.Drawing.Size(483, 194)
        Me.TbcLineasDestino.TabIndex = 9
        Me.TbcLineasDestino.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tbpMaterial, Me.tbpCentro, Me.tbpMOD, Me.tbpVarios, Me.tbpAnalisis})
        Me.TbcLineasDestino.UseThemes = True
        '
        'tbpMaterial
        '
        Me.tbpMaterial.Controls.Add(Me.GrdOperacionVinoMaterial)
        Me.tbpMaterial.Key = "Materiales"
        Me.tbpMaterial.Location = New System.Drawing.Point(1, 21)
        Me.tbpMaterial.Name = "tbpMaterial"
        Me.tbpMaterial.Size = New System.Drawing.Size(481, 172)
        Me.tbpMaterial.TabStop = True
        Me.tbpMaterial.Text = "Materiales"
        '
        'GrdOperacionVinoMaterial
        '
        Me.GrdOperacionVinoMaterial.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("GestionStockPorLotes", "GestionStockPorLotes")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "ArticuloAlmacen", "IDAlmacen")})
        GrdOperacionVinoMaterial_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionVinoMaterial_DesignTimeLayout.LayoutString")
        Me.GrdOperacionVinoMaterial.DesignTimeLayout = GrdOperacionVinoMaterial_DesignTimeLayout
        Me.GrdOperacionVinoMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionVinoMaterial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionVinoMaterial.EntityName = ""
        Me.GrdOperacionVinoMaterial.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionVinoMaterial.FrozenColumns = 2
        Me.GrdOperacionVinoMaterial.ImageList = Me.ImageList1
        Me.GrdOperacionVinoMaterial.Location = New System.Drawing.Point(0, 0)
        Me.GrdOperacionVinoMaterial.Name = "GrdOperacionVinoMaterial"
        Me.GrdOperacionVinoMaterial.PrimaryDataFields = ""
        Me.GrdOperacionVinoMaterial.RequeryManually = True
        Me.GrdOperacionVinoMaterial.SecondaryDataFields = ""
        Me.GrdOperacionVinoMaterial.Size = New System.Drawing.Size(481, 172)
        Me.GrdOperacionVinoMaterial.TabIndex = 1
        Me.GrdOperacionVinoMaterial.Tag = ""
        Me.GrdOperacionVinoMaterial.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionVinoMaterial.ViewName = ""
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cubes_yellow.ico")
        Me.ImageList1.Images.SetKeyName(1, "xRecepcionCompras.ico")
        '
        'tbpCentro
        '
        Me.tbpCentro.Controls.Add(Me.GrdOperacionVinoCentro)
        Me.tbpCentro.Key = "Maquinas"
        Me.tbpCentro.Location = New System.Drawing.Point(1, 21)
        Me.tbpCentro.Name = "tbpCentro"
        Me.tbpCentro.Size = New System.Drawing.Size(481, 172)
        Me.tbpCentro.TabStop = True
        Me.tbpCentro.Text = "Centros"
        Me.tbpCentro.Visible = False
        '
        'GrdOperacionVinoCentro
        '
        Me.GrdOperacionVinoCentro.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDIncidencia", "Incidencia", "IDIncidencia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro")}))})
        GrdOperacionVinoCentro_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionVinoCentro_DesignTimeLayout.LayoutString")
        Me.GrdOperacionVinoCentro.DesignTimeLayout = GrdOperacionVinoCentro_DesignTimeLayout
        Me.GrdOperacionVinoCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionVinoCentro.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionVinoCentro.EntityName = ""
        Me.GrdOperacionVinoCentro.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionVinoCentro.FrozenColumns = 2
        Me.GrdOperacionVinoCentro.Location = New System.Drawing.Point(0, 0)
        Me.GrdOperacionVinoCentro.Name = "GrdOperacionVinoCentro"
        Me.GrdOperacionVinoCentro.PrimaryDataFields = ""
        Me.GrdOperacionVinoCentro.RequeryManually = True
        Me.GrdOperacionVinoCentro.SecondaryDataFields = ""
        Me.GrdOperacionVinoCentro.Size = New System.Drawing.Size(481, 172)
        Me.GrdOperacionVinoCentro.TabIndex = 1
        Me.GrdOperacionVinoCentro.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionVinoCentro.ViewName = ""
        '
        'tbpMOD
        '
        Me.tbpMOD.Controls.Add(Me.GrdOperacionVinoMOD)
        Me.tbpMOD.Controls.Add(Me.FrmGrupoOperarios)
        Me.tbpMOD.Key = "MOD"
        Me.tbpMOD.Location = New System.Drawing.Point(1, 21)
        Me.tbpMOD.Name = "tbpMOD"
        Me.tbpMOD.Size = New System.Drawing.Size(481, 172)
        Me.tbpMOD.TabStop = True
        Me.tbpMOD.Text = "Mano de Obra"
        Me.tbpMOD.Visible = False
        '
        'GrdOperacionVinoMOD
        '
        Me.GrdOperacionVinoMOD.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria")})
        GrdOperacionVinoMOD_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionVinoMOD_DesignTimeLayout.LayoutString")
        Me.GrdOperacionVinoMOD.DesignTimeLayout = GrdOperacionVinoMOD_DesignTimeLayout
        Me.GrdOperacionVinoMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionVinoMOD.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionVinoMOD.EntityName = ""
        Me.GrdOperacionVinoMOD.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionVinoMOD.FrozenColumns = 2
        Me.GrdOperacionVinoMOD.Location = New System.Drawing.Point(0, 83)
        Me.GrdOperacionVinoMOD.Name = "GrdOperacionVinoMOD"
        Me.GrdOperacionVinoMOD.PrimaryDataFields = ""
        Me.GrdOperacionVinoMOD.RequeryManually = True
        Me.GrdOperacionVinoMOD.SecondaryDataFields = ""
        Me.GrdOperacionVinoMOD.Size = New System.Drawing.Size(481, 89)
        Me.GrdOperacionVinoMOD.TabIndex = 1
        Me.GrdOperacionVinoMOD.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionVinoMOD.ViewName = ""
        '
        'FrmGrupoOperarios
        '
        Me.FrmGrupoOperarios.Controls.Add(Me.ULblDescHora)
        Me.FrmGrupoOperarios.Controls.Add(Me.AdvIDHora)
        Me.FrmGrupoOperarios.Controls.Add(Me.LblTipoHora)
        Me.FrmGrupoOperarios.Controls.Add(Me.LblFactor)
        Me.FrmGrupoOperarios.Controls.Add(Me.CmbFactor)
        Me.FrmGrupoOperarios.Controls.Add(Me.NtbCantidad)
        Me.FrmGrupoOperarios.Controls.Add(Me.LblCantidad)
        Me.FrmGrupoOperarios.Controls.Add(Me.CmdAsignarOperariosGrupo)
        Me.FrmGrupoOperarios.Controls.Add(Me.ULblDescGrupo)
        Me.FrmGrupoOperarios.Controls.Add(Me.AdvIDGrupo)
        Me.FrmGrupoOperarios.Controls.Add(Me.LblGrupoOperario)
        Me.FrmGrupoOperarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmGrupoOperarios.Location = New System.Drawing.Point(0, 0)
        Me.FrmGrupoOperarios.Name = "FrmGrupoOperarios"
        Me.FrmGrupoOperarios.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmGrupoOperarios.Size = New System.Drawing.Size(481, 83)
        Me.FrmGrupoOperarios.TabIndex = 3
        Me.FrmGrupoOperarios.TabStop = False
        Me.FrmGrupoOperarios.Text = "Asignación de Operarios de un Grupo"
        '
        'ULblDescHora
        '
        Me.ULblDescHora.Location = New System.Drawing.Point(139, 51)
        Me.ULblDescHora.Name = "ULblDescHora"
        Me.ULblDescHora.Size = New System.Drawing.Size(111, 23)
        Me.ULblDescHora.TabIndex = 26
        Me.ULblDescHora.UseMnemonic = False
        '
        'AdvIDHora
        '
        Me.AdvIDHora.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescHora", Me.ULblDescHora)})
        Me.AdvIDHora.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDHora.EntityName = "Hora"
        Me.AdvIDHora.Location = New System.Drawing.Point(54, 51)
        Me.AdvIDHora.Name = "AdvIDHora"
        Me.AdvIDHora.SecondaryDataFields = "IDHora"
        Me.AdvIDHora.Size = New System.Drawing.Size(82, 23)
        Me.AdvIDHora.TabIndex = 1
        '
        'LblTipoHora
        '
        Me.LblTipoHora.Location = New System.Drawing.Point(8, 56)
        Me.LblTipoHora.Name = "LblTipoHora"
        Me.LblTipoHora.Size = New System.Drawing.Size(47, 13)
        Me.LblTipoHora.TabIndex = 25
        Me.LblTipoHora.Text = "T. Hora"
        '
        'LblFactor
        '
        Me.LblFactor.Location = New System.Drawing.Point(257, 27)
        Me.LblFactor.Name = "LblFactor"
        Me.LblFactor.Size = New System.Drawing.Size(41, 13)
        Me.LblFactor.TabIndex = 2
        Me.LblFactor.Text = "Factor"
        '
        'CmbFactor
        '
        CmbFactor_DesignTimeLayout.LayoutString = resources.GetString("CmbFactor_DesignTimeLayout.LayoutString")
        Me.CmbFactor.DesignTimeLayout = CmbFactor_DesignTimeLayout
        Me.CmbFactor.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFactor.Location = New System.Drawing.Point(300, 23)
        Me.CmbFactor.Name = "CmbFactor"
        Me.CmbFactor.SelectedIndex = -1
        Me.CmbFactor.SelectedItem = Nothing
        Me.CmbFactor.Size = New System.Drawing.Size(86, 21)
        Me.CmbFactor.TabIndex = 2
        '
        'NtbCantidad
        '
        Me.NtbCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidad.Location = New System.Drawing.Point(426, 23)
        Me.NtbCantidad.Name = "NtbCantidad"
        Me.NtbCantidad.Size = New System.Drawing.Size(52, 21)
        Me.NtbCantidad.TabIndex = 3
        '
        'LblCantidad
        '
        Me.LblCantidad.Location = New System.Drawing.Point(392, 27)
        Me.LblCantidad.Name = "LblCantidad"
        Me.LblCantidad.Size = New System.Drawing.Size(38, 13)
        Me.LblCantidad.TabIndex = 4
        Me.LblCantidad.Text = "Cant."
        Me.LblCantidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdAsignarOperariosGrupo
        '
        Me.CmdAsignarOperariosGrupo.Icon = CType(resources.GetObject("CmdAsignarOperariosGrupo.Icon"), System.Drawing.Icon)
        Me.CmdAsignarOperariosGrupo.ImageIndex = 0
        Me.CmdAsignarOperariosGrupo.Location = New System.Drawing.Point(348, 51)
        Me.CmdAsignarOperariosGrupo.Name = "CmdAsignarOperariosGrupo"
        Me.CmdAsignarOperariosGrupo.Size = New System.Drawing.Size(130, 23)
        Me.CmdAsignarOperariosGrupo.TabIndex = 4
        Me.CmdAsignarOperariosGrupo.Text = "Asignar Operarios "
        '
        'ULblDescGrupo
        '
        Me.ULblDescGrupo.Location = New System.Drawing.Point(139, 21)
        Me.ULblDescGrupo.Name = "ULblDescGrupo"
        Me.ULblDescGrupo.Size = New System.Drawing.Size(111, 23)
        Me.ULblDescGrupo.TabIndex = 2
        Me.ULblDescGrupo.UseMnemonic = False
        '
        'AdvIDGrupo
        '
        Me.AdvIDGrupo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupo", Me.ULblDescGrupo), New Cyrinex.Expertis.Engine.UI.ASSelectedField("Factor", Me.CmbFactor), New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDHora", Me.AdvIDHora)})
        Me.AdvIDGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGrupo.EntityName = "Grupo"
        Me.AdvIDGrupo.Location = New System.Drawing.Point(54, 21)
        Me.AdvIDGrupo.Name = "AdvIDGrupo"
        Me.AdvIDGrupo.SecondaryDataFields = "IDGrupo"
        Me.AdvIDGrupo.Size = New System.Drawing.Size(82, 23)
        Me.AdvIDGrupo.TabIndex = 0
        '
        'LblGrupoOperario
        '
        Me.LblGrupoOperario.Location = New System.Drawing.Point(8, 26)
        Me.LblGrupoOperario.Name = "LblGrupoOperario"
        Me.LblGrupoOperario.Size = New System.Drawing.Size(42, 13)
        Me.LblGrupoOperario.TabIndex = 0
        Me.LblGrupoOperario.Text = "Grupo"
        '
        'tbpVarios
        '
        Me.tbpVarios.Controls.Add(Me.GrdOperacionVinoVarios)
        Me.tbpVarios.Key = "Varios"
        Me.tbpVarios.Location = New System.Drawing.Point(1, 21)
        Me.tbpVarios.Name = "tbpVarios"
        Me.tbpVarios.Size = New System.Drawing.Size(949, 192)
        Me.tbpVarios.TabStop = True
        Me.tbpVarios.Text = "Varios"
        Me.tbpVarios.Visible = False
        '
        'GrdOperacionVinoVarios
        '
        Me.GrdOperacionVinoVarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVarios", "Varios", "IDVarios", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVarios", "DescVarios")}))})
        GrdOperacionVinoVarios_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionVinoVarios_DesignTimeLayout.LayoutString")
        Me.GrdOperacionVinoVarios.DesignTimeLayout = GrdOperacionVinoVarios_DesignTimeLayout
        Me.GrdOperacionVinoVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionVinoVarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionVinoVarios.EntityName = ""
        Me.GrdOperacionVinoVarios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionVinoVarios.FrozenColumns = 2
        Me.GrdOperacionVinoVarios.Location = New System.Drawing.Point(0, 0)
        Me.GrdOperacionVinoVarios.Name = "GrdOperacionVinoVarios"
        Me.GrdOperacionVinoVarios.PrimaryDataFields = ""
        Me.GrdOperacionVinoVarios.RequeryManually = True
        Me.GrdOperacionVinoVarios.SecondaryDataFields = ""
        Me.GrdOperacionVinoVarios.Size = New System.Drawing.Size(949, 192)
        Me.GrdOperacionVinoVarios.TabIndex = 0
        Me.GrdOperacionVinoVarios.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionVinoVarios.ViewName = ""
        '
        'tbpAnalisis
        '
        Me.tbpAnalisis.Controls.Add(Me.GrdOperacionVinoAnalisis)
        Me.tbpAnalisis.Key = "Analisis"
        Me.tbpAnalisis.Location = New System.Drawing.Point(1, 21)
        Me.tbpAnalisis.Name = "tbpAnalisis"
        Me.tbpAnalisis.Size = New System.Drawing.Size(481, 172)
        Me.tbpAnalisis.TabStop = True
        Me.tbpAnalisis.Text = "Análisis"
        Me.tbpAnalisis.Visible = False
        '
        'GrdOperacionVinoAnalisis
        '
        Me.GrdOperacionVinoAnalisis.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GrdOperacionVinoAnalisis_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionVinoAnalisis_DesignTimeLayout.LayoutString")
        Me.GrdOperacionVinoAnalisis.DesignTimeLayout = GrdOperacionVinoAnalisis_DesignTimeLayout
        Me.GrdOperacionVinoAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionVinoAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionVinoAnalisis.EntityName = ""
        Me.GrdOperacionVinoAnalisis.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionVinoAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.GrdOperacionVinoAnalisis.Name = "GrdOperacionVinoAnalisis"
        Me.GrdOperacionVinoAnalisis.PrimaryDataFields = ""
        Me.GrdOperacionVinoAnalisis.RequeryManually = True
        Me.GrdOperacionVinoAnalisis.SecondaryDataFields = ""
        Me.GrdOperacionVinoAnalisis.Size = New System.Drawing.Size(481, 172)
        Me.GrdOperacionVinoAnalisis.TabIndex = 1
        Me.GrdOperacionVinoAnalisis.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionVinoAnalisis.ViewName = ""
        '
        'FraImputacionesGlobales
        '
        Me.FraImputacionesGlobales.Controls.Add(Me.SplGlobales1)
        Me.FraImputacionesGlobales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraImputacionesGlobales.Location = New System.Drawing.Point(0, 0)
        Me.FraImputacionesGlobales.Name = "FraImputacionesGlobales"
        Me.FraImputacionesGlobales.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FraImputacionesGlobales.Size = New System.Drawing.Size(458, 491)
        Me.FraImputacionesGlobales.TabIndex = 6
        Me.FraImputacionesGlobales.TabStop = False
        Me.FraImputacionesGlobales.Text = "Imputaciones Globales"
        '
        'SplGlobales1
        '
        Me.SplGlobales1.BackColor = System.Drawing.SystemColors.Highlight
        Me.SplGlobales1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplGlobales1.Location = New System.Drawing.Point(3, 14)
        Me.SplGlobales1.Name = "SplGlobales1"
        Me.SplGlobales1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplGlobales1.Panel1
        '
        Me.SplGlobales1.Panel1.Controls.Add(Me.FrmMaterialesGlobal)
        '
        'SplGlobales1.Panel2
        '
        Me.SplGlobales1.Panel2.Controls.Add(Me.SplGlobales2)
        Me.SplGlobales1.Size = New System.Drawing.Size(452, 477)
        Me.SplGlobales1.SplitterDistance = 123
        Me.SplGlobales1.SplitterWidth = 1
        Me.SplGlobales1.TabIndex = 42
        '
        'FrmMaterialesGlobal
        '
        Me.FrmMaterialesGlobal.Controls.Add(Me.GrdOperacionMaterial)
        Me.FrmMaterialesGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmMaterialesGlobal.Location = New System.Drawing.Point(0, 0)
        Me.FrmMaterialesGlobal.Name = "FrmMaterialesGlobal"
        Me.FrmMaterialesGlobal.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmMaterialesGlobal.Size = New System.Drawing.Size(452, 123)
        Me.FrmMaterialesGlobal.TabIndex = 0
        Me.FrmMaterialesGlobal.TabStop = False
        Me.FrmMaterialesGlobal.Text = "Materiales"
        '
        'GrdOperacionMaterial
        '
        Me.GrdOperacionMaterial.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("GestionStockPorLotes", "GestionStockPorLotes")}), "AdvArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "ArticuloAlmacen", "IDAlmacen")})
        GrdOperacionMaterial_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionMaterial_DesignTimeLayout.LayoutString")
        Me.GrdOperacionMaterial.DesignTimeLayout = GrdOperacionMaterial_DesignTimeLayout
        Me.GrdOperacionMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionMaterial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionMaterial.EntityName = ""
        Me.GrdOperacionMaterial.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionMaterial.FrozenColumns = 3
        Me.GrdOperacionMaterial.ImageList = Me.ImageList1
        Me.GrdOperacionMaterial.Location = New System.Drawing.Point(3, 14)
        Me.GrdOperacionMaterial.Name = "GrdOperacionMaterial"
        Me.GrdOperacionMaterial.PrimaryDataFields = ""
        Me.GrdOperacionMaterial.SecondaryDataFields = ""
        Me.GrdOperacionMaterial.Size = New System.Drawing.Size(446, 109)
        Me.GrdOperacionMaterial.TabIndex = 38
        Me.GrdOperacionMaterial.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionMaterial.ViewName = ""
        '
        'SplGlobales2
        '
        Me.SplGlobales2.BackColor = System.Drawing.SystemColors.Highlight
        Me.SplGlobales2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplGlobales2.Location = New System.Drawing.Point(0, 0)
        Me.SplGlobales2.Name = "SplGlobales2"
        Me.SplGlobales2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplGlobales2.Panel1
        '
        Me.SplGlobales2.Panel1.Controls.Add(Me.FrmCentroGlobal)
        '
        'SplGlobales2.Panel2
        '
        Me.SplGlobales2.Panel2.Controls.Add(Me.SplGlobales3)
        Me.SplGlobales2.Size = New System.Drawing.Size(452, 353)
        Me.SplGlobales2.SplitterDistance = 138
        Me.SplGlobales2.SplitterWidth = 1
        Me.SplGlobales2.TabIndex = 0
        '
        'FrmCentroGlobal
        '
        Me.FrmCentroGlobal.Controls.Add(Me.GrdOperacionCentro)
        Me.FrmCentroGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmCentroGlobal.Location = New System.Drawing.Point(0, 0)
        Me.FrmCentroGlobal.Name = "FrmCentroGlobal"
        Me.FrmCentroGlobal.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmCentroGlobal.Size = New System.Drawing.Size(452, 138)
        Me.FrmCentroGlobal.TabIndex = 0
        Me.FrmCentroGlobal.TabStop = False
        Me.FrmCentroGlobal.Text = "Centros"
        '
        'GrdOperacionCentro
        '
        Me.GrdOperacionCentro.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDIncidencia", "Incidencia", "IDIncidencia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro")})
        GrdOperacionCentro_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionCentro_DesignTimeLayout.LayoutString")
        Me.GrdOperacionCentro.DesignTimeLayout = GrdOperacionCentro_DesignTimeLayout
        Me.GrdOperacionCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionCentro.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionCentro.EntityName = ""
        Me.GrdOperacionCentro.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrdOperacionCentro.Location = New System.Drawing.Point(3, 14)
        Me.GrdOperacionCentro.Name = "GrdOperacionCentro"
        Me.GrdOperacionCentro.PrimaryDataFields = ""
        Me.GrdOperacionCentro.SecondaryDataFields = ""
        Me.GrdOperacionCentro.Size = New System.Drawing.Size(446, 124)
        Me.GrdOperacionCentro.TabIndex = 38
        Me.GrdOperacionCentro.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionCentro.ViewName = ""
        '
        'SplGlobales3
        '
        Me.SplGlobales3.BackColor = System.Drawing.SystemColors.Highlight
        Me.SplGlobales3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplGlobales3.ForeColor = System.Drawing.Color.White
        Me.SplGlobales3.Location = New System.Drawing.Point(0, 0)
        Me.SplGlobales3.Name = "SplGlobales3"
        Me.SplGlobales3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplGlobales3.Panel1
        '
        Me.SplGlobales3.Panel1.Controls.Add(Me.FrmMODGlobal)
        '
        'SplGlobales3.Panel2
        '
        Me.SplGlobales3.Panel2.Controls.Add(Me.FrmVariosGlobal)
        Me.SplGlobales3.Size = New System.Drawing.Size(452, 214)
        Me.SplGlobales3.SplitterDistance = 128
        Me.SplGlobales3.SplitterWidth = 1
        Me.SplGlobales3.TabIndex = 0
        '
        'FrmMODGlobal
        '
        Me.FrmMODGlobal.Controls.Add(Me.GrdOperacionMOD)
        Me.FrmMODGlobal.Controls.Add(Me.FrmGrupoOperariosGlobal)
        Me.FrmMODGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmMODGlobal.Location = New System.Drawing.Point(0, 0)
        Me.FrmMODGlobal.Name = "FrmMODGlobal"
        Me.FrmMODGlobal.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmMODGlobal.Size = New System.Drawing.Size(452, 128)
        Me.FrmMODGlobal.TabIndex = 43
        Me.FrmMODGlobal.TabStop = False
        Me.FrmMODGlobal.Text = "Mano de Obra"
        '
        'GrdOperacionMOD
        '
        Me.GrdOperacionMOD.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria")})
        GrdOperacionMOD_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionMOD_DesignTimeLayout.LayoutString")
        Me.GrdOperacionMOD.DesignTimeLayout = GrdOperacionMOD_DesignTimeLayout
        Me.GrdOperacionMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionMOD.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionMOD.EntityName = ""
        Me.GrdOperacionMOD.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdOperacionMOD.Location = New System.Drawing.Point(3, 87)
        Me.GrdOperacionMOD.Name = "GrdOperacionMOD"
        Me.GrdOperacionMOD.PrimaryDataFields = ""
        Me.GrdOperacionMOD.SecondaryDataFields = ""
        Me.GrdOperacionMOD.Size = New System.Drawing.Size(446, 41)
        Me.GrdOperacionMOD.TabIndex = 39
        Me.GrdOperacionMOD.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionMOD.ViewName = ""
        '
        'FrmGrupoOperariosGlobal
        '
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.LblCantidadGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.ULblDescHoraGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.AdvIDHoraGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.LblTipoHoraGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.LblFactorGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.CmbFactorGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.NtbCantidadGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.CmdAsignarOperariosGrupoGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.ULblDescGrupoGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.AdvIDGrupoGlobal)
        Me.FrmGrupoOperariosGlobal.Controls.Add(Me.LblGrupoGlobal)
        Me.FrmGrupoOperariosGlobal.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmGrupoOperariosGlobal.Location = New System.Drawing.Point(3, 14)
        Me.FrmGrupoOperariosGlobal.Name = "FrmGrupoOperariosGlobal"
        Me.FrmGrupoOperariosGlobal.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmGrupoOperariosGlobal.Size = New System.Drawing.Size(446, 73)
        Me.FrmGrupoOperariosGlobal.TabIndex = 41
        Me.FrmGrupoOperariosGlobal.TabStop = False
        Me.FrmGrupoOperariosGlobal.Text = "Asignación de Operarios de un Grupo"
        '
        'LblCantidadGlobal
        '
        Me.LblCantidadGlobal.Location = New System.Drawing.Point(350, 27)
        Me.LblCantidadGlobal.Name = "LblCantidadGlobal"
        Me.LblCantidadGlobal.Size = New System.Drawing.Size(38, 13)
        Me.LblCantidadGlobal.TabIndex = 28
        Me.LblCantidadGlobal.Text = "Cant."
        Me.LblCantidadGlobal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescHoraGlobal
        '
        Me.ULblDescHoraGlobal.Location = New System.Drawing.Point(122, 47)
        Me.ULblDescHoraGlobal.Name = "ULblDescHoraGlobal"
        Me.ULblDescHoraGlobal.Size = New System.Drawing.Size(106, 23)
        Me.ULblDescHoraGlobal.TabIndex = 26
        Me.ULblDescHoraGlobal.UseMnemonic = False
        '
        'AdvIDHoraGlobal
        '
        Me.AdvIDHoraGlobal.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescHora", Me.ULblDescHoraGlobal)})
        Me.AdvIDHoraGlobal.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDHoraGlobal.EntityName = "Hora"
        Me.AdvIDHoraGlobal.Location = New System.Drawing.Point(48, 47)
        Me.AdvIDHoraGlobal.Name = "AdvIDHoraGlobal"
        Me.AdvIDHoraGlobal.SecondaryDataFields = "IDHora"
        Me.AdvIDHoraGlobal.Size = New System.Drawing.Size(73, 23)
        Me.AdvIDHoraGlobal.TabIndex = 1
        '
        'LblTipoHoraGlobal
        '
        Me.LblTipoHoraGlobal.Location = New System.Drawing.Point(2, 49)
        Me.LblTipoHoraGlobal.Name = "LblTipoHoraGlobal"
        Me.LblTipoHoraGlobal.Size = New System.Drawing.Size(47, 13)
        Me.LblTipoHoraGlobal.TabIndex = 25
        Me.LblTipoHoraGlobal.Text = "T. Hora"
        '
        'LblFactorGlobal
        '
        Me.LblFactorGlobal.Location = New System.Drawing.Point(236, 27)
        Me.LblFactorGlobal.Name = "LblFactorGlobal"
        Me.LblFactorGlobal.Size = New System.Drawing.Size(41, 13)
        Me.LblFactorGlobal.TabIndex = 23
        Me.LblFactorGlobal.Text = "Factor"
        '
        'CmbFactorGlobal
        '
        CmbFactorGlobal_DesignTimeLayout.LayoutString = resources.GetString("CmbFactorGlobal_DesignTimeLayout.LayoutString")
        Me.CmbFactorGlobal.DesignTimeLayout = CmbFactorGlobal_DesignTimeLayout
        Me.CmbFactorGlobal.DisabledBackColor = System.Drawing.Color.White
        Me.CmbFactorGlobal.Location = New System.Drawing.Point(278, 23)
        Me.CmbFactorGlobal.Name = "CmbFactorGlobal"
        Me.CmbFactorGlobal.SelectedIndex = -1
        Me.CmbFactorGlobal.SelectedItem = Nothing
        Me.CmbFactorGlobal.Size = New System.Drawing.Size(70, 21)
        Me.CmbFactorGlobal.TabIndex = 2
        '
        'NtbCantidadGlobal
        '
        Me.NtbCantidadGlobal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidadGlobal.Location = New System.Drawing.Point(388, 23)
        Me.NtbCantidadGlobal.Name = "NtbCantidadGlobal"
        Me.NtbCantidadGlobal.Size = New System.Drawing.Size(52, 21)
        Me.NtbCantidadGlobal.TabIndex = 3
        '
        'CmdAsignarOperariosGrupoGlobal
        '
        Me.CmdAsignarOperariosGrupoGlobal.Icon = CType(resources.GetObject("CmdAsignarOperariosGrupoGlobal.Icon"), System.Drawing.Icon)
        Me.CmdAsignarOperariosGrupoGlobal.ImageIndex = 0
        Me.CmdAsignarOperariosGrupoGlobal.Location = New System.Drawing.Point(309, 47)
        Me.CmdAsignarOperariosGrupoGlobal.Name = "CmdAsignarOperariosGrupoGlobal"
        Me.CmdAsignarOperariosGrupoGlobal.Size = New System.Drawing.Size(131, 23)
        Me.CmdAsignarOperariosGrupoGlobal.TabIndex = 4
        Me.CmdAsignarOperariosGrupoGlobal.Text = "Asignar Operarios "
        '
        'ULblDescGrupoGlobal
        '
        Me.ULblDescGrupoGlobal.Location = New System.Drawing.Point(122, 21)
        Me.ULblDescGrupoGlobal.Name = "ULblDescGrupoGlobal"
        Me.ULblDescGrupoGlobal.Size = New System.Drawing.Size(106, 23)
        Me.ULblDescGrupoGlobal.TabIndex = 2
        Me.ULblDescGrupoGlobal.UseMnemonic = False
        '
        'AdvIDGrupoGlobal
        '
        Me.AdvIDGrupoGlobal.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescGrupo", Me.ULblDescGrupoGlobal), New Cyrinex.Expertis.Engine.UI.ASSelectedField("Factor", Me.CmbFactorGlobal), New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDHora", Me.AdvIDHoraGlobal)})
        Me.AdvIDGrupoGlobal.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGrupoGlobal.EntityName = "Grupo"
        Me.AdvIDGrupoGlobal.Location = New System.Drawing.Point(48, 21)
        Me.AdvIDGrupoGlobal.Name = "AdvIDGrupoGlobal"
        Me.AdvIDGrupoGlobal.SecondaryDataFields = "IDGrupo"
        Me.AdvIDGrupoGlobal.Size = New System.Drawing.Size(73, 23)
        Me.AdvIDGrupoGlobal.TabIndex = 0
        '
        'LblGrupoGlobal
        '
        Me.LblGrupoGlobal.Location = New System.Drawing.Point(2, 26)
        Me.LblGrupoGlobal.Name = "LblGrupoGlobal"
        Me.LblGrupoGlobal.Size = New System.Drawing.Size(42, 13)
        Me.LblGrupoGlobal.TabIndex = 0
        Me.LblGrupoGlobal.Text = "Grupo"
        '
        'FrmVariosGlobal
        '
        Me.FrmVariosGlobal.Controls.Add(Me.GrdOperacionVarios)
        Me.FrmVariosGlobal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmVariosGlobal.Location = New System.Drawing.Point(0, 0)
        Me.FrmVariosGlobal.Name = "FrmVariosGlobal"
        Me.FrmVariosGlobal.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FrmVariosGlobal.Size = New System.Drawing.Size(452, 85)
        Me.FrmVariosGlobal.TabIndex = 44
        Me.FrmVariosGlobal.TabStop = False
        Me.FrmVariosGlobal.Text = "Varios"
        '
        'GrdOperacionVarios
        '
        Me.GrdOperacionVarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDVarios", "Varios", "IDVarios", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVarios", "DescVarios")}))})
        GrdOperacionVarios_DesignTimeLayout.LayoutString = resources.GetString("GrdOperacionVarios_DesignTimeLayout.LayoutString")
        Me.GrdOperacionVarios.DesignTimeLayout = GrdOperacionVarios_DesignTimeLayout
        Me.GrdOperacionVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOperacionVarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextCell
        Me.GrdOperacionVarios.EntityName = ""
        Me.GrdOperacionVarios.Location = New System.Drawing.Point(3, 14)
        Me.GrdOperacionVarios.Name = "GrdOperacionVarios"
        Me.GrdOperacionVarios.PrimaryDataFields = ""
        Me.GrdOperacionVarios.SecondaryDataFields = ""
        Me.GrdOperacionVarios.Size = New System.Drawing.Size(446, 71)
        Me.GrdOperacionVarios.TabIndex = 40
        Me.GrdOperacionVarios.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdOperacionVarios.ViewName = ""
        '
        'TabPageObservaciones
        '
        Me.TabPageObservaciones.Controls.Add(Me.pnlTexto)
        Me.TabPageObservaciones.Key = "Observaciones"
        Me.TabPageObservaciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageObservaciones.Name = "TabPageObservaciones"
        Me.TabPageObservaciones.Size = New System.Drawing.Size(951, 491)
        Me.TabPageObservaciones.TabStop = True
        Me.TabPageObservaciones.Text = "Observaciones"
        Me.TabPageObservaciones.Visible = False
        '
        'pnlTexto
        '
        Me.pnlTexto.Controls.Add(Me.FraObservaciones)
        Me.pnlTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTexto.Location = New System.Drawing.Point(0, 0)
        Me.pnlTexto.Name = "pnlTexto"
        Me.pnlTexto.Padding = New System.Windows.Forms.Padding(10, 0, 10, 10)
        Me.pnlTexto.Size = New System.Drawing.Size(951, 491)
        Me.pnlTexto.TabIndex = 32
        '
        'FraObservaciones
        '
        Me.FraObservaciones.Controls.Add(Me.TxtObservaciones)
        Me.FraObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraObservaciones.Location = New System.Drawing.Point(10, 0)
        Me.FraObservaciones.Name = "FraObservaciones"
        Me.FraObservaciones.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.FraObservaciones.Size = New System.Drawing.Size(931, 481)
        Me.FraObservaciones.TabIndex = 0
        Me.FraObservaciones.TabStop = False
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtObservaciones.Location = New System.Drawing.Point(3, 14)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(925, 467)
        Me.TxtObservaciones.TabIndex = 32
        '
        'BdgCtrlOperacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainerMain)
        Me.Name = "BdgCtrlOperacion"
        Me.Size = New System.Drawing.Size(953, 737)
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerTop.Panel2.ResumeLayout(False)
        Me.SplitContainerTop.ResumeLayout(False)
        Me.FraCabecera.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.pnlDatosOperacion.ResumeLayout(False)
        Me.FraTipoOperacion.ResumeLayout(False)
        Me.FraTipoOperacion.PerformLayout()
        Me.FraOperacionComplementaria.ResumeLayout(False)
        Me.FraOperacionComplementaria.PerformLayout()
        Me.FraOperacion.ResumeLayout(False)
        Me.FraOperacion.PerformLayout()
        Me.FrmImputGlobales.ResumeLayout(False)
        Me.pnlRight.ResumeLayout(False)
        Me.FraTotales.ResumeLayout(False)
        Me.FraTotales.PerformLayout()
        Me.FraGeneradoDesdeAV.ResumeLayout(False)
        Me.FraGeneradoDesdeAV.PerformLayout()
        Me.pnlEstado.ResumeLayout(False)
        Me.pnlEstado.PerformLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TbcOperaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcOperaciones.ResumeLayout(False)
        Me.TabPageReal.ResumeLayout(False)
        Me.SplitDatosOperacion.Panel1.ResumeLayout(False)
        Me.SplitDatosOperacion.Panel2.ResumeLayout(False)
        Me.SplitDatosOperacion.ResumeLayout(False)
        Me.SplDepositos1.Panel1.ResumeLayout(False)
        Me.SplDepositos1.Panel2.ResumeLayout(False)
        Me.SplDepositos1.ResumeLayout(False)
        Me.FrmOrigen.ResumeLayout(False)
        CType(Me.GrdOperacionOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplDepositos2.Panel1.ResumeLayout(False)
        Me.SplDepositos2.Panel2.ResumeLayout(False)
        Me.SplDepositos2.ResumeLayout(False)
        Me.FrmDestino.ResumeLayout(False)
        CType(Me.GrdOperacionDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraImputacionesDestino.ResumeLayout(False)
        CType(Me.TbcLineasDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcLineasDestino.ResumeLayout(False)
        Me.tbpMaterial.ResumeLayout(False)
        CType(Me.GrdOperacionVinoMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCentro.ResumeLayout(False)
        CType(Me.GrdOperacionVinoCentro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpMOD.ResumeLayout(False)
        CType(Me.GrdOperacionVinoMOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmGrupoOperarios.ResumeLayout(False)
        Me.FrmGrupoOperarios.PerformLayout()
        CType(Me.CmbFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpVarios.ResumeLayout(False)
        CType(Me.GrdOperacionVinoVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpAnalisis.ResumeLayout(False)
        CType(Me.GrdOperacionVinoAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraImputacionesGlobales.ResumeLayout(False)
        Me.SplGlobales1.Panel1.ResumeLayout(False)
        Me.SplGlobales1.Panel2.ResumeLayout(False)
        Me.SplGlobales1.ResumeLayout(False)
        Me.FrmMaterialesGlobal.ResumeLayout(False)
        CType(Me.GrdOperacionMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplGlobales2.Panel1.ResumeLayout(False)
        Me.SplGlobales2.Panel2.ResumeLayout(False)
        Me.SplGlobales2.ResumeLayout(False)
        Me.FrmCentroGlobal.ResumeLayout(False)
        CType(Me.GrdOperacionCentro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplGlobales3.Panel1.ResumeLayout(False)
        Me.SplGlobales3.Panel2.ResumeLayout(False)
        Me.SplGlobales3.ResumeLayout(False)
        Me.FrmMODGlobal.ResumeLayout(False)
        CType(Me.GrdOperacionMOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmGrupoOperariosGlobal.ResumeLayout(False)
        Me.FrmGrupoOperariosGlobal.PerformLayout()
        CType(Me.CmbFactorGlobal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmVariosGlobal.ResumeLayout(False)
        CType(Me.GrdOperacionVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageObservaciones.ResumeLayout(False)
        Me.pnlTexto.ResumeLayout(False)
        Me.FraObservaciones.ResumeLayout(False)
        Me.FraObservaciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
