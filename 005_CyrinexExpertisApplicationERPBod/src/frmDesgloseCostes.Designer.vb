Imports System.ComponentModel

Partial Public Class frmDesgloseCostes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents tabDestino As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents tbpMaterial As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMaterial As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpMOD As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMOD As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpCentros As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCentro As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpTasasCentros As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCosteTasas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpVarios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridVarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpCompras As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCompras As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpElaboracion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridElaboracion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpUvas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridUvas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpCosteInicial As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCosteInicial As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tbpEstanciaNave As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridEstanciaNave As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents frameTasas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntRTFijoMasVariable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTDirectoMasIndirecto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label29 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTFijo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntRTVariable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label28 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTDirecto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label27 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTIndirecto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label26 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTFiscal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label37 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrameDetalleCoste As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbQFechaCalculo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQFechaCalculo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbFechaCalculo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaCalculo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nTrtEstanciaNave As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtUdMedida As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ntRTUva As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label31 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTVar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiImporteActual As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiOcupacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTMatMerma As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntRtElab As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTVino As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntCosteUnit As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ntRTMod As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nTrtCosteInicial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTMat As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label33 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label34 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntRTMaq As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label32 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label30 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents frameVino As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbIDAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulbIDDeposito As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbLote As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlCtlOrigenVino As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BdgOrigenVino1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim grdMaterial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdMaterial_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesgloseCostes))
        Dim GrdMOD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdCentro_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdCentro_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Dim Grd_CosteTasas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdVarios_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdCompras_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdElaboracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridUvas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridCosteInicial_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEstanciaNave_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.tabDestino = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.tbpMaterial = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMaterial = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpMOD = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridMOD = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpCentros = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridCentro = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpTasasCentros = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridCosteTasas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpVarios = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridVarios = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpCompras = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridCompras = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpElaboracion = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridElaboracion = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpUvas = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridUvas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpCosteInicial = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridCosteInicial = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.tbpEstanciaNave = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridEstanciaNave = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.lblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.frameTasas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntRTFijoMasVariable = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTDirectoMasIndirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label29 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTFijo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntRTVariable = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label28 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTDirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label27 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTIndirecto = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label26 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTFiscal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label37 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FrameDetalleCoste = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ntbQFechaCalculo = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblQFechaCalculo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbFechaCalculo = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaCalculo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nTrtEstanciaNave = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtUdMedida = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ntRTUva = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label31 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTVar = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiImporteActual = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiOcupacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTMatMerma = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntRtElab = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTVino = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntCosteUnit = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.ntRTMod = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nTrtCosteInicial = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTMat = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label33 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label34 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ntRTMaq = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Label32 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label30 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.frameVino = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.cbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulbIDAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulbDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulbIDDeposito = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ulbLote = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlCtlOrigenVino = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.BdgOrigenVino1 = New Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.tabDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDestino.SuspendLayout()
        Me.tbpMaterial.SuspendLayout()
        CType(Me.GridMaterial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpMOD.SuspendLayout()
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCentros.SuspendLayout()
        CType(Me.GridCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpTasasCentros.SuspendLayout()
        CType(Me.GridCosteTasas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpVarios.SuspendLayout()
        CType(Me.GridVarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCompras.SuspendLayout()
        CType(Me.GridCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpElaboracion.SuspendLayout()
        CType(Me.GridElaboracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpUvas.SuspendLayout()
        CType(Me.GridUvas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCosteInicial.SuspendLayout()
        CType(Me.GridCosteInicial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpEstanciaNave.SuspendLayout()
        CType(Me.GridEstanciaNave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.frameTasas.SuspendLayout()
        Me.FrameDetalleCoste.SuspendLayout()
        Me.frameVino.SuspendLayout()
        Me.pnlCtlOrigenVino.SuspendLayout()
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
        Me.MainPanel.Controls.Add(Me.tabDestino)
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.lblIDDeposito)
        Me.MainPanel.Size = New System.Drawing.Size(713, 525)
        '
        'tabDestino
        '
        Me.tabDestino.BackColor = System.Drawing.Color.White
        Me.tabDestino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDestino.Location = New System.Drawing.Point(0, 296)
        Me.tabDestino.Name = "tabDestino"
        Me.tabDestino.Size = New System.Drawing.Size(713, 229)
        Me.tabDestino.TabIndex = 5
        Me.tabDestino.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tbpMaterial, Me.tbpMOD, Me.tbpCentros, Me.tbpTasasCentros, Me.tbpVarios, Me.tbpCompras, Me.tbpElaboracion, Me.tbpUvas, Me.tbpCosteInicial, Me.tbpEstanciaNave})
        Me.tabDestino.UseThemes = True
        '
        'tbpMaterial
        '
        Me.tbpMaterial.Controls.Add(Me.GridMaterial)
        Me.tbpMaterial.Key = "Materiales"
        Me.tbpMaterial.Location = New System.Drawing.Point(1, 21)
        Me.tbpMaterial.Name = "tbpMaterial"
        Me.tbpMaterial.Size = New System.Drawing.Size(711, 207)
        Me.tbpMaterial.TabStop = True
        Me.tbpMaterial.Text = "Materiales"
        '
        'GridMaterial
        '
        Me.GridMaterial.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdArticulo", "Articulo", "IdArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}))})
        Me.GridMaterial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMaterial.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMaterial.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdMaterial_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grdMaterial_DesignTimeLayout_Reference_0.Instance")
        grdMaterial_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grdMaterial_DesignTimeLayout_Reference_0})
        grdMaterial_DesignTimeLayout.LayoutString = resources.GetString("grdMaterial_DesignTimeLayout.LayoutString")
        Me.GridMaterial.DesignTimeLayout = grdMaterial_DesignTimeLayout
        Me.GridMaterial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMaterial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMaterial.EntityName = "BdgVinoMaterial"
        Me.GridMaterial.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMaterial.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.GridMaterial.Location = New System.Drawing.Point(0, 0)
        Me.GridMaterial.Name = "grdMaterial"
        Me.GridMaterial.PrimaryDataFields = "IDVino"
        Me.GridMaterial.SecondaryDataFields = "IDVino"
        Me.GridMaterial.Size = New System.Drawing.Size(711, 207)
        Me.GridMaterial.TabIndex = 8
        Me.GridMaterial.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridMaterial.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridMaterial.ViewName = "frmBdgOperacionMaterial"
        '
        'tbpMOD
        '
        Me.tbpMOD.Controls.Add(Me.GridMOD)
        Me.tbpMOD.Key = "ManoObra"
        Me.tbpMOD.Location = New System.Drawing.Point(1, 21)
        Me.tbpMOD.Name = "tbpMOD"
        Me.tbpMOD.Size = New System.Drawing.Size(711, 207)
        Me.tbpMOD.TabStop = True
        Me.tbpMOD.Text = "Mano de Obra"
        Me.tbpMOD.Visible = False
        '
        'GridMOD
        '
        Me.GridMOD.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdOperario", "Operario", "IdOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DEscOperario", "DEscOperario")}))})
        Me.GridMOD.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMOD.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMOD.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GrdMOD_DesignTimeLayout.LayoutString = resources.GetString("GrdMOD_DesignTimeLayout.LayoutString")
        Me.GridMOD.DesignTimeLayout = GrdMOD_DesignTimeLayout
        Me.GridMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMOD.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMOD.EntityName = "BdgVinoMOD"
        Me.GridMOD.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.GridMOD.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.GridMOD.Location = New System.Drawing.Point(0, 0)
        Me.GridMOD.Name = "GrdMOD"
        Me.GridMOD.PrimaryDataFields = "IDVino"
        Me.GridMOD.SecondaryDataFields = "IDVino"
        Me.GridMOD.Size = New System.Drawing.Size(711, 207)
        Me.GridMOD.TabIndex = 1
        Me.GridMOD.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridMOD.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridMOD.ViewName = "frmBdgOperacionMOD"
        '
        'tbpCentros
        '
        Me.tbpCentros.Controls.Add(Me.GridCentro)
        Me.tbpCentros.Key = "Centros"
        Me.tbpCentros.Location = New System.Drawing.Point(1, 21)
        Me.tbpCentros.Name = "tbpCentros"
        Me.tbpCentros.Size = New System.Drawing.Size(711, 207)
        Me.tbpCentros.TabStop = True
        Me.tbpCentros.Text = "Centros"
        Me.tbpCentros.Visible = False
        '
        'GridCentro
        '
        Me.GridCentro.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdCentro", "Centro", "IdCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro")}))})
        Me.GridCentro.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCentro.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCentro.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdCentro_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grdCentro_DesignTimeLayout_Reference_0.Instance")
        grdCentro_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grdCentro_DesignTimeLayout_Reference_0})
        grdCentro_DesignTimeLayout.LayoutString = resources.GetString("grdCentro_DesignTimeLayout.LayoutString")
        Me.GridCentro.DesignTimeLayout = grdCentro_DesignTimeLayout
        Me.GridCentro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCentro.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCentro.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCentro.EntityName = "BdgVinoCentro"
        Me.GridCentro.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCentro.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.GridCentro.Location = New System.Drawing.Point(0, 0)
        Me.GridCentro.Name = "grdCentro"
        Me.GridCentro.PrimaryDataFields = "IDVino"
        Me.GridCentro.SecondaryDataFields = "IDVino"
        Me.GridCentro.Size = New System.Drawing.Size(711, 207)
        Me.GridCentro.TabIndex = 1
        Me.GridCentro.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridCentro.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCentro.ViewName = "frmBdgOperacionCentro"
        '
        'tbpTasasCentros
        '
        Me.tbpTasasCentros.Controls.Add(Me.GridCosteTasas)
        Me.tbpTasasCentros.Key = "TasasCentros"
        Me.tbpTasasCentros.Location = New System.Drawing.Point(1, 21)
        Me.tbpTasasCentros.Name = "tbpTasasCentros"
        Me.tbpTasasCentros.Size = New System.Drawing.Size(711, 207)
        Me.tbpTasasCentros.TabStop = True
        Me.tbpTasasCentros.Text = "Desglose Tasas Centros"
        '
        'GridCosteTasas
        '
        Me.GridCosteTasas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCosteTasas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCosteTasas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Grd_CosteTasas_DesignTimeLayout.LayoutString = resources.GetString("Grd_CosteTasas_DesignTimeLayout.LayoutString")
        Me.GridCosteTasas.DesignTimeLayout = Grd_CosteTasas_DesignTimeLayout
        Me.GridCosteTasas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCosteTasas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCosteTasas.EntityName = Nothing
        Me.GridCosteTasas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCosteTasas.Location = New System.Drawing.Point(0, 0)
        Me.GridCosteTasas.Name = "Grd_CosteTasas"
        Me.GridCosteTasas.PrimaryDataFields = Nothing
        Me.GridCosteTasas.SecondaryDataFields = Nothing
        Me.GridCosteTasas.Size = New System.Drawing.Size(711, 207)
        Me.GridCosteTasas.TabIndex = 7
        Me.GridCosteTasas.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridCosteTasas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCosteTasas.ViewName = Nothing
        '
        'tbpVarios
        '
        Me.tbpVarios.Controls.Add(Me.GridVarios)
        Me.tbpVarios.Key = "Varios"
        Me.tbpVarios.Location = New System.Drawing.Point(1, 21)
        Me.tbpVarios.Name = "tbpVarios"
        Me.tbpVarios.Size = New System.Drawing.Size(711, 207)
        Me.tbpVarios.TabStop = True
        Me.tbpVarios.Text = "Varios"
        Me.tbpVarios.Visible = False
        '
        'GridVarios
        '
        Me.GridVarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdVarios", "Varios", "IdVarios", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescVarios", "DescVarios")}))})
        Me.GridVarios.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridVarios.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridVarios.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdVarios_DesignTimeLayout.LayoutString = resources.GetString("grdVarios_DesignTimeLayout.LayoutString")
        Me.GridVarios.DesignTimeLayout = grdVarios_DesignTimeLayout
        Me.GridVarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVarios.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridVarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVarios.EntityName = "BdgVinoVarios"
        Me.GridVarios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridVarios.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.GridVarios.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.GridVarios.Location = New System.Drawing.Point(0, 0)
        Me.GridVarios.Name = "grdVarios"
        Me.GridVarios.PrimaryDataFields = "IDVino"
        Me.GridVarios.SecondaryDataFields = "IDVino"
        Me.GridVarios.Size = New System.Drawing.Size(711, 207)
        Me.GridVarios.TabIndex = 1
        Me.GridVarios.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridVarios.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVarios.ViewName = "frmBdgOperacionVarios"
        '
        'tbpCompras
        '
        Me.tbpCompras.Controls.Add(Me.GridCompras)
        Me.tbpCompras.Key = "Compras"
        Me.tbpCompras.Location = New System.Drawing.Point(1, 21)
        Me.tbpCompras.Name = "tbpCompras"
        Me.tbpCompras.Size = New System.Drawing.Size(711, 207)
        Me.tbpCompras.TabStop = True
        Me.tbpCompras.Text = "Compras"
        '
        'GridCompras
        '
        Me.GridCompras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCompras.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCompras.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdCompras_DesignTimeLayout.LayoutString = resources.GetString("grdCompras_DesignTimeLayout.LayoutString")
        Me.GridCompras.DesignTimeLayout = grdCompras_DesignTimeLayout
        Me.GridCompras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCompras.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCompras.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCompras.EntityName = Nothing
        Me.GridCompras.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCompras.Location = New System.Drawing.Point(0, 0)
        Me.GridCompras.Name = "GridCompras"
        Me.GridCompras.PrimaryDataFields = Nothing
        Me.GridCompras.SecondaryDataFields = Nothing
        Me.GridCompras.Size = New System.Drawing.Size(711, 207)
        Me.GridCompras.TabIndex = 0
        Me.GridCompras.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridCompras.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCompras.ViewName = "NegBdgCosteCompraVino"
        '
        'tbpElaboracion
        '
        Me.tbpElaboracion.Controls.Add(Me.GridElaboracion)
        Me.tbpElaboracion.Key = "Elaboracion"
        Me.tbpElaboracion.Location = New System.Drawing.Point(1, 21)
        Me.tbpElaboracion.Name = "tbpElaboracion"
        Me.tbpElaboracion.Size = New System.Drawing.Size(711, 207)
        Me.tbpElaboracion.TabStop = True
        Me.tbpElaboracion.Text = "Elaboración"
        '
        'GridElaboracion
        '
        Me.GridElaboracion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridElaboracion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridElaboracion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grdElaboracion_DesignTimeLayout.LayoutString = resources.GetString("grdElaboracion_DesignTimeLayout.LayoutString")
        Me.GridElaboracion.DesignTimeLayout = grdElaboracion_DesignTimeLayout
        Me.GridElaboracion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridElaboracion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridElaboracion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridElaboracion.EntityName = Nothing
        Me.GridElaboracion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridElaboracion.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.GridElaboracion.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.GridElaboracion.Location = New System.Drawing.Point(0, 0)
        Me.GridElaboracion.Name = "GridElaboracion"
        Me.GridElaboracion.PrimaryDataFields = Nothing
        Me.GridElaboracion.SecondaryDataFields = Nothing
        Me.GridElaboracion.Size = New System.Drawing.Size(711, 207)
        Me.GridElaboracion.TabIndex = 0
        Me.GridElaboracion.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridElaboracion.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridElaboracion.ViewName = Nothing
        '
        'tbpUvas
        '
        Me.tbpUvas.Controls.Add(Me.GridUvas)
        Me.tbpUvas.Key = "Uvas"
        Me.tbpUvas.Location = New System.Drawing.Point(1, 21)
        Me.tbpUvas.Name = "tbpUvas"
        Me.tbpUvas.Size = New System.Drawing.Size(711, 207)
        Me.tbpUvas.TabStop = True
        Me.tbpUvas.Text = "Uvas"
        '
        'GridUvas
        '
        Me.GridUvas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridUvas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridUvas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridUvas_DesignTimeLayout.LayoutString = resources.GetString("GridUvas_DesignTimeLayout.LayoutString")
        Me.GridUvas.DesignTimeLayout = GridUvas_DesignTimeLayout
        Me.GridUvas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUvas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridUvas.EntityName = "BdgEntrada"
        Me.GridUvas.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.GridUvas.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.GridUvas.Location = New System.Drawing.Point(0, 0)
        Me.GridUvas.Name = "GridUvas"
        Me.GridUvas.PrimaryDataFields = "IDVino"
        Me.GridUvas.SecondaryDataFields = "IDVino"
        Me.GridUvas.Size = New System.Drawing.Size(711, 207)
        Me.GridUvas.TabIndex = 0
        Me.GridUvas.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridUvas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridUvas.ViewName = "frmBdgOperacionUva"
        '
        'tbpCosteInicial
        '
        Me.tbpCosteInicial.Controls.Add(Me.GridCosteInicial)
        Me.tbpCosteInicial.Key = "CosteInicial"
        Me.tbpCosteInicial.Location = New System.Drawing.Point(1, 21)
        Me.tbpCosteInicial.Name = "tbpCosteInicial"
        Me.tbpCosteInicial.Size = New System.Drawing.Size(711, 207)
        Me.tbpCosteInicial.TabStop = True
        Me.tbpCosteInicial.Text = "Coste Inicial"
        '
        'GridCosteInicial
        '
        Me.GridCosteInicial.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCosteInicial.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCosteInicial.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridCosteInicial_DesignTimeLayout.LayoutString = resources.GetString("GridCosteInicial_DesignTimeLayout.LayoutString")
        Me.GridCosteInicial.DesignTimeLayout = GridCosteInicial_DesignTimeLayout
        Me.GridCosteInicial.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCosteInicial.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCosteInicial.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCosteInicial.EntityName = Nothing
        Me.GridCosteInicial.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCosteInicial.Location = New System.Drawing.Point(0, 0)
        Me.GridCosteInicial.Name = "GridCosteInicial"
        Me.GridCosteInicial.PrimaryDataFields = Nothing
        Me.GridCosteInicial.SecondaryDataFields = Nothing
        Me.GridCosteInicial.Size = New System.Drawing.Size(711, 207)
        Me.GridCosteInicial.TabIndex = 0
        Me.GridCosteInicial.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridCosteInicial.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridCosteInicial.ViewName = Nothing
        '
        'tbpEstanciaNave
        '
        Me.tbpEstanciaNave.Controls.Add(Me.GridEstanciaNave)
        Me.tbpEstanciaNave.Key = "EstanciaNave"
        Me.tbpEstanciaNave.Location = New System.Drawing.Point(1, 21)
        Me.tbpEstanciaNave.Name = "tbpEstanciaNave"
        Me.tbpEstanciaNave.Size = New System.Drawing.Size(711, 207)
        Me.tbpEstanciaNave.TabStop = True
        Me.tbpEstanciaNave.Text = "Estancia Nave"
        '
        'GridEstanciaNave
        '
        Me.GridEstanciaNave.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEstanciaNave.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridEstanciaNave.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridEstanciaNave_DesignTimeLayout.LayoutString = resources.GetString("GridEstanciaNave_DesignTimeLayout.LayoutString")
        Me.GridEstanciaNave.DesignTimeLayout = GridEstanciaNave_DesignTimeLayout
        Me.GridEstanciaNave.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstanciaNave.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEstanciaNave.EntityName = "BdgVinoCentro"
        Me.GridEstanciaNave.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstanciaNave.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.GridEstanciaNave.Location = New System.Drawing.Point(0, 0)
        Me.GridEstanciaNave.Name = "GridEstanciaNave"
        Me.GridEstanciaNave.PrimaryDataFields = "IDVino"
        Me.GridEstanciaNave.SecondaryDataFields = "IDVino"
        Me.GridEstanciaNave.Size = New System.Drawing.Size(711, 207)
        Me.GridEstanciaNave.TabIndex = 2
        Me.GridEstanciaNave.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridEstanciaNave.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEstanciaNave.ViewName = ""
        '
        'lblIDDeposito
        '
        Me.lblIDDeposito.Location = New System.Drawing.Point(508, 9)
        Me.lblIDDeposito.Name = "lblIDDeposito"
        Me.lblIDDeposito.Size = New System.Drawing.Size(71, 13)
        Me.lblIDDeposito.TabIndex = 9
        Me.lblIDDeposito.Text = "IDDeposito"
        Me.lblIDDeposito.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.frameTasas)
        Me.Panel1.Controls.Add(Me.FrameDetalleCoste)
        Me.Panel1.Controls.Add(Me.frameVino)
        Me.Panel1.Controls.Add(Me.pnlCtlOrigenVino)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(713, 296)
        Me.Panel1.TabIndex = 10
        '
        'frameTasas
        '
        Me.frameTasas.Controls.Add(Me.ntRTFijoMasVariable)
        Me.frameTasas.Controls.Add(Me.Label14)
        Me.frameTasas.Controls.Add(Me.ntRTDirectoMasIndirecto)
        Me.frameTasas.Controls.Add(Me.Label15)
        Me.frameTasas.Controls.Add(Me.Label29)
        Me.frameTasas.Controls.Add(Me.ntRTFijo)
        Me.frameTasas.Controls.Add(Me.ntRTVariable)
        Me.frameTasas.Controls.Add(Me.Label28)
        Me.frameTasas.Controls.Add(Me.ntRTDirecto)
        Me.frameTasas.Controls.Add(Me.Label27)
        Me.frameTasas.Controls.Add(Me.ntRTIndirecto)
        Me.frameTasas.Controls.Add(Me.Label26)
        Me.frameTasas.Controls.Add(Me.ntRTFiscal)
        Me.frameTasas.Controls.Add(Me.Label37)
        Me.frameTasas.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameTasas.Location = New System.Drawing.Point(0, 216)
        Me.frameTasas.Name = "frameTasas"
        Me.frameTasas.Size = New System.Drawing.Size(713, 80)
        Me.frameTasas.TabIndex = 124
        Me.frameTasas.TabStop = False
        Me.frameTasas.Text = "Desglose Tasas"
        '
        'ntRTFijoMasVariable
        '
        Me.ntRTFijoMasVariable.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTFijoMasVariable.Location = New System.Drawing.Point(448, 24)
        Me.ntRTFijoMasVariable.Name = "ntRTFijoMasVariable"
        Me.ntRTFijoMasVariable.ReadOnly = True
        Me.ntRTFijoMasVariable.Size = New System.Drawing.Size(88, 21)
        Me.ntRTFijoMasVariable.TabIndex = 112
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(328, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 113
        Me.Label14.Text = "Fijo + Variable"
        '
        'ntRTDirectoMasIndirecto
        '
        Me.ntRTDirectoMasIndirecto.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTDirectoMasIndirecto.Location = New System.Drawing.Point(448, 48)
        Me.ntRTDirectoMasIndirecto.Name = "ntRTDirectoMasIndirecto"
        Me.ntRTDirectoMasIndirecto.ReadOnly = True
        Me.ntRTDirectoMasIndirecto.Size = New System.Drawing.Size(88, 21)
        Me.ntRTDirectoMasIndirecto.TabIndex = 114
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(328, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(116, 13)
        Me.Label15.TabIndex = 115
        Me.Label15.Text = "Directo + Indirecto"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(27, 13)
        Me.Label29.TabIndex = 91
        Me.Label29.Text = "Fijo"
        '
        'ntRTFijo
        '
        Me.ntRTFijo.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTFijo.Location = New System.Drawing.Point(72, 24)
        Me.ntRTFijo.Name = "ntRTFijo"
        Me.ntRTFijo.ReadOnly = True
        Me.ntRTFijo.Size = New System.Drawing.Size(88, 21)
        Me.ntRTFijo.TabIndex = 90
        '
        'ntRTVariable
        '
        Me.ntRTVariable.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTVariable.Location = New System.Drawing.Point(232, 24)
        Me.ntRTVariable.Name = "ntRTVariable"
        Me.ntRTVariable.ReadOnly = True
        Me.ntRTVariable.Size = New System.Drawing.Size(88, 21)
        Me.ntRTVariable.TabIndex = 92
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(168, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 93
        Me.Label28.Text = "Variable"
        '
        'ntRTDirecto
        '
        Me.ntRTDirecto.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTDirecto.Location = New System.Drawing.Point(72, 48)
        Me.ntRTDirecto.Name = "ntRTDirecto"
        Me.ntRTDirecto.ReadOnly = True
        Me.ntRTDirecto.Size = New System.Drawing.Size(88, 21)
        Me.ntRTDirecto.TabIndex = 94
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 13)
        Me.Label27.TabIndex = 96
        Me.Label27.Text = "Directo"
        '
        'ntRTIndirecto
        '
        Me.ntRTIndirecto.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTIndirecto.Location = New System.Drawing.Point(232, 48)
        Me.ntRTIndirecto.Name = "ntRTIndirecto"
        Me.ntRTIndirecto.ReadOnly = True
        Me.ntRTIndirecto.Size = New System.Drawing.Size(88, 21)
        Me.ntRTIndirecto.TabIndex = 95
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(168, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 13)
        Me.Label26.TabIndex = 97
        Me.Label26.Text = "Indirecto"
        '
        'ntRTFiscal
        '
        Me.ntRTFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTFiscal.Location = New System.Drawing.Point(608, 24)
        Me.ntRTFiscal.Name = "ntRTFiscal"
        Me.ntRTFiscal.ReadOnly = True
        Me.ntRTFiscal.Size = New System.Drawing.Size(88, 21)
        Me.ntRTFiscal.TabIndex = 98
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(544, 24)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(38, 13)
        Me.Label37.TabIndex = 111
        Me.Label37.Text = "Fiscal"
        '
        'FrameDetalleCoste
        '
        Me.FrameDetalleCoste.Controls.Add(Me.ntbQFechaCalculo)
        Me.FrameDetalleCoste.Controls.Add(Me.lblQFechaCalculo)
        Me.FrameDetalleCoste.Controls.Add(Me.cbFechaCalculo)
        Me.FrameDetalleCoste.Controls.Add(Me.lblFechaCalculo)
        Me.FrameDetalleCoste.Controls.Add(Me.nTrtEstanciaNave)
        Me.FrameDetalleCoste.Controls.Add(Me.Label11)
        Me.FrameDetalleCoste.Controls.Add(Me.txtUdMedida)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRTUva)
        Me.FrameDetalleCoste.Controls.Add(Me.Label9)
        Me.FrameDetalleCoste.Controls.Add(Me.Label31)
        Me.FrameDetalleCoste.Controls.Add(Me.Label5)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRTVar)
        Me.FrameDetalleCoste.Controls.Add(Me.FwiImporteActual)
        Me.FrameDetalleCoste.Controls.Add(Me.FwiOcupacion)
        Me.FrameDetalleCoste.Controls.Add(Me.Label4)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRTMatMerma)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRtElab)
        Me.FrameDetalleCoste.Controls.Add(Me.Label3)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRTVino)
        Me.FrameDetalleCoste.Controls.Add(Me.Label1)
        Me.FrameDetalleCoste.Controls.Add(Me.Label8)
        Me.FrameDetalleCoste.Controls.Add(Me.ntCosteUnit)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRTMod)
        Me.FrameDetalleCoste.Controls.Add(Me.nTrtCosteInicial)
        Me.FrameDetalleCoste.Controls.Add(Me.Label10)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRTMat)
        Me.FrameDetalleCoste.Controls.Add(Me.Label33)
        Me.FrameDetalleCoste.Controls.Add(Me.Label34)
        Me.FrameDetalleCoste.Controls.Add(Me.ntRTMaq)
        Me.FrameDetalleCoste.Controls.Add(Me.Label32)
        Me.FrameDetalleCoste.Controls.Add(Me.Label30)
        Me.FrameDetalleCoste.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameDetalleCoste.Location = New System.Drawing.Point(0, 72)
        Me.FrameDetalleCoste.Name = "FrameDetalleCoste"
        Me.FrameDetalleCoste.Size = New System.Drawing.Size(713, 144)
        Me.FrameDetalleCoste.TabIndex = 122
        Me.FrameDetalleCoste.TabStop = False
        Me.FrameDetalleCoste.Text = "Detalle Coste"
        '
        'ntbQFechaCalculo
        '
        Me.ntbQFechaCalculo.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQFechaCalculo.Location = New System.Drawing.Point(104, 112)
        Me.ntbQFechaCalculo.Name = "ntbQFechaCalculo"
        Me.ntbQFechaCalculo.ReadOnly = True
        Me.ntbQFechaCalculo.Size = New System.Drawing.Size(96, 21)
        Me.ntbQFechaCalculo.TabIndex = 124
        '
        'lblQFechaCalculo
        '
        Me.lblQFechaCalculo.Location = New System.Drawing.Point(8, 116)
        Me.lblQFechaCalculo.Name = "lblQFechaCalculo"
        Me.lblQFechaCalculo.Size = New System.Drawing.Size(116, 13)
        Me.lblQFechaCalculo.TabIndex = 123
        Me.lblQFechaCalculo.Text = "Cantidad F. Cálculo"
        '
        'cbFechaCalculo
        '
        Me.cbFechaCalculo.DisabledBackColor = System.Drawing.Color.White
        Me.cbFechaCalculo.Enabled = False
        Me.cbFechaCalculo.Location = New System.Drawing.Point(104, 88)
        Me.cbFechaCalculo.Name = "cbFechaCalculo"
        Me.cbFechaCalculo.ReadOnly = True
        Me.cbFechaCalculo.Size = New System.Drawing.Size(96, 21)
        Me.cbFechaCalculo.TabIndex = 122
        '
        'lblFechaCalculo
        '
        Me.lblFechaCalculo.Location = New System.Drawing.Point(8, 92)
        Me.lblFechaCalculo.Name = "lblFechaCalculo"
        Me.lblFechaCalculo.Size = New System.Drawing.Size(61, 13)
        Me.lblFechaCalculo.TabIndex = 121
        Me.lblFechaCalculo.Text = "F. Cálculo"
        '
        'nTrtEstanciaNave
        '
        Me.nTrtEstanciaNave.DisabledBackColor = System.Drawing.Color.White
        Me.nTrtEstanciaNave.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.nTrtEstanciaNave.Location = New System.Drawing.Point(616, 112)
        Me.nTrtEstanciaNave.Name = "nTrtEstanciaNave"
        Me.nTrtEstanciaNave.Size = New System.Drawing.Size(88, 21)
        Me.nTrtEstanciaNave.TabIndex = 117
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(488, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 116
        Me.Label11.Text = "Estancia Nave"
        '
        'txtUdMedida
        '
        Me.TryDataBinding(Me.txtUdMedida, New System.Windows.Forms.Binding("Text", Me, "IDUdInterna", True))
        Me.txtUdMedida.DisabledBackColor = System.Drawing.Color.White
        Me.txtUdMedida.Location = New System.Drawing.Point(200, 16)
        Me.txtUdMedida.Name = "txtUdMedida"
        Me.txtUdMedida.ReadOnly = True
        Me.txtUdMedida.Size = New System.Drawing.Size(40, 21)
        Me.txtUdMedida.TabIndex = 115
        '
        'ntRTUva
        '
        Me.ntRTUva.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTUva.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRTUva.Location = New System.Drawing.Point(616, 64)
        Me.ntRTUva.Name = "ntRTUva"
        Me.ntRTUva.Size = New System.Drawing.Size(88, 21)
        Me.ntRTUva.TabIndex = 113
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(488, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 112
        Me.Label9.Text = "Uva (V,D,F)"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(248, 68)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(112, 13)
        Me.Label31.TabIndex = 87
        Me.Label31.Text = "Mano Obra (V,D,F)"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "Coste"
        '
        'ntRTVar
        '
        Me.ntRTVar.DecimalDigits = 6
        Me.ntRTVar.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTVar.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRTVar.Location = New System.Drawing.Point(376, 112)
        Me.ntRTVar.Name = "ntRTVar"
        Me.ntRTVar.ReadOnly = True
        Me.ntRTVar.Size = New System.Drawing.Size(88, 21)
        Me.ntRTVar.TabIndex = 88
        '
        'FwiImporteActual
        '
        Me.FwiImporteActual.DecimalDigits = 6
        Me.FwiImporteActual.DisabledBackColor = System.Drawing.Color.White
        Me.FwiImporteActual.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.FwiImporteActual.Location = New System.Drawing.Point(104, 64)
        Me.FwiImporteActual.Name = "FwiImporteActual"
        Me.FwiImporteActual.ReadOnly = True
        Me.FwiImporteActual.Size = New System.Drawing.Size(96, 21)
        Me.FwiImporteActual.TabIndex = 106
        '
        'FwiOcupacion
        '
        Me.FwiOcupacion.DisabledBackColor = System.Drawing.Color.White
        Me.FwiOcupacion.Location = New System.Drawing.Point(104, 16)
        Me.FwiOcupacion.Name = "FwiOcupacion"
        Me.FwiOcupacion.ReadOnly = True
        Me.FwiOcupacion.Size = New System.Drawing.Size(96, 21)
        Me.FwiOcupacion.TabIndex = 105
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(248, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 13)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "Mermas Mat. (V,D,F)"
        '
        'ntRTMatMerma
        '
        Me.ntRTMatMerma.DecimalDigits = 6
        Me.ntRTMatMerma.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTMatMerma.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRTMatMerma.Location = New System.Drawing.Point(376, 40)
        Me.ntRTMatMerma.Name = "ntRTMatMerma"
        Me.ntRTMatMerma.ReadOnly = True
        Me.ntRTMatMerma.Size = New System.Drawing.Size(88, 21)
        Me.ntRTMatMerma.TabIndex = 103
        '
        'ntRtElab
        '
        Me.ntRtElab.DecimalDigits = 6
        Me.ntRtElab.DisabledBackColor = System.Drawing.Color.White
        Me.ntRtElab.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRtElab.Location = New System.Drawing.Point(616, 40)
        Me.ntRtElab.Name = "ntRtElab"
        Me.ntRtElab.ReadOnly = True
        Me.ntRtElab.Size = New System.Drawing.Size(88, 21)
        Me.ntRtElab.TabIndex = 101
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(488, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 13)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Elaboración (V,D,F)"
        '
        'ntRTVino
        '
        Me.ntRTVino.DecimalDigits = 6
        Me.ntRTVino.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTVino.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRTVino.Location = New System.Drawing.Point(616, 16)
        Me.ntRTVino.Name = "ntRTVino"
        Me.ntRTVino.ReadOnly = True
        Me.ntRTVino.Size = New System.Drawing.Size(88, 21)
        Me.ntRTVino.TabIndex = 99
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(488, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Compra Vino (V,D,F)"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Cantidad"
        '
        'ntCosteUnit
        '
        Me.ntCosteUnit.DecimalDigits = 6
        Me.ntCosteUnit.DisabledBackColor = System.Drawing.Color.White
        Me.ntCosteUnit.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntCosteUnit.Location = New System.Drawing.Point(104, 40)
        Me.ntCosteUnit.Name = "ntCosteUnit"
        Me.ntCosteUnit.ReadOnly = True
        Me.ntCosteUnit.Size = New System.Drawing.Size(96, 21)
        Me.ntCosteUnit.TabIndex = 78
        '
        'ntRTMod
        '
        Me.ntRTMod.DecimalDigits = 6
        Me.ntRTMod.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTMod.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRTMod.Location = New System.Drawing.Point(376, 64)
        Me.ntRTMod.Name = "ntRTMod"
        Me.ntRTMod.ReadOnly = True
        Me.ntRTMod.Size = New System.Drawing.Size(88, 21)
        Me.ntRTMod.TabIndex = 86
        '
        'nTrtCosteInicial
        '
        Me.nTrtCosteInicial.DisabledBackColor = System.Drawing.Color.White
        Me.nTrtCosteInicial.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.nTrtCosteInicial.Location = New System.Drawing.Point(616, 88)
        Me.nTrtCosteInicial.Name = "nTrtCosteInicial"
        Me.nTrtCosteInicial.Size = New System.Drawing.Size(88, 21)
        Me.nTrtCosteInicial.TabIndex = 120
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(488, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 13)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "Coste Inicial (V,D,F)"
        '
        'ntRTMat
        '
        Me.ntRTMat.DecimalDigits = 6
        Me.ntRTMat.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTMat.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRTMat.Location = New System.Drawing.Point(376, 16)
        Me.ntRTMat.Name = "ntRTMat"
        Me.ntRTMat.ReadOnly = True
        Me.ntRTMat.Size = New System.Drawing.Size(88, 21)
        Me.ntRTMat.TabIndex = 82
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(248, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(108, 13)
        Me.Label33.TabIndex = 83
        Me.Label33.Text = "Materiales (V,D,F)"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(8, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 13)
        Me.Label34.TabIndex = 79
        Me.Label34.Text = "Coste Unitario"
        '
        'ntRTMaq
        '
        Me.ntRTMaq.DecimalDigits = 6
        Me.ntRTMaq.DisabledBackColor = System.Drawing.Color.White
        Me.ntRTMaq.FormatMask = Janus.Windows.GridEX.NumericEditFormatMask.General
        Me.ntRTMaq.Location = New System.Drawing.Point(376, 88)
        Me.ntRTMaq.Name = "ntRTMaq"
        Me.ntRTMaq.ReadOnly = True
        Me.ntRTMaq.Size = New System.Drawing.Size(88, 21)
        Me.ntRTMaq.TabIndex = 84
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(248, 92)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 13)
        Me.Label32.TabIndex = 85
        Me.Label32.Text = "Centros"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(248, 116)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(42, 13)
        Me.Label30.TabIndex = 89
        Me.Label30.Text = "Varios"
        '
        'frameVino
        '
        Me.frameVino.Controls.Add(Me.cbFecha)
        Me.frameVino.Controls.Add(Me.Label13)
        Me.frameVino.Controls.Add(Me.ulbIDAlmacen)
        Me.frameVino.Controls.Add(Me.Label12)
        Me.frameVino.Controls.Add(Me.txtIDArticulo)
        Me.frameVino.Controls.Add(Me.Label2)
        Me.frameVino.Controls.Add(Me.ulbDescArticulo)
        Me.frameVino.Controls.Add(Me.ulbIDDeposito)
        Me.frameVino.Controls.Add(Me.Label6)
        Me.frameVino.Controls.Add(Me.ulbLote)
        Me.frameVino.Controls.Add(Me.Label7)
        Me.frameVino.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameVino.Location = New System.Drawing.Point(0, 0)
        Me.frameVino.Name = "frameVino"
        Me.frameVino.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.frameVino.Size = New System.Drawing.Size(713, 72)
        Me.frameVino.TabIndex = 121
        Me.frameVino.TabStop = False
        '
        'cbFecha
        '
        Me.TryDataBinding(Me.cbFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.cbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbFecha.Location = New System.Drawing.Point(587, 40)
        Me.cbFecha.Name = "cbFecha"
        Me.cbFecha.ReadOnly = True
        Me.cbFecha.Size = New System.Drawing.Size(104, 21)
        Me.cbFecha.TabIndex = 114
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(512, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 113
        Me.Label13.Text = "F. Creación"
        '
        'ulbIDAlmacen
        '
        Me.TryDataBinding(Me.ulbIDAlmacen, New System.Windows.Forms.Binding("Text", Me, "IDAlmacen", True))
        Me.ulbIDAlmacen.Location = New System.Drawing.Point(308, 40)
        Me.ulbIDAlmacen.Name = "ulbIDAlmacen"
        Me.ulbIDAlmacen.Size = New System.Drawing.Size(96, 21)
        Me.ulbIDAlmacen.TabIndex = 111
        Me.ulbIDAlmacen.UseMnemonic = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(212, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 112
        Me.Label12.Text = "Almacén"
        '
        'txtIDArticulo
        '
        Me.TryDataBinding(Me.txtIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Location = New System.Drawing.Point(104, 16)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.ReadOnly = True
        Me.txtIDArticulo.Size = New System.Drawing.Size(96, 21)
        Me.txtIDArticulo.TabIndex = 77
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Artículo"
        '
        'ulbDescArticulo
        '
        Me.TryDataBinding(Me.ulbDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.ulbDescArticulo.Location = New System.Drawing.Point(208, 16)
        Me.ulbDescArticulo.Name = "ulbDescArticulo"
        Me.ulbDescArticulo.Size = New System.Drawing.Size(296, 21)
        Me.ulbDescArticulo.TabIndex = 81
        Me.ulbDescArticulo.UseMnemonic = False
        '
        'ulbIDDeposito
        '
        Me.TryDataBinding(Me.ulbIDDeposito, New System.Windows.Forms.Binding("Text", Me, "IDDeposito", True))
        Me.ulbIDDeposito.Location = New System.Drawing.Point(104, 40)
        Me.ulbIDDeposito.Name = "ulbIDDeposito"
        Me.ulbIDDeposito.Size = New System.Drawing.Size(96, 21)
        Me.ulbIDDeposito.TabIndex = 80
        Me.ulbIDDeposito.UseMnemonic = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Depósito"
        '
        'ulbLote
        '
        Me.TryDataBinding(Me.ulbLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.ulbLote.Location = New System.Drawing.Point(587, 16)
        Me.ulbLote.Name = "ulbLote"
        Me.ulbLote.Size = New System.Drawing.Size(104, 21)
        Me.ulbLote.TabIndex = 110
        Me.ulbLote.UseMnemonic = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(512, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Lote"
        '
        'pnlCtlOrigenVino
        '
        Me.pnlCtlOrigenVino.Controls.Add(Me.BdgOrigenVino1)
        Me.pnlCtlOrigenVino.Location = New System.Drawing.Point(640, 176)
        Me.pnlCtlOrigenVino.Name = "pnlCtlOrigenVino"
        Me.pnlCtlOrigenVino.Size = New System.Drawing.Size(251, 274)
        Me.pnlCtlOrigenVino.TabIndex = 118
        Me.pnlCtlOrigenVino.Visible = False
        '
        'BdgOrigenVino1
        '
        Me.BdgOrigenVino1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.BdgOrigenVino1.DescDeposito = Nothing
        Me.BdgOrigenVino1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BdgOrigenVino1.IDDeposito = Nothing
        Me.BdgOrigenVino1.Location = New System.Drawing.Point(0, 0)
        Me.BdgOrigenVino1.MaximizeControlEnabled = False
        Me.BdgOrigenVino1.Name = "BdgOrigenVino1"
        Me.BdgOrigenVino1.Size = New System.Drawing.Size(251, 274)
        Me.BdgOrigenVino1.TabIndex = 1
        Me.BdgOrigenVino1.VisibleAbrirLote = Janus.Windows.UI.InheritableBoolean.False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        '
        'frmDesgloseCostes
        '
        Me.AllowDeleteCommand = False
        Me.AllowNewCommand = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(721, 598)
        Me.EntityName = "BdgVino"
        Me.Name = "frmDesgloseCostes"
        Me.NavigationFields = "IDVino"
        Me.Text = "Desglose de Costes"
        Me.ViewName = "frmBdgDesgloseCoste"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.tabDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDestino.ResumeLayout(False)
        Me.tbpMaterial.ResumeLayout(False)
        CType(Me.GridMaterial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpMOD.ResumeLayout(False)
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCentros.ResumeLayout(False)
        CType(Me.GridCentro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpTasasCentros.ResumeLayout(False)
        CType(Me.GridCosteTasas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpVarios.ResumeLayout(False)
        CType(Me.GridVarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCompras.ResumeLayout(False)
        CType(Me.GridCompras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpElaboracion.ResumeLayout(False)
        CType(Me.GridElaboracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpUvas.ResumeLayout(False)
        CType(Me.GridUvas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCosteInicial.ResumeLayout(False)
        CType(Me.GridCosteInicial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpEstanciaNave.ResumeLayout(False)
        CType(Me.GridEstanciaNave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.frameTasas.ResumeLayout(False)
        Me.frameTasas.PerformLayout()
        Me.FrameDetalleCoste.ResumeLayout(False)
        Me.FrameDetalleCoste.PerformLayout()
        Me.frameVino.ResumeLayout(False)
        Me.frameVino.PerformLayout()
        Me.pnlCtlOrigenVino.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
