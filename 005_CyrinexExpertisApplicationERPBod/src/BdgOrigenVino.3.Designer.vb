Partial Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgOrigenVino))
        Dim grdDetalle_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVinos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridOperacionesPlan_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GrdUltimoAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVariedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdFincas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdEntradas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVariables_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdCompras_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdElaboracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdEstancia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdAñadas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ilstSmallIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.tspSuperior = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tpDetalle = New Janus.Windows.UI.Tab.UITabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grdDetalle = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.grdVinos = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.tpArbol = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmTraza = New Cyrinex.Expertis.Engine.UI.Frame
        Me.tvwExplosionTraza = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tpOperacionesPrev = New Janus.Windows.UI.Tab.UITabPage
        Me.GridOperacionesPlan = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tpTrazabilidad = New Janus.Windows.UI.Tab.UITabPage
        Me.PnlDetalle = New System.Windows.Forms.Panel
        Me.tspVista = New Cyrinex.Expertis.Engine.UI.Tab
        Me.tpUltAnalisis = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdUltimoAnalisis = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblVinoSinAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxAnalisis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.tpVariedades = New Janus.Windows.UI.Tab.UITabPage
        Me.grdVariedades = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.tpFincas = New Janus.Windows.UI.Tab.UITabPage
        Me.grdFincas = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.tpEntradas = New Janus.Windows.UI.Tab.UITabPage
        Me.grdEntradas = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.tpVariables = New Janus.Windows.UI.Tab.UITabPage
        Me.grdVariables = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.tpCompras = New Janus.Windows.UI.Tab.UITabPage
        Me.grdCompras = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.tpElaboracion = New Janus.Windows.UI.Tab.UITabPage
        Me.grdElaboracion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tpEstancia = New Janus.Windows.UI.Tab.UITabPage
        Me.grdEstancia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.tpAñadas = New Janus.Windows.UI.Tab.UITabPage
        Me.grdAñadas = New Cyrinex.Expertis.Engine.UI.GridBase
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.mnuOperacion = New Janus.Windows.UI.CommandBars.UICommand("mnuOperacion")
        Me.mnuDesgloseCoste = New Janus.Windows.UI.CommandBars.UICommand("mnuDesgloseCoste")
        Me.mnuDesgloseCosteActual = New Janus.Windows.UI.CommandBars.UICommand("mnuDesgloseCosteActual")
        Me.mnuEntradaUvaDeposito = New Janus.Windows.UI.CommandBars.UICommand("mnuEntradaUvaDeposito")
        Me.mnuContraer = New Janus.Windows.UI.CommandBars.UICommand("mnuContraer")
        Me.mnuExpandir = New Janus.Windows.UI.CommandBars.UICommand("mnuExpandir")
        Me.mnuAnalisis = New Janus.Windows.UI.CommandBars.UICommand("mnuAnalisis")
        Me.mnuEntradaUva = New Janus.Windows.UI.CommandBars.UICommand("mnuEntradaUva")
        Me.mnuLote = New Janus.Windows.UI.CommandBars.UICommand("mnuLote")
        Me.mnuEntradaVino = New Janus.Windows.UI.CommandBars.UICommand("mnuEntradaVino")
        Me.mnuSalidaAV = New Janus.Windows.UI.CommandBars.UICommand("mnuSalidaAV")
        Me.mnuOtrasEntradas = New Janus.Windows.UI.CommandBars.UICommand("mnuOtrasEntradas")
        Me.mnuOfs = New Janus.Windows.UI.CommandBars.UICommand("mnuOfs")
        Me.mnuLanzarAnalisis = New Janus.Windows.UI.CommandBars.UICommand("mnuLanzarAnalisis")
        Me.mnuCosteElaboracion = New Janus.Windows.UI.CommandBars.UICommand("mnuCosteElaboracion")
        Me.mnuHcoCosteElaboracion = New Janus.Windows.UI.CommandBars.UICommand("mnuHcoCosteElaboracion")
        Me.CtxtMenu = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuContraer2 = New Janus.Windows.UI.CommandBars.UICommand("mnuContraer")
        Me.mnuExpandir2 = New Janus.Windows.UI.CommandBars.UICommand("mnuExpandir")
        Me.mnuGuion = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuOperacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOperacion")
        Me.mnuAnalisis1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAnalisis")
        Me.mnuEntradaUva1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEntradaUva")
        Me.mnuEntradaVino1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEntradaVino")
        Me.mnuDesgloseCoste1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDesgloseCoste")
        Me.mnuDesgloseCosteActual1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDesgloseCosteActual")
        Me.mnuSalidaAV1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSalidaAV")
        Me.mnuGuion2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuEntradaUvaDeposito1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEntradaUvaDeposito")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuLote1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLote")
        Me.mnuOtrasEntradas1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOtrasEntradas")
        Me.mnuOfs1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOfs")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuCosteElaboracion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuCosteElaboracion")
        Me.mnuHcoCosteElaboracion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHcoCosteElaboracion")
        Me.CtxVinosMenu = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuDesgloseCosteActual2 = New Janus.Windows.UI.CommandBars.UICommand("mnuDesgloseCosteActual")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuCosteElaboracion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuCosteElaboracion")
        Me.mnuHcoCosteElaboracion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuHcoCosteElaboracion")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuLanzarAnalisis1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLanzarAnalisis")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.mnuContraer1 = New Janus.Windows.UI.CommandBars.UICommand("mnuContraer")
        Me.mnuExpandir1 = New Janus.Windows.UI.CommandBars.UICommand("mnuExpandir")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.SplOrigenVino = New System.Windows.Forms.SplitContainer
        Me.FrmSizes = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FlowButtons = New System.Windows.Forms.FlowLayoutPanel
        Me.BtnMaxCtrl = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.BtnMaxTree = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.BtnConfig = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblDescDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.mnuExportarExcel = New Janus.Windows.UI.CommandBars.UICommand("mnuExportarExcel")
        Me.mnuExportarExcel1 = New Janus.Windows.UI.CommandBars.UICommand("mnuExportarExcel")
        CType(Me.tspSuperior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tspSuperior.SuspendLayout()
        Me.tpDetalle.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grdDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVinos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpArbol.SuspendLayout()
        Me.FrmTraza.SuspendLayout()
        Me.tpOperacionesPrev.SuspendLayout()
        CType(Me.GridOperacionesPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDetalle.SuspendLayout()
        CType(Me.tspVista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tspVista.SuspendLayout()
        Me.tpUltAnalisis.SuspendLayout()
        CType(Me.GrdUltimoAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpVariedades.SuspendLayout()
        CType(Me.grdVariedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpFincas.SuspendLayout()
        CType(Me.grdFincas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEntradas.SuspendLayout()
        CType(Me.grdEntradas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpVariables.SuspendLayout()
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpCompras.SuspendLayout()
        CType(Me.grdCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpElaboracion.SuspendLayout()
        CType(Me.grdElaboracion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEstancia.SuspendLayout()
        CType(Me.grdEstancia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAñadas.SuspendLayout()
        CType(Me.grdAñadas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CtxtMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CtxVinosMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplOrigenVino.Panel1.SuspendLayout()
        Me.SplOrigenVino.Panel2.SuspendLayout()
        Me.SplOrigenVino.SuspendLayout()
        Me.FrmSizes.SuspendLayout()
        Me.FlowButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'ilstSmallIcons
        '
        Me.ilstSmallIcons.ImageStream = CType(resources.GetObject("ilstSmallIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstSmallIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstSmallIcons.Images.SetKeyName(0, "")
        Me.ilstSmallIcons.Images.SetKeyName(1, "")
        Me.ilstSmallIcons.Images.SetKeyName(2, "")
        Me.ilstSmallIcons.Images.SetKeyName(3, "")
        '
        'tspSuperior
        '
        Me.tspSuperior.BackColor = System.Drawing.Color.White
        Me.tspSuperior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tspSuperior.Location = New System.Drawing.Point(0, 51)
        Me.tspSuperior.Name = "tspSuperior"
        Me.tspSuperior.Size = New System.Drawing.Size(460, 192)
        Me.tspSuperior.TabIndex = 4
        Me.tspSuperior.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tpDetalle, Me.tpArbol, Me.tpOperacionesPrev, Me.tpTrazabilidad})
        Me.tspSuperior.UseThemes = True
        '
        'tpDetalle
        '
        Me.tpDetalle.Controls.Add(Me.Panel2)
        Me.tpDetalle.Controls.Add(Me.Splitter2)
        Me.tpDetalle.Controls.Add(Me.grdVinos)
        Me.tpDetalle.Key = "Detalle"
        Me.tpDetalle.Location = New System.Drawing.Point(1, 21)
        Me.tpDetalle.Name = "tpDetalle"
        Me.tpDetalle.Size = New System.Drawing.Size(458, 170)
        Me.tpDetalle.TabStop = True
        Me.tpDetalle.Text = "Detalle"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grdDetalle)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(255, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(203, 170)
        Me.Panel2.TabIndex = 4
        '
        'grdDetalle
        '
        Me.grdDetalle.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDetalle.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDetalle.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDetalle.AlternatingColors = True
        Me.grdDetalle.ColumnAutoResize = True
        grdDetalle_DesignTimeLayout.LayoutString = resources.GetString("grdDetalle_DesignTimeLayout.LayoutString")
        Me.grdDetalle.DesignTimeLayout = grdDetalle_DesignTimeLayout
        Me.grdDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDetalle.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdDetalle.Location = New System.Drawing.Point(0, 0)
        Me.grdDetalle.Name = "grdDetalle"
        Me.grdDetalle.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDetalle.Size = New System.Drawing.Size(203, 170)
        Me.grdDetalle.TabIndex = 1
        Me.grdDetalle.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(252, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 170)
        Me.Splitter2.TabIndex = 3
        Me.Splitter2.TabStop = False
        '
        'grdVinos
        '
        Me.grdVinos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.AlternatingColors = True
        Me.grdVinos.ColumnAutoResize = True
        grdVinos_DesignTimeLayout.LayoutString = resources.GetString("grdVinos_DesignTimeLayout.LayoutString")
        Me.grdVinos.DesignTimeLayout = grdVinos_DesignTimeLayout
        Me.grdVinos.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdVinos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdVinos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVinos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdVinos.Location = New System.Drawing.Point(0, 0)
        Me.grdVinos.Name = "grdVinos"
        Me.grdVinos.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVinos.Size = New System.Drawing.Size(252, 170)
        Me.grdVinos.TabIndex = 1
        Me.grdVinos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'tpArbol
        '
        Me.tpArbol.Controls.Add(Me.FrmTraza)
        Me.tpArbol.Key = "Arbol"
        Me.tpArbol.Location = New System.Drawing.Point(1, 21)
        Me.tpArbol.Name = "tpArbol"
        Me.tpArbol.Size = New System.Drawing.Size(458, 170)
        Me.tpArbol.TabStop = True
        Me.tpArbol.Text = "Arbol"
        '
        'FrmTraza
        '
        Me.FrmTraza.Controls.Add(Me.tvwExplosionTraza)
        Me.FrmTraza.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmTraza.Location = New System.Drawing.Point(0, 0)
        Me.FrmTraza.Name = "FrmTraza"
        Me.FrmTraza.Size = New System.Drawing.Size(458, 170)
        Me.FrmTraza.TabIndex = 6
        Me.FrmTraza.TabStop = False
        '
        'tvwExplosionTraza
        '
        Me.tvwExplosionTraza.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwExplosionTraza.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwExplosionTraza.ImageIndex = 0
        Me.tvwExplosionTraza.ImageList = Me.ImageList1
        Me.tvwExplosionTraza.Location = New System.Drawing.Point(3, 17)
        Me.tvwExplosionTraza.Name = "tvwExplosionTraza"
        Me.tvwExplosionTraza.SelectedImageIndex = 0
        Me.tvwExplosionTraza.Size = New System.Drawing.Size(452, 150)
        Me.tvwExplosionTraza.TabIndex = 5
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "nav_up_blue.ico")
        Me.ImageList1.Images.SetKeyName(6, "nav_down_red.ico")
        Me.ImageList1.Images.SetKeyName(7, "potion_red.ico")
        Me.ImageList1.Images.SetKeyName(8, "xConsumos.ico")
        Me.ImageList1.Images.SetKeyName(9, "xTesoreria.ico")
        Me.ImageList1.Images.SetKeyName(10, "data_previous.ico")
        Me.ImageList1.Images.SetKeyName(11, "xAlbaranesVenta.ico")
        Me.ImageList1.Images.SetKeyName(12, "add2.ico")
        Me.ImageList1.Images.SetKeyName(13, "box_add.ico")
        Me.ImageList1.Images.SetKeyName(14, "box_delete.ico")
        Me.ImageList1.Images.SetKeyName(15, "gears_run.ico")
        Me.ImageList1.Images.SetKeyName(16, "down_minus.ico")
        Me.ImageList1.Images.SetKeyName(17, "element_up.ico")
        Me.ImageList1.Images.SetKeyName(18, "element_down.ico")
        Me.ImageList1.Images.SetKeyName(19, "clipboard_empty.ico")
        Me.ImageList1.Images.SetKeyName(20, "delete2.ico")
        Me.ImageList1.Images.SetKeyName(21, "replace2.ico")
        Me.ImageList1.Images.SetKeyName(22, "registry.ico")
        '
        'tpOperacionesPrev
        '
        Me.tpOperacionesPrev.Controls.Add(Me.GridOperacionesPlan)
        Me.tpOperacionesPrev.Key = "OperacionesPrev"
        Me.tpOperacionesPrev.Location = New System.Drawing.Point(1, 21)
        Me.tpOperacionesPrev.Name = "tpOperacionesPrev"
        Me.tpOperacionesPrev.Size = New System.Drawing.Size(458, 170)
        Me.tpOperacionesPrev.TabStop = True
        Me.tpOperacionesPrev.Text = "Operaciones Plan."
        '
        'GridOperacionesPlan
        '
        Me.GridOperacionesPlan.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOperacionesPlan.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOperacionesPlan.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOperacionesPlan_DesignTimeLayout.LayoutString = resources.GetString("GridOperacionesPlan_DesignTimeLayout.LayoutString")
        Me.GridOperacionesPlan.DesignTimeLayout = GridOperacionesPlan_DesignTimeLayout
        Me.GridOperacionesPlan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOperacionesPlan.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOperacionesPlan.EntityName = Nothing
        Me.GridOperacionesPlan.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOperacionesPlan.FrozenColumns = 2
        Me.GridOperacionesPlan.Location = New System.Drawing.Point(0, 0)
        Me.GridOperacionesPlan.Name = "GridOperacionesPlan"
        Me.GridOperacionesPlan.PrimaryDataFields = Nothing
        Me.GridOperacionesPlan.SecondaryDataFields = Nothing
        Me.GridOperacionesPlan.Size = New System.Drawing.Size(458, 170)
        Me.GridOperacionesPlan.TabIndex = 0
        Me.GridOperacionesPlan.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOperacionesPlan.ViewName = ""
        '
        'tpTrazabilidad
        '
        Me.tpTrazabilidad.Key = "Trazabilidad"
        Me.tpTrazabilidad.Location = New System.Drawing.Point(1, 21)
        Me.tpTrazabilidad.Name = "tpTrazabilidad"
        Me.tpTrazabilidad.Size = New System.Drawing.Size(458, 170)
        Me.tpTrazabilidad.TabStop = True
        Me.tpTrazabilidad.TabVisible = False
        Me.tpTrazabilidad.Text = "Trazabilidad"
        '
        'PnlDetalle
        '
        Me.PnlDetalle.Controls.Add(Me.tspVista)
        Me.PnlDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDetalle.Location = New System.Drawing.Point(0, 0)
        Me.PnlDetalle.Name = "PnlDetalle"
        Me.PnlDetalle.Size = New System.Drawing.Size(460, 358)
        Me.PnlDetalle.TabIndex = 5
        '
        'tspVista
        '
        Me.tspVista.BackColor = System.Drawing.Color.White
        Me.tspVista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tspVista.Location = New System.Drawing.Point(0, 0)
        Me.tspVista.MultiLine = True
        Me.tspVista.Name = "tspVista"
        Me.tspVista.Size = New System.Drawing.Size(460, 358)
        Me.tspVista.TabIndex = 4
        Me.tspVista.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tpUltAnalisis, Me.tpVariedades, Me.tpFincas, Me.tpEntradas, Me.tpVariables, Me.tpCompras, Me.tpElaboracion, Me.tpEstancia, Me.tpAñadas})
        Me.tspVista.TabStripAlignment = Janus.Windows.UI.Tab.TabStripAlignment.Bottom
        Me.tspVista.UseThemes = True
        '
        'tpUltAnalisis
        '
        Me.tpUltAnalisis.Controls.Add(Me.GrdUltimoAnalisis)
        Me.tpUltAnalisis.Controls.Add(Me.Panel3)
        Me.tpUltAnalisis.Key = "UltimoAnalisis"
        Me.tpUltAnalisis.Location = New System.Drawing.Point(41, 1)
        Me.tpUltAnalisis.Name = "tpUltAnalisis"
        Me.tpUltAnalisis.Size = New System.Drawing.Size(418, 356)
        Me.tpUltAnalisis.TabStop = True
        Me.tpUltAnalisis.Text = "Último Análisis"
        Me.tpUltAnalisis.Visible = False
        '
        'GrdUltimoAnalisis
        '
        GrdUltimoAnalisis_DesignTimeLayout.LayoutString = resources.GetString("GrdUltimoAnalisis_DesignTimeLayout.LayoutString")
        Me.GrdUltimoAnalisis.DesignTimeLayout = GrdUltimoAnalisis_DesignTimeLayout
        Me.GrdUltimoAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdUltimoAnalisis.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GrdUltimoAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GrdUltimoAnalisis.EntityName = Nothing
        Me.GrdUltimoAnalisis.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdUltimoAnalisis.Location = New System.Drawing.Point(0, 40)
        Me.GrdUltimoAnalisis.Name = "GrdUltimoAnalisis"
        Me.GrdUltimoAnalisis.PrimaryDataFields = Nothing
        Me.GrdUltimoAnalisis.SecondaryDataFields = Nothing
        Me.GrdUltimoAnalisis.Size = New System.Drawing.Size(418, 316)
        Me.GrdUltimoAnalisis.TabIndex = 0
        Me.GrdUltimoAnalisis.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GrdUltimoAnalisis.ViewName = "frmBdgUltimoAnalisis"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblVinoSinAnalisis)
        Me.Panel3.Controls.Add(Me.cbxAnalisis)
        Me.Panel3.Controls.Add(Me.lblAnalisis)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(418, 40)
        Me.Panel3.TabIndex = 1
        '
        'lblVinoSinAnalisis
        '
        Me.lblVinoSinAnalisis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVinoSinAnalisis.Location = New System.Drawing.Point(168, 12)
        Me.lblVinoSinAnalisis.Name = "lblVinoSinAnalisis"
        Me.lblVinoSinAnalisis.Size = New System.Drawing.Size(214, 13)
        Me.lblVinoSinAnalisis.TabIndex = 83
        Me.lblVinoSinAnalisis.Text = "Vino Sin Análisis. Análisis heredado."
        Me.lblVinoSinAnalisis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVinoSinAnalisis.Visible = False
        '
        'cbxAnalisis
        '
        cbxAnalisis_DesignTimeLayout.LayoutString = resources.GetString("cbxAnalisis_DesignTimeLayout.LayoutString")
        Me.cbxAnalisis.DesignTimeLayout = cbxAnalisis_DesignTimeLayout
        Me.cbxAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAnalisis.Location = New System.Drawing.Point(64, 8)
        Me.cbxAnalisis.Name = "cbxAnalisis"
        Me.cbxAnalisis.SelectedIndex = -1
        Me.cbxAnalisis.SelectedItem = Nothing
        Me.cbxAnalisis.Size = New System.Drawing.Size(96, 21)
        Me.cbxAnalisis.TabIndex = 82
        '
        'lblAnalisis
        '
        Me.lblAnalisis.Location = New System.Drawing.Point(8, 12)
        Me.lblAnalisis.Name = "lblAnalisis"
        Me.lblAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblAnalisis.TabIndex = 1
        Me.lblAnalisis.Text = "Análisis"
        '
        'tpVariedades
        '
        Me.tpVariedades.Controls.Add(Me.grdVariedades)
        Me.tpVariedades.Key = "Variedades"
        Me.tpVariedades.Location = New System.Drawing.Point(41, 1)
        Me.tpVariedades.Name = "tpVariedades"
        Me.tpVariedades.Size = New System.Drawing.Size(418, 356)
        Me.tpVariedades.TabStop = True
        Me.tpVariedades.Text = "Variedades"
        '
        'grdVariedades
        '
        Me.grdVariedades.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVariedades.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVariedades.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdVariedades_DesignTimeLayout.LayoutString = resources.GetString("grdVariedades_DesignTimeLayout.LayoutString")
        Me.grdVariedades.DesignTimeLayout = grdVariedades_DesignTimeLayout
        Me.grdVariedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVariedades.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdVariedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVariedades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdVariedades.Location = New System.Drawing.Point(0, 0)
        Me.grdVariedades.Name = "grdVariedades"
        Me.grdVariedades.Size = New System.Drawing.Size(418, 356)
        Me.grdVariedades.TabIndex = 0
        Me.grdVariedades.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'tpFincas
        '
        Me.tpFincas.Controls.Add(Me.grdFincas)
        Me.tpFincas.Key = "Fincas"
        Me.tpFincas.Location = New System.Drawing.Point(41, 1)
        Me.tpFincas.Name = "tpFincas"
        Me.tpFincas.Size = New System.Drawing.Size(418, 356)
        Me.tpFincas.TabStop = True
        Me.tpFincas.Text = "Fincas"
        Me.tpFincas.Visible = False
        '
        'grdFincas
        '
        Me.grdFincas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdFincas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdFincas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdFincas_DesignTimeLayout.LayoutString = resources.GetString("grdFincas_DesignTimeLayout.LayoutString")
        Me.grdFincas.DesignTimeLayout = grdFincas_DesignTimeLayout
        Me.grdFincas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdFincas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdFincas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdFincas.Location = New System.Drawing.Point(0, 0)
        Me.grdFincas.Name = "grdFincas"
        Me.grdFincas.Size = New System.Drawing.Size(418, 356)
        Me.grdFincas.TabIndex = 0
        Me.grdFincas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'tpEntradas
        '
        Me.tpEntradas.Controls.Add(Me.grdEntradas)
        Me.tpEntradas.Key = "Entradas"
        Me.tpEntradas.Location = New System.Drawing.Point(41, 1)
        Me.tpEntradas.Name = "tpEntradas"
        Me.tpEntradas.Size = New System.Drawing.Size(418, 356)
        Me.tpEntradas.TabStop = True
        Me.tpEntradas.Text = "Entradas Uva"
        Me.tpEntradas.Visible = False
        '
        'grdEntradas
        '
        Me.grdEntradas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEntradas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEntradas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdEntradas_DesignTimeLayout.LayoutString = resources.GetString("grdEntradas_DesignTimeLayout.LayoutString")
        Me.grdEntradas.DesignTimeLayout = grdEntradas_DesignTimeLayout
        Me.grdEntradas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEntradas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdEntradas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdEntradas.Location = New System.Drawing.Point(0, 0)
        Me.grdEntradas.Name = "grdEntradas"
        Me.grdEntradas.Size = New System.Drawing.Size(418, 356)
        Me.grdEntradas.TabIndex = 0
        Me.grdEntradas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'tpVariables
        '
        Me.tpVariables.Controls.Add(Me.grdVariables)
        Me.tpVariables.Key = "Variables"
        Me.tpVariables.Location = New System.Drawing.Point(60, 1)
        Me.tpVariables.Name = "tpVariables"
        Me.tpVariables.Size = New System.Drawing.Size(299, 218)
        Me.tpVariables.TabStop = True
        Me.tpVariables.TabVisible = False
        Me.tpVariables.Text = "Variables"
        Me.tpVariables.Visible = False
        '
        'grdVariables
        '
        Me.grdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVariables.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdVariables_DesignTimeLayout.LayoutString = resources.GetString("grdVariables_DesignTimeLayout.LayoutString")
        Me.grdVariables.DesignTimeLayout = grdVariables_DesignTimeLayout
        Me.grdVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVariables.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVariables.Location = New System.Drawing.Point(0, 0)
        Me.grdVariables.Name = "grdVariables"
        Me.grdVariables.Size = New System.Drawing.Size(299, 218)
        Me.grdVariables.TabIndex = 0
        Me.grdVariables.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'tpCompras
        '
        Me.tpCompras.Controls.Add(Me.grdCompras)
        Me.tpCompras.Key = "Compras"
        Me.tpCompras.Location = New System.Drawing.Point(41, 1)
        Me.tpCompras.Name = "tpCompras"
        Me.tpCompras.Size = New System.Drawing.Size(418, 356)
        Me.tpCompras.TabStop = True
        Me.tpCompras.Text = "Entradas Vino"
        Me.tpCompras.Visible = False
        '
        'grdCompras
        '
        Me.grdCompras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdCompras.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdCompras.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdCompras_DesignTimeLayout.LayoutString = resources.GetString("grdCompras_DesignTimeLayout.LayoutString")
        Me.grdCompras.DesignTimeLayout = grdCompras_DesignTimeLayout
        Me.grdCompras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCompras.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdCompras.Location = New System.Drawing.Point(0, 0)
        Me.grdCompras.Name = "grdCompras"
        Me.grdCompras.Size = New System.Drawing.Size(418, 356)
        Me.grdCompras.TabIndex = 0
        Me.grdCompras.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'tpElaboracion
        '
        Me.tpElaboracion.Controls.Add(Me.grdElaboracion)
        Me.tpElaboracion.Key = "Elaboracion"
        Me.tpElaboracion.Location = New System.Drawing.Point(41, 1)
        Me.tpElaboracion.Name = "tpElaboracion"
        Me.tpElaboracion.Size = New System.Drawing.Size(418, 356)
        Me.tpElaboracion.TabStop = True
        Me.tpElaboracion.Text = "Elaboración"
        '
        'grdElaboracion
        '
        Me.grdElaboracion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdElaboracion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdElaboracion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdElaboracion_DesignTimeLayout.LayoutString = resources.GetString("grdElaboracion_DesignTimeLayout.LayoutString")
        Me.grdElaboracion.DesignTimeLayout = grdElaboracion_DesignTimeLayout
        Me.grdElaboracion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdElaboracion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdElaboracion.EntityName = Nothing
        Me.grdElaboracion.Location = New System.Drawing.Point(0, 0)
        Me.grdElaboracion.Name = "grdElaboracion"
        Me.grdElaboracion.PrimaryDataFields = Nothing
        Me.grdElaboracion.SecondaryDataFields = Nothing
        Me.grdElaboracion.Size = New System.Drawing.Size(418, 356)
        Me.grdElaboracion.TabIndex = 0
        Me.grdElaboracion.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdElaboracion.ViewName = Nothing
        '
        'tpEstancia
        '
        Me.tpEstancia.Controls.Add(Me.grdEstancia)
        Me.tpEstancia.Key = "Estancia"
        Me.tpEstancia.Location = New System.Drawing.Point(79, 1)
        Me.tpEstancia.Name = "tpEstancia"
        Me.tpEstancia.Size = New System.Drawing.Size(296, 218)
        Me.tpEstancia.TabStop = True
        Me.tpEstancia.Text = "Estancia"
        '
        'grdEstancia
        '
        Me.grdEstancia.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEstancia.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEstancia.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdEstancia_DesignTimeLayout.LayoutString = resources.GetString("grdEstancia_DesignTimeLayout.LayoutString")
        Me.grdEstancia.DesignTimeLayout = grdEstancia_DesignTimeLayout
        Me.grdEstancia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEstancia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdEstancia.EntityName = Nothing
        Me.grdEstancia.Location = New System.Drawing.Point(0, 0)
        Me.grdEstancia.Name = "grdEstancia"
        Me.grdEstancia.PrimaryDataFields = Nothing
        Me.grdEstancia.SecondaryDataFields = Nothing
        Me.grdEstancia.Size = New System.Drawing.Size(296, 218)
        Me.grdEstancia.TabIndex = 0
        Me.grdEstancia.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdEstancia.ViewName = Nothing
        '
        'tpAñadas
        '
        Me.tpAñadas.Controls.Add(Me.grdAñadas)
        Me.tpAñadas.Key = "Añadas"
        Me.tpAñadas.Location = New System.Drawing.Point(41, 1)
        Me.tpAñadas.Name = "tpAñadas"
        Me.tpAñadas.Size = New System.Drawing.Size(418, 356)
        Me.tpAñadas.TabStop = True
        Me.tpAñadas.Text = "Añadas"
        '
        'grdAñadas
        '
        Me.grdAñadas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdAñadas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdAñadas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdAñadas_DesignTimeLayout.LayoutString = resources.GetString("grdAñadas_DesignTimeLayout.LayoutString")
        Me.grdAñadas.DesignTimeLayout = grdAñadas_DesignTimeLayout
        Me.grdAñadas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAñadas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdAñadas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdAñadas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdAñadas.Location = New System.Drawing.Point(0, 0)
        Me.grdAñadas.Name = "grdAñadas"
        Me.grdAñadas.Size = New System.Drawing.Size(418, 356)
        Me.grdAñadas.TabIndex = 1
        Me.grdAñadas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuOperacion, Me.mnuDesgloseCoste, Me.mnuDesgloseCosteActual, Me.mnuEntradaUvaDeposito, Me.mnuContraer, Me.mnuExpandir, Me.mnuAnalisis, Me.mnuEntradaUva, Me.mnuLote, Me.mnuEntradaVino, Me.mnuSalidaAV, Me.mnuOtrasEntradas, Me.mnuOfs, Me.mnuLanzarAnalisis, Me.mnuCosteElaboracion, Me.mnuHcoCosteElaboracion, Me.mnuExportarExcel})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.CtxtMenu, Me.CtxVinosMenu})
        Me.UiCommandManager1.Id = New System.Guid("2cb3ea51-c710-48a1-9784-9d78b6784881")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'mnuOperacion
        '
        Me.mnuOperacion.Icon = CType(resources.GetObject("mnuOperacion.Icon"), System.Drawing.Icon)
        Me.mnuOperacion.Key = "mnuOperacion"
        Me.mnuOperacion.Name = "mnuOperacion"
        Me.mnuOperacion.Text = "Abrir Operación"
        '
        'mnuDesgloseCoste
        '
        Me.mnuDesgloseCoste.Icon = CType(resources.GetObject("mnuDesgloseCoste.Icon"), System.Drawing.Icon)
        Me.mnuDesgloseCoste.Key = "mnuDesgloseCoste"
        Me.mnuDesgloseCoste.Name = "mnuDesgloseCoste"
        Me.mnuDesgloseCoste.Text = "Desglose Coste"
        '
        'mnuDesgloseCosteActual
        '
        Me.mnuDesgloseCosteActual.Icon = CType(resources.GetObject("mnuDesgloseCosteActual.Icon"), System.Drawing.Icon)
        Me.mnuDesgloseCosteActual.Key = "mnuDesgloseCosteActual"
        Me.mnuDesgloseCosteActual.Name = "mnuDesgloseCosteActual"
        Me.mnuDesgloseCosteActual.Text = "Desglose Coste a F.Actual"
        '
        'mnuEntradaUvaDeposito
        '
        Me.mnuEntradaUvaDeposito.Icon = CType(resources.GetObject("mnuEntradaUvaDeposito.Icon"), System.Drawing.Icon)
        Me.mnuEntradaUvaDeposito.Key = "mnuEntradaUvaDeposito"
        Me.mnuEntradaUvaDeposito.Name = "mnuEntradaUvaDeposito"
        Me.mnuEntradaUvaDeposito.Text = cnABRIR_ENTRADA_UVA_DEPOSITO
        Me.mnuEntradaUvaDeposito.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'mnuContraer
        '
        Me.mnuContraer.Icon = CType(resources.GetObject("mnuContraer.Icon"), System.Drawing.Icon)
        Me.mnuContraer.Key = "mnuContraer"
        Me.mnuContraer.Name = "mnuContraer"
        Me.mnuContraer.Text = "Contraer todo"
        '
        'mnuExpandir
        '
        Me.mnuExpandir.Icon = CType(resources.GetObject("mnuExpandir.Icon"), System.Drawing.Icon)
        Me.mnuExpandir.Key = "mnuExpandir"
        Me.mnuExpandir.Name = "mnuExpandir"
        Me.mnuExpandir.Text = "Expandir todo"
        '
        'mnuAnalisis
        '
        Me.mnuAnalisis.Key = "mnuAnalisis"
        Me.mnuAnalisis.Name = "mnuAnalisis"
        Me.mnuAnalisis.Text = "Abrir Análisis"
        '
        'mnuEntradaUva
        '
        Me.mnuEntradaUva.Icon = CType(resources.GetObject("mnuEntradaUva.Icon"), System.Drawing.Icon)
        Me.mnuEntradaUva.Key = "mnuEntradaUva"
        Me.mnuEntradaUva.Name = "mnuEntradaUva"
        Me.mnuEntradaUva.Text = cnABRIR_ENTRADA_UVA
        '
        'mnuLote
        '
        Me.mnuLote.Icon = CType(resources.GetObject("mnuLote.Icon"), System.Drawing.Icon)
        Me.mnuLote.Key = "mnuLote"
        Me.mnuLote.Name = "mnuLote"
        Me.mnuLote.Text = "Abrir Lote"
        Me.mnuLote.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'mnuEntradaVino
        '
        Me.mnuEntradaVino.Icon = CType(resources.GetObject("mnuEntradaVino.Icon"), System.Drawing.Icon)
        Me.mnuEntradaVino.Key = "mnuEntradaVino"
        Me.mnuEntradaVino.Name = "mnuEntradaVino"
        Me.mnuEntradaVino.Text = cnABRIR_ENTRADA_VINO
        '
        'mnuSalidaAV
        '
        Me.mnuSalidaAV.Icon = CType(resources.GetObject("mnuSalidaAV.Icon"), System.Drawing.Icon)
        Me.mnuSalidaAV.Key = "mnuSalidaAV"
        Me.mnuSalidaAV.Name = "mnuSalidaAV"
        Me.mnuSalidaAV.Text = "Abrir Albarán de Venta"
        '
        'mnuOtrasEntradas
        '
        Me.mnuOtrasEntradas.Icon = CType(resources.GetObject("mnuOtrasEntradas.Icon"), System.Drawing.Icon)
        Me.mnuOtrasEntradas.Key = "mnuOtrasEntradas"
        Me.mnuOtrasEntradas.Name = "mnuOtrasEntradas"
        Me.mnuOtrasEntradas.Text = "Abrir Movimiento de Stock"
        '
        'mnuOfs
        '
        Me.mnuOfs.Icon = CType(resources.GetObject("mnuOfs.Icon"), System.Drawing.Icon)
        Me.mnuOfs.Key = "mnuOfs"
        Me.mnuOfs.Name = "mnuOfs"
        Me.mnuOfs.Text = "Abrir Orden de Fabricación"
        '
        'mnuLanzarAnalisis
        '
        Me.mnuLanzarAnalisis.Icon = CType(resources.GetObject("mnuLanzarAnalisis.Icon"), System.Drawing.Icon)
        Me.mnuLanzarAnalisis.Key = "mnuLanzarAnalisis"
        Me.mnuLanzarAnalisis.Name = "mnuLanzarAnalisis"
        Me.mnuLanzarAnalisis.Text = "Lanzar Análisis"
        '
        'mnuCosteElaboracion
        '
        Me.mnuCosteElaboracion.Key = "mnuCosteElaboracion"
        Me.mnuCosteElaboracion.Name = "mnuCosteElaboracion"
        Me.mnuCosteElaboracion.Text = "Lanzar Coste de Elaboración"
        '
        'mnuHcoCosteElaboracion
        '
        Me.mnuHcoCosteElaboracion.Key = "mnuHcoCosteElaboracion"
        Me.mnuHcoCosteElaboracion.Name = "mnuHcoCosteElaboracion"
        Me.mnuHcoCosteElaboracion.Text = "Histórico del Coste de Elaboración"
        '
        'CtxtMenu
        '
        Me.CtxtMenu.CommandManager = Me.UiCommandManager1
        Me.CtxtMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuContraer2, Me.mnuExpandir2, Me.mnuGuion, Me.mnuOperacion1, Me.mnuAnalisis1, Me.mnuEntradaUva1, Me.mnuEntradaVino1, Me.mnuDesgloseCoste1, Me.mnuDesgloseCosteActual1, Me.mnuSalidaAV1, Me.mnuGuion2, Me.mnuEntradaUvaDeposito1, Me.Separator2, Me.mnuLote1, Me.mnuOtrasEntradas1, Me.mnuOfs1, Me.Separator3, Me.mnuCosteElaboracion1, Me.mnuHcoCosteElaboracion1, Me.mnuExportarExcel1})
        Me.CtxtMenu.Key = "CtxtMenu"
        '
        'mnuContraer2
        '
        Me.mnuContraer2.Key = "mnuContraer"
        Me.mnuContraer2.Name = "mnuContraer2"
        '
        'mnuExpandir2
        '
        Me.mnuExpandir2.Key = "mnuExpandir"
        Me.mnuExpandir2.Name = "mnuExpandir2"
        '
        'mnuGuion
        '
        Me.mnuGuion.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.mnuGuion.Key = "Separator"
        Me.mnuGuion.Name = "mnuGuion"
        '
        'mnuOperacion1
        '
        Me.mnuOperacion1.Key = "mnuOperacion"
        Me.mnuOperacion1.Name = "mnuOperacion1"
        '
        'mnuAnalisis1
        '
        Me.mnuAnalisis1.Key = "mnuAnalisis"
        Me.mnuAnalisis1.Name = "mnuAnalisis1"
        '
        'mnuEntradaUva1
        '
        Me.mnuEntradaUva1.Key = "mnuEntradaUva"
        Me.mnuEntradaUva1.Name = "mnuEntradaUva1"
        '
        'mnuEntradaVino1
        '
        Me.mnuEntradaVino1.Key = "mnuEntradaVino"
        Me.mnuEntradaVino1.Name = "mnuEntradaVino1"
        '
        'mnuDesgloseCoste1
        '
        Me.mnuDesgloseCoste1.Key = "mnuDesgloseCoste"
        Me.mnuDesgloseCoste1.Name = "mnuDesgloseCoste1"
        '
        'mnuDesgloseCosteActual1
        '
        Me.mnuDesgloseCosteActual1.Key = "mnuDesgloseCosteActual"
        Me.mnuDesgloseCosteActual1.Name = "mnuDesgloseCosteActual1"
        '
        'mnuSalidaAV1
        '
        Me.mnuSalidaAV1.Key = "mnuSalidaAV"
        Me.mnuSalidaAV1.Name = "mnuSalidaAV1"
        '
        'mnuGuion2
        '
        Me.mnuGuion2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.mnuGuion2.Key = "Separator"
        Me.mnuGuion2.Name = "mnuGuion2"
        '
        'mnuEntradaUvaDeposito1
        '
        Me.mnuEntradaUvaDeposito1.Key = "mnuEntradaUvaDeposito"
        Me.mnuEntradaUvaDeposito1.Name = "mnuEntradaUvaDeposito1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'mnuLote1
        '
        Me.mnuLote1.Key = "mnuLote"
        Me.mnuLote1.Name = "mnuLote1"
        '
        'mnuOtrasEntradas1
        '
        Me.mnuOtrasEntradas1.Key = "mnuOtrasEntradas"
        Me.mnuOtrasEntradas1.Name = "mnuOtrasEntradas1"
        '
        'mnuOfs1
        '
        Me.mnuOfs1.Key = "mnuOfs"
        Me.mnuOfs1.Name = "mnuOfs1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'mnuCosteElaboracion1
        '
        Me.mnuCosteElaboracion1.Key = "mnuCosteElaboracion"
        Me.mnuCosteElaboracion1.Name = "mnuCosteElaboracion1"
        '
        'mnuHcoCosteElaboracion1
        '
        Me.mnuHcoCosteElaboracion1.Key = "mnuHcoCosteElaboracion"
        Me.mnuHcoCosteElaboracion1.Name = "mnuHcoCosteElaboracion1"
        '
        'CtxVinosMenu
        '
        Me.CtxVinosMenu.CommandManager = Me.UiCommandManager1
        Me.CtxVinosMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuDesgloseCosteActual2, Me.Separator4, Me.mnuCosteElaboracion2, Me.mnuHcoCosteElaboracion2, Me.Separator5, Me.mnuLanzarAnalisis1})
        Me.CtxVinosMenu.Key = "CtxVinosMenu"
        '
        'mnuDesgloseCosteActual2
        '
        Me.mnuDesgloseCosteActual2.Key = "mnuDesgloseCosteActual"
        Me.mnuDesgloseCosteActual2.Name = "mnuDesgloseCosteActual2"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'mnuCosteElaboracion2
        '
        Me.mnuCosteElaboracion2.Key = "mnuCosteElaboracion"
        Me.mnuCosteElaboracion2.Name = "mnuCosteElaboracion2"
        '
        'mnuHcoCosteElaboracion2
        '
        Me.mnuHcoCosteElaboracion2.Key = "mnuHcoCosteElaboracion"
        Me.mnuHcoCosteElaboracion2.Name = "mnuHcoCosteElaboracion2"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'mnuLanzarAnalisis1
        '
        Me.mnuLanzarAnalisis1.Key = "mnuLanzarAnalisis"
        Me.mnuLanzarAnalisis1.Name = "mnuLanzarAnalisis1"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(460, 0)
        '
        'mnuContraer1
        '
        Me.mnuContraer1.Key = "mnuContraer"
        Me.mnuContraer1.Name = "mnuContraer1"
        '
        'mnuExpandir1
        '
        Me.mnuExpandir1.Key = "mnuExpandir"
        Me.mnuExpandir1.Name = "mnuExpandir1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'SplOrigenVino
        '
        Me.SplOrigenVino.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.SplOrigenVino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplOrigenVino.Location = New System.Drawing.Point(0, 0)
        Me.SplOrigenVino.Name = "SplOrigenVino"
        Me.SplOrigenVino.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplOrigenVino.Panel1
        '
        Me.SplOrigenVino.Panel1.Controls.Add(Me.tspSuperior)
        Me.SplOrigenVino.Panel1.Controls.Add(Me.FrmSizes)
        '
        'SplOrigenVino.Panel2
        '
        Me.SplOrigenVino.Panel2.Controls.Add(Me.PnlDetalle)
        Me.SplOrigenVino.Size = New System.Drawing.Size(460, 605)
        Me.SplOrigenVino.SplitterDistance = 243
        Me.SplOrigenVino.TabIndex = 6
        '
        'FrmSizes
        '
        Me.FrmSizes.Controls.Add(Me.FlowButtons)
        Me.FrmSizes.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmSizes.Location = New System.Drawing.Point(0, 0)
        Me.FrmSizes.Name = "FrmSizes"
        Me.FrmSizes.Size = New System.Drawing.Size(460, 51)
        Me.FrmSizes.TabIndex = 5
        Me.FrmSizes.TabStop = False
        '
        'FlowButtons
        '
        Me.FlowButtons.Controls.Add(Me.BtnMaxCtrl)
        Me.FlowButtons.Controls.Add(Me.BtnMaxTree)
        Me.FlowButtons.Controls.Add(Me.BtnConfig)
        Me.FlowButtons.Controls.Add(Me.LblDescDeposito)
        Me.FlowButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowButtons.Location = New System.Drawing.Point(3, 17)
        Me.FlowButtons.Name = "FlowButtons"
        Me.FlowButtons.Size = New System.Drawing.Size(454, 31)
        Me.FlowButtons.TabIndex = 0
        '
        'BtnMaxCtrl
        '
        Me.BtnMaxCtrl.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnMaxCtrl.Icon = CType(resources.GetObject("BtnMaxCtrl.Icon"), System.Drawing.Icon)
        Me.BtnMaxCtrl.Location = New System.Drawing.Point(3, 3)
        Me.BtnMaxCtrl.Name = "BtnMaxCtrl"
        Me.BtnMaxCtrl.Size = New System.Drawing.Size(44, 23)
        Me.BtnMaxCtrl.TabIndex = 0
        Me.BtnMaxCtrl.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.BtnMaxCtrl.ToolTipText = "Maximizar Detalles"
        Me.BtnMaxCtrl.Visible = False
        '
        'BtnMaxTree
        '
        Me.BtnMaxTree.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnMaxTree.Checked = True
        Me.BtnMaxTree.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BtnMaxTree.Icon = CType(resources.GetObject("BtnMaxTree.Icon"), System.Drawing.Icon)
        Me.BtnMaxTree.Location = New System.Drawing.Point(53, 3)
        Me.BtnMaxTree.Name = "BtnMaxTree"
        Me.BtnMaxTree.Size = New System.Drawing.Size(44, 23)
        Me.BtnMaxTree.TabIndex = 1
        Me.BtnMaxTree.TextAlignment = Janus.Windows.EditControls.TextAlignment.Far
        Me.BtnMaxTree.ToolTipText = "Maximizar Árbol"
        Me.BtnMaxTree.Visible = False
        '
        'BtnConfig
        '
        Me.BtnConfig.Icon = CType(resources.GetObject("BtnConfig.Icon"), System.Drawing.Icon)
        Me.BtnConfig.Location = New System.Drawing.Point(103, 3)
        Me.BtnConfig.Name = "BtnConfig"
        Me.BtnConfig.Size = New System.Drawing.Size(44, 23)
        Me.BtnConfig.TabIndex = 2
        '
        'LblDescDeposito
        '
        Me.LblDescDeposito.Dock = System.Windows.Forms.DockStyle.Right
        Me.LblDescDeposito.Location = New System.Drawing.Point(153, 0)
        Me.LblDescDeposito.Name = "LblDescDeposito"
        Me.LblDescDeposito.Size = New System.Drawing.Size(291, 29)
        Me.LblDescDeposito.TabIndex = 5
        Me.LblDescDeposito.Text = "                                                                       "
        Me.LblDescDeposito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuExportarExcel
        '
        Me.mnuExportarExcel.Icon = CType(resources.GetObject("mnuExportarExcel.Icon"), System.Drawing.Icon)
        Me.mnuExportarExcel.Key = "mnuExportarExcel"
        Me.mnuExportarExcel.Name = "mnuExportarExcel"
        Me.mnuExportarExcel.Text = "Exportar a Excel"
        '
        'mnuExportarExcel1
        '
        Me.mnuExportarExcel1.Key = "mnuExportarExcel"
        Me.mnuExportarExcel1.Name = "mnuExportarExcel1"
        '
        'BdgOrigenVino
        '
        Me.Controls.Add(Me.SplOrigenVino)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "BdgOrigenVino"
        Me.Size = New System.Drawing.Size(460, 605)
        CType(Me.tspSuperior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tspSuperior.ResumeLayout(False)
        Me.tpDetalle.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.grdDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVinos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpArbol.ResumeLayout(False)
        Me.FrmTraza.ResumeLayout(False)
        Me.tpOperacionesPrev.ResumeLayout(False)
        CType(Me.GridOperacionesPlan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDetalle.ResumeLayout(False)
        CType(Me.tspVista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tspVista.ResumeLayout(False)
        Me.tpUltAnalisis.ResumeLayout(False)
        CType(Me.GrdUltimoAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpVariedades.ResumeLayout(False)
        CType(Me.grdVariedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpFincas.ResumeLayout(False)
        CType(Me.grdFincas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEntradas.ResumeLayout(False)
        CType(Me.grdEntradas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpVariables.ResumeLayout(False)
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpCompras.ResumeLayout(False)
        CType(Me.grdCompras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpElaboracion.ResumeLayout(False)
        CType(Me.grdElaboracion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEstancia.ResumeLayout(False)
        CType(Me.grdEstancia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAñadas.ResumeLayout(False)
        CType(Me.grdAñadas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CtxtMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CtxVinosMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplOrigenVino.Panel1.ResumeLayout(False)
        Me.SplOrigenVino.Panel2.ResumeLayout(False)
        Me.SplOrigenVino.ResumeLayout(False)
        Me.FrmSizes.ResumeLayout(False)
        Me.FlowButtons.ResumeLayout(False)
        Me.FlowButtons.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
