Partial Public Class BdgDgrmFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgDgrmFinca))
        Dim GridTratamientos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridDetalleTrabajos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTrabajosTerminados_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridTrabajosPendientes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCualidades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.New1 = New Janus.Windows.UI.CommandBars.UICommand("New")
        Me.Move1 = New Janus.Windows.UI.CommandBars.UICommand("Move")
        Me.Paint1 = New Janus.Windows.UI.CommandBars.UICommand("Paint")
        Me.Zoom1 = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.Reset1 = New Janus.Windows.UI.CommandBars.UICommand("Reset")
        Me.MoveCmd = New Janus.Windows.UI.CommandBars.UICommand("Move")
        Me.PaintCmd = New Janus.Windows.UI.CommandBars.UICommand("Paint")
        Me.ZoomCmd = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.ResetCmd = New Janus.Windows.UI.CommandBars.UICommand("Reset")
        Me.NewCmd = New Janus.Windows.UI.CommandBars.UICommand("New")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ShapeCtxMnu = New System.Windows.Forms.ContextMenu
        Me.MnuIdentificar = New System.Windows.Forms.MenuItem
        Me.MnuLock = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MnuText = New System.Windows.Forms.MenuItem
        Me.MnuTextColor = New System.Windows.Forms.MenuItem
        Me.MnuBorder = New System.Windows.Forms.MenuItem
        Me.MnuBorderColor = New System.Windows.Forms.MenuItem
        Me.MnuOrder = New System.Windows.Forms.MenuItem
        Me.MnuOrderBottom = New System.Windows.Forms.MenuItem
        Me.MnuOrderTop = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MnuVerFinca = New System.Windows.Forms.MenuItem
        Me.MnuVerObra = New System.Windows.Forms.MenuItem
        Me.MnuVerObraCampaña = New System.Windows.Forms.MenuItem
        Me.MnuBonosTrabajo = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MnuAgregarParte = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MnuDelete = New System.Windows.Forms.MenuItem
        Me.DescGrafico = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DescGraficoLbl = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTopDiagrama = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PaintPanel = New Cyrinex.Expertis.Application.ERP.Bodega.PaintPanel()
        Me.pnlTratamientos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TratamientosTrw = New System.Windows.Forms.TreeView
        Me.GridTratamientos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.uSubtipotrabajo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advSubtipoTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtTipoTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTipoObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnAceptarParte = New Cyrinex.Expertis.Engine.UI.Button
        Me.pnlTrabajosCampaña = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlDetalleTrabajos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDetalleTrabajos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraDetalleSuperficies = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblSuperficieTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSVPantalla = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtSVTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieTerminada = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPorcSVPantalla = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtSVPantallaTerminada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtPorcSVTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtSVTotalTerminada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPorcSuperficieViñedoPantalla = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSuperficieViñedoPantalla = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSuperficieViñedoTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraLeyenda = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblColorTerminado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblColorPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlColorTerminado = New System.Windows.Forms.Panel
        Me.pnlColorPendiente = New System.Windows.Forms.Panel
        Me.pnlLabelDetalleTrabajos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblDetalleTrabajos = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.pnlListadoTrabajosTerminados = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridTrabajosTerminados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLabelTrabajosTerminados = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTrabajosTerminados = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.pnlListadoTrabajosPendientes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridTrabajosPendientes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLabelTrabajosPendientes = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTrabajosPendientes = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlObraCampaña = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescObraCampaña = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblObraCampaña = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCualidades = New System.Windows.Forms.Panel
        Me.CualidadesTvw = New System.Windows.Forms.TreeView
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.GridCualidades = New Janus.Windows.GridEX.GridEX
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.pnlAcumSuperficies = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraSuperficioesViñedo = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtValorTotalPropias = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorTotalSuperficiesPantalla = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorPorcPropiasEnPantalla = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorPropiasEnPantalla = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalPropias = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPorcPropiasEnPantalla = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalAjenasPantalla = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPropiasEnPantalla = New Cyrinex.Expertis.Engine.UI.Label
        Me.GraficPnl = New Cyrinex.Expertis.Application.ERP.Bodega.BdgGraf
        Me.pnlVariables = New System.Windows.Forms.Panel
        Me.pnlVarColors = New Cyrinex.Expertis.Application.ERP.Bodega.VarColors
        Me.AdvVariable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescVariable = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cbxFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFecha = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.pnlTopDiagrama.SuspendLayout()
        Me.PaintPanel.SuspendLayout()
        Me.pnlTratamientos.SuspendLayout()
        CType(Me.GridTratamientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlTrabajosCampaña.SuspendLayout()
        Me.pnlDetalleTrabajos.SuspendLayout()
        CType(Me.GridDetalleTrabajos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraDetalleSuperficies.SuspendLayout()
        Me.FraLeyenda.SuspendLayout()
        Me.pnlLabelDetalleTrabajos.SuspendLayout()
        Me.pnlListadoTrabajosTerminados.SuspendLayout()
        CType(Me.GridTrabajosTerminados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabelTrabajosTerminados.SuspendLayout()
        Me.pnlListadoTrabajosPendientes.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.GridTrabajosPendientes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLabelTrabajosPendientes.SuspendLayout()
        Me.pnlObraCampaña.SuspendLayout()
        Me.pnlCualidades.SuspendLayout()
        CType(Me.GridCualidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAcumSuperficies.SuspendLayout()
        Me.FraSuperficioesViñedo.SuspendLayout()
        CType(Me.GraficPnl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVariables.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.New1, Me.Move1, Me.Paint1, Me.Zoom1, Me.Reset1})
        Me.ToolBar.Size = New System.Drawing.Size(938, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.RowIndex = 1
        Me.MenuBar.Size = New System.Drawing.Size(1152, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MoveCmd, Me.PaintCmd, Me.ZoomCmd, Me.ResetCmd, Me.NewCmd})
        Me.UiCommandManager1.Id = New System.Guid("60eaf6cd-536e-48b8-ba03-9d4928526713")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PaintPanel)
        Me.MainPanel.Controls.Add(Me.pnlTopDiagrama)
        Me.MainPanel.Size = New System.Drawing.Size(1144, 723)
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'New1
        '
        Me.New1.Icon = CType(resources.GetObject("New1.Icon"), System.Drawing.Icon)
        Me.New1.Key = "New"
        Me.New1.Name = "New1"
        '
        'Move1
        '
        Me.Move1.Icon = CType(resources.GetObject("Move1.Icon"), System.Drawing.Icon)
        Me.Move1.Key = "Move"
        Me.Move1.Name = "Move1"
        '
        'Paint1
        '
        Me.Paint1.Icon = CType(resources.GetObject("Paint1.Icon"), System.Drawing.Icon)
        Me.Paint1.Key = "Paint"
        Me.Paint1.Name = "Paint1"
        '
        'Zoom1
        '
        Me.Zoom1.Icon = CType(resources.GetObject("Zoom1.Icon"), System.Drawing.Icon)
        Me.Zoom1.Key = "Zoom"
        Me.Zoom1.Name = "Zoom1"
        '
        'Reset1
        '
        Me.Reset1.Icon = CType(resources.GetObject("Reset1.Icon"), System.Drawing.Icon)
        Me.Reset1.Key = "Reset"
        Me.Reset1.Name = "Reset1"
        '
        'MoveCmd
        '
        Me.MoveCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckButton
        Me.MoveCmd.Key = "Move"
        Me.MoveCmd.Name = "MoveCmd"
        Me.MoveCmd.Text = "Move"
        Me.MoveCmd.ToolTipText = "Mover"
        '
        'PaintCmd
        '
        Me.PaintCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckButton
        Me.PaintCmd.Key = "Paint"
        Me.PaintCmd.Name = "PaintCmd"
        Me.PaintCmd.Text = "Paint"
        Me.PaintCmd.ToolTipText = "Pintar"
        '
        'ZoomCmd
        '
        Me.ZoomCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckButton
        Me.ZoomCmd.Key = "Zoom"
        Me.ZoomCmd.Name = "ZoomCmd"
        Me.ZoomCmd.Text = "Zoom"
        Me.ZoomCmd.ToolTipText = "Zoom"
        '
        'ResetCmd
        '
        Me.ResetCmd.Key = "Reset"
        Me.ResetCmd.Name = "ResetCmd"
        Me.ResetCmd.Text = "Reset"
        Me.ResetCmd.ToolTipText = "Deshacer zoom"
        '
        'NewCmd
        '
        Me.NewCmd.Key = "New"
        Me.NewCmd.Name = "NewCmd"
        Me.NewCmd.Text = "New"
        Me.NewCmd.ToolTipText = "Añadir imagen de fondo"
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar, Me.MenuBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Controls.Add(Me.MenuBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(1152, 65)
        '
        'ShapeCtxMnu
        '
        Me.ShapeCtxMnu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuIdentificar, Me.MnuLock, Me.MenuItem2, Me.MnuText, Me.MnuBorder, Me.MnuOrder, Me.MenuItem3, Me.MnuVerFinca, Me.MnuVerObra, Me.MnuVerObraCampaña, Me.MnuBonosTrabajo, Me.MenuItem1, Me.MnuAgregarParte, Me.MenuItem4, Me.MnuDelete})
        '
        'MnuIdentificar
        '
        Me.MnuIdentificar.Index = 0
        Me.MnuIdentificar.Text = "Identificar"
        '
        'MnuLock
        '
        Me.MnuLock.Index = 1
        Me.MnuLock.Text = "Bloquear"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'MnuText
        '
        Me.MnuText.Index = 3
        Me.MnuText.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTextColor})
        Me.MnuText.Text = "Texto"
        '
        'MnuTextColor
        '
        Me.MnuTextColor.Index = 0
        Me.MnuTextColor.Text = "Color"
        '
        'MnuBorder
        '
        Me.MnuBorder.Index = 4
        Me.MnuBorder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuBorderColor})
        Me.MnuBorder.Text = "Borde"
        '
        'MnuBorderColor
        '
        Me.MnuBorderColor.Index = 0
        Me.MnuBorderColor.Text = "Color"
        '
        'MnuOrder
        '
        Me.MnuOrder.Index = 5
        Me.MnuOrder.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuOrderBottom, Me.MnuOrderTop})
        Me.MnuOrder.Text = "Orden"
        '
        'MnuOrderBottom
        '
        Me.MnuOrderBottom.Index = 0
        Me.MnuOrderBottom.Text = "Enviar al Fondo"
        '
        'MnuOrderTop
        '
        Me.MnuOrderTop.Index = 1
        Me.MnuOrderTop.Text = "Traer al Frente"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 6
        Me.MenuItem3.Text = "-"
        '
        'MnuVerFinca
        '
        Me.MnuVerFinca.Index = 7
        Me.MnuVerFinca.Text = "Ir a Finca"
        '
        'MnuVerObra
        '
        Me.MnuVerObra.Index = 8
        Me.MnuVerObra.Text = "Ir a Obra"
        '
        'MnuVerObraCampaña
        '
        Me.MnuVerObraCampaña.Index = 9
        Me.MnuVerObraCampaña.Text = "Ir a Obra Campaña"
        '
        'MnuBonosTrabajo
        '
        Me.MnuBonosTrabajo.Index = 10
        Me.MnuBonosTrabajo.Text = "Partes de Trabajo"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 11
        Me.MenuItem1.Text = "-"
        '
        'MnuAgregarParte
        '
        Me.MnuAgregarParte.Index = 12
        Me.MnuAgregarParte.Text = "Llevar a Tratamiento"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 13
        Me.MenuItem4.Text = "-"
        '
        'MnuDelete
        '
        Me.MnuDelete.Index = 14
        Me.MnuDelete.Text = "Eliminar"
        '
        'DescGrafico
        '
        Me.DescGrafico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TryDataBinding(Me.DescGrafico, New System.Windows.Forms.Binding("Text", Me, "DescGrafico", True))
        Me.DescGrafico.DisabledBackColor = System.Drawing.Color.White
        Me.DescGrafico.Location = New System.Drawing.Point(132, 4)
        Me.DescGrafico.Name = "DescGrafico"
        Me.DescGrafico.Size = New System.Drawing.Size(1010, 21)
        Me.DescGrafico.TabIndex = 13
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        '
        'DescGraficoLbl
        '
        Me.DescGraficoLbl.Location = New System.Drawing.Point(8, 4)
        Me.DescGraficoLbl.Name = "DescGraficoLbl"
        Me.DescGraficoLbl.Size = New System.Drawing.Size(118, 13)
        Me.DescGraficoLbl.TabIndex = 15
        Me.DescGraficoLbl.Text = "Nombre del Gráfico"
        '
        'pnlTopDiagrama
        '
        Me.pnlTopDiagrama.Controls.Add(Me.DescGraficoLbl)
        Me.pnlTopDiagrama.Controls.Add(Me.DescGrafico)
        Me.pnlTopDiagrama.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTopDiagrama.Location = New System.Drawing.Point(0, 0)
        Me.pnlTopDiagrama.Name = "pnlTopDiagrama"
        Me.pnlTopDiagrama.Size = New System.Drawing.Size(1144, 30)
        Me.pnlTopDiagrama.TabIndex = 16
        '
        'PaintPanel
        '
        Me.PaintPanel.Controls.Add(Me.pnlTratamientos)
        Me.PaintPanel.Controls.Add(Me.pnlTrabajosCampaña)
        Me.PaintPanel.Controls.Add(Me.pnlCualidades)
        Me.PaintPanel.Controls.Add(Me.GraficPnl)
        Me.PaintPanel.Controls.Add(Me.pnlVariables)
        Me.PaintPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PaintPanel.HScroll = False
        Me.PaintPanel.Location = New System.Drawing.Point(0, 30)
        Me.PaintPanel.Name = "PaintPanel"
        Me.PaintPanel.Size = New System.Drawing.Size(1144, 693)
        Me.PaintPanel.TabIndex = 17
        Me.PaintPanel.VScroll = False
        '
        'pnlTratamientos
        '
        Me.pnlTratamientos.Controls.Add(Me.TratamientosTrw)
        Me.pnlTratamientos.Controls.Add(Me.GridTratamientos)
        Me.pnlTratamientos.Controls.Add(Me.Panel2)
        Me.pnlTratamientos.Controls.Add(Me.Panel1)
        Me.pnlTratamientos.Location = New System.Drawing.Point(768, 8)
        Me.pnlTratamientos.Name = "pnlTratamientos"
        Me.pnlTratamientos.Size = New System.Drawing.Size(264, 504)
        Me.pnlTratamientos.TabIndex = 26
        '
        'TratamientosTrw
        '
        Me.TratamientosTrw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TratamientosTrw.CheckBoxes = True
        Me.TratamientosTrw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TratamientosTrw.Location = New System.Drawing.Point(0, 48)
        Me.TratamientosTrw.Name = "TratamientosTrw"
        Me.TratamientosTrw.Size = New System.Drawing.Size(264, 72)
        Me.TratamientosTrw.TabIndex = 5
        '
        'GridTratamientos
        '
        Me.GridTratamientos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridTratamientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        GridTratamientos_DesignTimeLayout.LayoutString = resources.GetString("GridTratamientos_DesignTimeLayout.LayoutString")
        Me.GridTratamientos.DesignTimeLayout = GridTratamientos_DesignTimeLayout
        Me.GridTratamientos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridTratamientos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridTratamientos.EntityName = Nothing
        Me.GridTratamientos.Location = New System.Drawing.Point(0, 120)
        Me.GridTratamientos.Name = "GridTratamientos"
        Me.GridTratamientos.PrimaryDataFields = Nothing
        Me.GridTratamientos.SecondaryDataFields = Nothing
        Me.GridTratamientos.Size = New System.Drawing.Size(264, 312)
        Me.GridTratamientos.TabIndex = 4
        Me.GridTratamientos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridTratamientos.ViewName = Nothing
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.uSubtipotrabajo)
        Me.Panel2.Controls.Add(Me.advSubtipoTrabajo)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(264, 48)
        Me.Panel2.TabIndex = 3
        '
        'uSubtipotrabajo
        '
        Me.TryDataBinding(Me.uSubtipotrabajo, New System.Windows.Forms.Binding("Text", Me, "DescSubtipoTrabajo", True))
        Me.uSubtipotrabajo.Location = New System.Drawing.Point(144, 12)
        Me.uSubtipotrabajo.Name = "uSubtipotrabajo"
        Me.uSubtipotrabajo.Size = New System.Drawing.Size(104, 24)
        Me.uSubtipotrabajo.TabIndex = 9
        Me.uSubtipotrabajo.UseMnemonic = False
        '
        'advSubtipoTrabajo
        '
        Me.advSubtipoTrabajo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubTipoTrabajo", Me.uSubtipotrabajo), New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDTipoTrabajo", Me.txtTipoTrabajo), New Cyrinex.Expertis.Engine.UI.ASSelectedField("IDTipoObra", Me.txtTipoObra)})
        Me.TryDataBinding(Me.advSubtipoTrabajo, New System.Windows.Forms.Binding("Value", Me, "IDSubtipoTrabajo", True))
        Me.advSubtipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.advSubtipoTrabajo.EntityName = "ObraSubtipoTrabajo"
        Me.advSubtipoTrabajo.Location = New System.Drawing.Point(88, 13)
        Me.advSubtipoTrabajo.Name = "advSubtipoTrabajo"
        Me.advSubtipoTrabajo.PrimaryDataFields = "IDSubtipoTrabajo"
        Me.advSubtipoTrabajo.SecondaryDataFields = "IDSubtipoTrabajo"
        Me.advSubtipoTrabajo.Size = New System.Drawing.Size(56, 23)
        Me.advSubtipoTrabajo.TabIndex = 8
        '
        'txtTipoTrabajo
        '
        Me.TryDataBinding(Me.txtTipoTrabajo, New System.Windows.Forms.Binding("Text", Me, "IDTipoTrabajo", True))
        Me.txtTipoTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.txtTipoTrabajo.Location = New System.Drawing.Point(152, 24)
        Me.txtTipoTrabajo.Name = "txtTipoTrabajo"
        Me.txtTipoTrabajo.Size = New System.Drawing.Size(32, 21)
        Me.txtTipoTrabajo.TabIndex = 13
        '
        'txtTipoObra
        '
        Me.TryDataBinding(Me.txtTipoObra, New System.Windows.Forms.Binding("Text", Me, "IDTipoObra", True))
        Me.txtTipoObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtTipoObra.Location = New System.Drawing.Point(120, 24)
        Me.txtTipoObra.Name = "txtTipoObra"
        Me.txtTipoObra.Size = New System.Drawing.Size(32, 21)
        Me.txtTipoObra.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tratamiento"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnAceptarParte)
        Me.Panel1.Controls.Add(Me.txtTipoObra)
        Me.Panel1.Controls.Add(Me.txtTipoTrabajo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 432)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(264, 72)
        Me.Panel1.TabIndex = 2
        '
        'btnAceptarParte
        '
        Me.btnAceptarParte.ImageIndex = 3
        Me.btnAceptarParte.ImageList = Me.ImageList1
        Me.btnAceptarParte.Location = New System.Drawing.Point(48, 16)
        Me.btnAceptarParte.Name = "btnAceptarParte"
        Me.btnAceptarParte.Size = New System.Drawing.Size(168, 40)
        Me.btnAceptarParte.TabIndex = 0
        Me.btnAceptarParte.Text = "Generar Parte"
        '
        'pnlTrabajosCampaña
        '
        Me.pnlTrabajosCampaña.Controls.Add(Me.pnlDetalleTrabajos)
        Me.pnlTrabajosCampaña.Controls.Add(Me.Splitter4)
        Me.pnlTrabajosCampaña.Controls.Add(Me.pnlListadoTrabajosTerminados)
        Me.pnlTrabajosCampaña.Controls.Add(Me.Splitter3)
        Me.pnlTrabajosCampaña.Controls.Add(Me.pnlListadoTrabajosPendientes)
        Me.pnlTrabajosCampaña.Controls.Add(Me.pnlObraCampaña)
        Me.pnlTrabajosCampaña.Location = New System.Drawing.Point(480, 8)
        Me.pnlTrabajosCampaña.Name = "pnlTrabajosCampaña"
        Me.pnlTrabajosCampaña.Size = New System.Drawing.Size(264, 672)
        Me.pnlTrabajosCampaña.TabIndex = 25
        '
        'pnlDetalleTrabajos
        '
        Me.pnlDetalleTrabajos.Controls.Add(Me.GridDetalleTrabajos)
        Me.pnlDetalleTrabajos.Controls.Add(Me.FraDetalleSuperficies)
        Me.pnlDetalleTrabajos.Controls.Add(Me.FraLeyenda)
        Me.pnlDetalleTrabajos.Controls.Add(Me.pnlLabelDetalleTrabajos)
        Me.pnlDetalleTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetalleTrabajos.Location = New System.Drawing.Point(0, 362)
        Me.pnlDetalleTrabajos.Name = "pnlDetalleTrabajos"
        Me.pnlDetalleTrabajos.Size = New System.Drawing.Size(264, 310)
        Me.pnlDetalleTrabajos.TabIndex = 17
        '
        'GridDetalleTrabajos
        '
        Me.GridDetalleTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridDetalleTrabajos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridDetalleTrabajos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridDetalleTrabajos_DesignTimeLayout.LayoutString = resources.GetString("GridDetalleTrabajos_DesignTimeLayout.LayoutString")
        Me.GridDetalleTrabajos.DesignTimeLayout = GridDetalleTrabajos_DesignTimeLayout
        Me.GridDetalleTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalleTrabajos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridDetalleTrabajos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridDetalleTrabajos.EntityName = "obratrabajo"
        Me.GridDetalleTrabajos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridDetalleTrabajos.Location = New System.Drawing.Point(0, 24)
        Me.GridDetalleTrabajos.Name = "GridDetalleTrabajos"
        Me.GridDetalleTrabajos.PrimaryDataFields = Nothing
        Me.GridDetalleTrabajos.SecondaryDataFields = Nothing
        Me.GridDetalleTrabajos.Size = New System.Drawing.Size(264, 118)
        Me.GridDetalleTrabajos.TabIndex = 6
        Me.GridDetalleTrabajos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridDetalleTrabajos.ViewName = "vBdgTrabajosFincaDetalles"
        '
        'FraDetalleSuperficies
        '
        Me.FraDetalleSuperficies.Controls.Add(Me.lblSuperficieTotal)
        Me.FraDetalleSuperficies.Controls.Add(Me.txtSVPantalla)
        Me.FraDetalleSuperficies.Controls.Add(Me.txtSVTotal)
        Me.FraDetalleSuperficies.Controls.Add(Me.lblSuperficieTerminada)
        Me.FraDetalleSuperficies.Controls.Add(Me.txtPorcSVPantalla)
        Me.FraDetalleSuperficies.Controls.Add(Me.txtSVPantallaTerminada)
        Me.FraDetalleSuperficies.Controls.Add(Me.txtPorcSVTotal)
        Me.FraDetalleSuperficies.Controls.Add(Me.txtSVTotalTerminada)
        Me.FraDetalleSuperficies.Controls.Add(Me.lblPorcSuperficieViñedoPantalla)
        Me.FraDetalleSuperficies.Controls.Add(Me.lblSuperficieViñedoPantalla)
        Me.FraDetalleSuperficies.Controls.Add(Me.lblSuperficieViñedoTotal)
        Me.FraDetalleSuperficies.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraDetalleSuperficies.Location = New System.Drawing.Point(0, 142)
        Me.FraDetalleSuperficies.Name = "FraDetalleSuperficies"
        Me.FraDetalleSuperficies.Size = New System.Drawing.Size(264, 120)
        Me.FraDetalleSuperficies.TabIndex = 5
        Me.FraDetalleSuperficies.TabStop = False
        Me.FraDetalleSuperficies.Text = "Detalle Superficies Viñedo"
        '
        'lblSuperficieTotal
        '
        Me.lblSuperficieTotal.Location = New System.Drawing.Point(7, 45)
        Me.lblSuperficieTotal.Name = "lblSuperficieTotal"
        Me.lblSuperficieTotal.Size = New System.Drawing.Size(95, 13)
        Me.lblSuperficieTotal.TabIndex = 27
        Me.lblSuperficieTotal.Text = "Superficie Total"
        '
        'txtSVPantalla
        '
        Me.txtSVPantalla.DisabledBackColor = System.Drawing.Color.White
        Me.txtSVPantalla.Enabled = False
        Me.txtSVPantalla.Location = New System.Drawing.Point(202, 42)
        Me.txtSVPantalla.Name = "txtSVPantalla"
        Me.txtSVPantalla.Size = New System.Drawing.Size(56, 21)
        Me.txtSVPantalla.TabIndex = 26
        '
        'txtSVTotal
        '
        Me.txtSVTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtSVTotal.Enabled = False
        Me.txtSVTotal.Location = New System.Drawing.Point(138, 42)
        Me.txtSVTotal.Name = "txtSVTotal"
        Me.txtSVTotal.Size = New System.Drawing.Size(61, 21)
        Me.txtSVTotal.TabIndex = 25
        '
        'lblSuperficieTerminada
        '
        Me.lblSuperficieTerminada.Location = New System.Drawing.Point(7, 68)
        Me.lblSuperficieTerminada.Name = "lblSuperficieTerminada"
        Me.lblSuperficieTerminada.Size = New System.Drawing.Size(128, 13)
        Me.lblSuperficieTerminada.TabIndex = 24
        Me.lblSuperficieTerminada.Text = "Superficie Terminada"
        '
        'txtPorcSVPantalla
        '
        Me.txtPorcSVPantalla.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcSVPantalla.Enabled = False
        Me.txtPorcSVPantalla.Location = New System.Drawing.Point(202, 90)
        Me.txtPorcSVPantalla.Name = "txtPorcSVPantalla"
        Me.txtPorcSVPantalla.Size = New System.Drawing.Size(56, 21)
        Me.txtPorcSVPantalla.TabIndex = 23
        '
        'txtSVPantallaTerminada
        '
        Me.txtSVPantallaTerminada.DisabledBackColor = System.Drawing.Color.White
        Me.txtSVPantallaTerminada.Enabled = False
        Me.txtSVPantallaTerminada.Location = New System.Drawing.Point(202, 66)
        Me.txtSVPantallaTerminada.Name = "txtSVPantallaTerminada"
        Me.txtSVPantallaTerminada.Size = New System.Drawing.Size(56, 21)
        Me.txtSVPantallaTerminada.TabIndex = 22
        '
        'txtPorcSVTotal
        '
        Me.txtPorcSVTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtPorcSVTotal.Enabled = False
        Me.txtPorcSVTotal.Location = New System.Drawing.Point(138, 90)
        Me.txtPorcSVTotal.Name = "txtPorcSVTotal"
        Me.txtPorcSVTotal.Size = New System.Drawing.Size(61, 21)
        Me.txtPorcSVTotal.TabIndex = 21
        '
        'txtSVTotalTerminada
        '
        Me.txtSVTotalTerminada.DisabledBackColor = System.Drawing.Color.White
        Me.txtSVTotalTerminada.Enabled = False
        Me.txtSVTotalTerminada.Location = New System.Drawing.Point(138, 66)
        Me.txtSVTotalTerminada.Name = "txtSVTotalTerminada"
        Me.txtSVTotalTerminada.Size = New System.Drawing.Size(61, 21)
        Me.txtSVTotalTerminada.TabIndex = 20
        '
        'lblPorcSuperficieViñedoPantalla
        '
        Me.lblPorcSuperficieViñedoPantalla.Location = New System.Drawing.Point(7, 92)
        Me.lblPorcSuperficieViñedoPantalla.Name = "lblPorcSuperficieViñedoPantalla"
        Me.lblPorcSuperficieViñedoPantalla.Size = New System.Drawing.Size(83, 13)
        Me.lblPorcSuperficieViñedoPantalla.TabIndex = 19
        Me.lblPorcSuperficieViñedoPantalla.Text = "% Terminado"
        '
        'lblSuperficieViñedoPantalla
        '
        Me.lblSuperficieViñedoPantalla.AutoSize = False
        Me.lblSuperficieViñedoPantalla.Location = New System.Drawing.Point(202, 21)
        Me.lblSuperficieViñedoPantalla.Name = "lblSuperficieViñedoPantalla"
        Me.lblSuperficieViñedoPantalla.Size = New System.Drawing.Size(56, 17)
        Me.lblSuperficieViñedoPantalla.TabIndex = 17
        Me.lblSuperficieViñedoPantalla.Text = "Pantalla"
        Me.lblSuperficieViñedoPantalla.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSuperficieViñedoTotal
        '
        Me.lblSuperficieViñedoTotal.AutoSize = False
        Me.lblSuperficieViñedoTotal.Location = New System.Drawing.Point(138, 21)
        Me.lblSuperficieViñedoTotal.Name = "lblSuperficieViñedoTotal"
        Me.lblSuperficieViñedoTotal.Size = New System.Drawing.Size(61, 17)
        Me.lblSuperficieViñedoTotal.TabIndex = 16
        Me.lblSuperficieViñedoTotal.Text = "Total"
        Me.lblSuperficieViñedoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FraLeyenda
        '
        Me.FraLeyenda.Controls.Add(Me.lblColorTerminado)
        Me.FraLeyenda.Controls.Add(Me.lblColorPendiente)
        Me.FraLeyenda.Controls.Add(Me.pnlColorTerminado)
        Me.FraLeyenda.Controls.Add(Me.pnlColorPendiente)
        Me.FraLeyenda.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraLeyenda.Location = New System.Drawing.Point(0, 262)
        Me.FraLeyenda.Name = "FraLeyenda"
        Me.FraLeyenda.Size = New System.Drawing.Size(264, 48)
        Me.FraLeyenda.TabIndex = 4
        Me.FraLeyenda.TabStop = False
        Me.FraLeyenda.Text = "Leyenda"
        '
        'lblColorTerminado
        '
        Me.lblColorTerminado.AutoSize = False
        Me.lblColorTerminado.Location = New System.Drawing.Point(136, 15)
        Me.lblColorTerminado.Name = "lblColorTerminado"
        Me.lblColorTerminado.Size = New System.Drawing.Size(72, 28)
        Me.lblColorTerminado.TabIndex = 3
        Me.lblColorTerminado.Text = "Trabajo Terminado"
        Me.lblColorTerminado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblColorPendiente
        '
        Me.lblColorPendiente.AutoSize = False
        Me.lblColorPendiente.Location = New System.Drawing.Point(14, 15)
        Me.lblColorPendiente.Name = "lblColorPendiente"
        Me.lblColorPendiente.Size = New System.Drawing.Size(66, 28)
        Me.lblColorPendiente.TabIndex = 2
        Me.lblColorPendiente.Text = "Trabajo Pendiente"
        Me.lblColorPendiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlColorTerminado
        '
        Me.pnlColorTerminado.Location = New System.Drawing.Point(216, 18)
        Me.pnlColorTerminado.Name = "pnlColorTerminado"
        Me.pnlColorTerminado.Size = New System.Drawing.Size(37, 23)
        Me.pnlColorTerminado.TabIndex = 1
        '
        'pnlColorPendiente
        '
        Me.pnlColorPendiente.Location = New System.Drawing.Point(88, 18)
        Me.pnlColorPendiente.Name = "pnlColorPendiente"
        Me.pnlColorPendiente.Size = New System.Drawing.Size(37, 23)
        Me.pnlColorPendiente.TabIndex = 0
        '
        'pnlLabelDetalleTrabajos
        '
        Me.pnlLabelDetalleTrabajos.Controls.Add(Me.lblDetalleTrabajos)
        Me.pnlLabelDetalleTrabajos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelDetalleTrabajos.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabelDetalleTrabajos.Name = "pnlLabelDetalleTrabajos"
        Me.pnlLabelDetalleTrabajos.Size = New System.Drawing.Size(264, 24)
        Me.pnlLabelDetalleTrabajos.TabIndex = 0
        '
        'lblDetalleTrabajos
        '
        Me.lblDetalleTrabajos.Location = New System.Drawing.Point(4, 4)
        Me.lblDetalleTrabajos.Name = "lblDetalleTrabajos"
        Me.lblDetalleTrabajos.Size = New System.Drawing.Size(100, 13)
        Me.lblDetalleTrabajos.TabIndex = 0
        Me.lblDetalleTrabajos.Text = "Detalle Trabajos"
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 357)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(264, 5)
        Me.Splitter4.TabIndex = 16
        Me.Splitter4.TabStop = False
        '
        'pnlListadoTrabajosTerminados
        '
        Me.pnlListadoTrabajosTerminados.Controls.Add(Me.GridTrabajosTerminados)
        Me.pnlListadoTrabajosTerminados.Controls.Add(Me.pnlLabelTrabajosTerminados)
        Me.pnlListadoTrabajosTerminados.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlListadoTrabajosTerminados.Location = New System.Drawing.Point(0, 205)
        Me.pnlListadoTrabajosTerminados.Name = "pnlListadoTrabajosTerminados"
        Me.pnlListadoTrabajosTerminados.Size = New System.Drawing.Size(264, 152)
        Me.pnlListadoTrabajosTerminados.TabIndex = 15
        '
        'GridTrabajosTerminados
        '
        Me.GridTrabajosTerminados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridTrabajosTerminados.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridTrabajosTerminados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridTrabajosTerminados_DesignTimeLayout.LayoutString = resources.GetString("GridTrabajosTerminados_DesignTimeLayout.LayoutString")
        Me.GridTrabajosTerminados.DesignTimeLayout = GridTrabajosTerminados_DesignTimeLayout
        Me.GridTrabajosTerminados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTrabajosTerminados.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridTrabajosTerminados.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridTrabajosTerminados.EntityName = ""
        Me.GridTrabajosTerminados.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTrabajosTerminados.Location = New System.Drawing.Point(0, 24)
        Me.GridTrabajosTerminados.Name = "GridTrabajosTerminados"
        Me.GridTrabajosTerminados.PrimaryDataFields = Nothing
        Me.GridTrabajosTerminados.SecondaryDataFields = Nothing
        Me.GridTrabajosTerminados.Size = New System.Drawing.Size(264, 128)
        Me.GridTrabajosTerminados.TabIndex = 1
        Me.GridTrabajosTerminados.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridTrabajosTerminados.ViewName = ""
        '
        'pnlLabelTrabajosTerminados
        '
        Me.pnlLabelTrabajosTerminados.Controls.Add(Me.lblTrabajosTerminados)
        Me.pnlLabelTrabajosTerminados.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelTrabajosTerminados.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabelTrabajosTerminados.Name = "pnlLabelTrabajosTerminados"
        Me.pnlLabelTrabajosTerminados.Size = New System.Drawing.Size(264, 24)
        Me.pnlLabelTrabajosTerminados.TabIndex = 0
        '
        'lblTrabajosTerminados
        '
        Me.lblTrabajosTerminados.Location = New System.Drawing.Point(4, 4)
        Me.lblTrabajosTerminados.Name = "lblTrabajosTerminados"
        Me.lblTrabajosTerminados.Size = New System.Drawing.Size(126, 13)
        Me.lblTrabajosTerminados.TabIndex = 0
        Me.lblTrabajosTerminados.Text = "Trabajos Terminados"
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(0, 200)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(264, 5)
        Me.Splitter3.TabIndex = 14
        Me.Splitter3.TabStop = False
        '
        'pnlListadoTrabajosPendientes
        '
        Me.pnlListadoTrabajosPendientes.Controls.Add(Me.Panel3)
        Me.pnlListadoTrabajosPendientes.Controls.Add(Me.pnlLabelTrabajosPendientes)
        Me.pnlListadoTrabajosPendientes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlListadoTrabajosPendientes.Location = New System.Drawing.Point(0, 24)
        Me.pnlListadoTrabajosPendientes.Name = "pnlListadoTrabajosPendientes"
        Me.pnlListadoTrabajosPendientes.Size = New System.Drawing.Size(264, 176)
        Me.pnlListadoTrabajosPendientes.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GridTrabajosPendientes)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(264, 152)
        Me.Panel3.TabIndex = 1
        '
        'GridTrabajosPendientes
        '
        Me.GridTrabajosPendientes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridTrabajosPendientes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridTrabajosPendientes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridTrabajosPendientes_DesignTimeLayout.LayoutString = resources.GetString("GridTrabajosPendientes_DesignTimeLayout.LayoutString")
        Me.GridTrabajosPendientes.DesignTimeLayout = GridTrabajosPendientes_DesignTimeLayout
        Me.GridTrabajosPendientes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTrabajosPendientes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridTrabajosPendientes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridTrabajosPendientes.EntityName = ""
        Me.GridTrabajosPendientes.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridTrabajosPendientes.Location = New System.Drawing.Point(0, 0)
        Me.GridTrabajosPendientes.Name = "GridTrabajosPendientes"
        Me.GridTrabajosPendientes.PrimaryDataFields = Nothing
        Me.GridTrabajosPendientes.SecondaryDataFields = Nothing
        Me.GridTrabajosPendientes.Size = New System.Drawing.Size(264, 152)
        Me.GridTrabajosPendientes.TabIndex = 1
        Me.GridTrabajosPendientes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridTrabajosPendientes.ViewName = ""
        '
        'pnlLabelTrabajosPendientes
        '
        Me.pnlLabelTrabajosPendientes.Controls.Add(Me.lblTrabajosPendientes)
        Me.pnlLabelTrabajosPendientes.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLabelTrabajosPendientes.Location = New System.Drawing.Point(0, 0)
        Me.pnlLabelTrabajosPendientes.Name = "pnlLabelTrabajosPendientes"
        Me.pnlLabelTrabajosPendientes.Size = New System.Drawing.Size(264, 24)
        Me.pnlLabelTrabajosPendientes.TabIndex = 0
        '
        'lblTrabajosPendientes
        '
        Me.lblTrabajosPendientes.Location = New System.Drawing.Point(4, 4)
        Me.lblTrabajosPendientes.Name = "lblTrabajosPendientes"
        Me.lblTrabajosPendientes.Size = New System.Drawing.Size(122, 13)
        Me.lblTrabajosPendientes.TabIndex = 0
        Me.lblTrabajosPendientes.Text = "Trabajos Pendientes"
        '
        'pnlObraCampaña
        '
        Me.pnlObraCampaña.Controls.Add(Me.ulDescObraCampaña)
        Me.pnlObraCampaña.Controls.Add(Me.lblObraCampaña)
        Me.pnlObraCampaña.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlObraCampaña.Location = New System.Drawing.Point(0, 0)
        Me.pnlObraCampaña.Name = "pnlObraCampaña"
        Me.pnlObraCampaña.Size = New System.Drawing.Size(264, 24)
        Me.pnlObraCampaña.TabIndex = 0
        '
        'ulDescObraCampaña
        '
        Me.ulDescObraCampaña.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ulDescObraCampaña.Location = New System.Drawing.Point(112, 2)
        Me.ulDescObraCampaña.Name = "ulDescObraCampaña"
        Me.ulDescObraCampaña.Size = New System.Drawing.Size(144, 21)
        Me.ulDescObraCampaña.TabIndex = 5
        Me.ulDescObraCampaña.UseMnemonic = False
        '
        'lblObraCampaña
        '
        Me.lblObraCampaña.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblObraCampaña.Location = New System.Drawing.Point(4, 4)
        Me.lblObraCampaña.Name = "lblObraCampaña"
        Me.lblObraCampaña.Size = New System.Drawing.Size(94, 13)
        Me.lblObraCampaña.TabIndex = 3
        Me.lblObraCampaña.Text = "Obra Campaña"
        '
        'pnlCualidades
        '
        Me.pnlCualidades.Controls.Add(Me.CualidadesTvw)
        Me.pnlCualidades.Controls.Add(Me.Splitter2)
        Me.pnlCualidades.Controls.Add(Me.GridCualidades)
        Me.pnlCualidades.Controls.Add(Me.Splitter1)
        Me.pnlCualidades.Controls.Add(Me.pnlAcumSuperficies)
        Me.pnlCualidades.Location = New System.Drawing.Point(208, 8)
        Me.pnlCualidades.Name = "pnlCualidades"
        Me.pnlCualidades.Size = New System.Drawing.Size(264, 504)
        Me.pnlCualidades.TabIndex = 24
        Me.pnlCualidades.Visible = False
        '
        'CualidadesTvw
        '
        Me.CualidadesTvw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CualidadesTvw.CheckBoxes = True
        Me.CualidadesTvw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CualidadesTvw.Location = New System.Drawing.Point(0, 0)
        Me.CualidadesTvw.Name = "CualidadesTvw"
        Me.CualidadesTvw.Size = New System.Drawing.Size(264, 246)
        Me.CualidadesTvw.TabIndex = 30
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 246)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(264, 5)
        Me.Splitter2.TabIndex = 29
        Me.Splitter2.TabStop = False
        '
        'GridCualidades
        '
        Me.GridCualidades.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridCualidades.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        Me.GridCualidades.ColumnAutoResize = True
        Me.GridCualidades.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        GridCualidades_DesignTimeLayout.LayoutString = resources.GetString("GridCualidades_DesignTimeLayout.LayoutString")
        Me.GridCualidades.DesignTimeLayout = GridCualidades_DesignTimeLayout
        Me.GridCualidades.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GridCualidades.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCualidades.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridCualidades.GroupByBoxVisible = False
        Me.GridCualidades.Location = New System.Drawing.Point(0, 251)
        Me.GridCualidades.Name = "GridCualidades"
        Me.GridCualidades.Size = New System.Drawing.Size(264, 120)
        Me.GridCualidades.TabIndex = 28
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 371)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(264, 5)
        Me.Splitter1.TabIndex = 27
        Me.Splitter1.TabStop = False
        '
        'pnlAcumSuperficies
        '
        Me.pnlAcumSuperficies.Controls.Add(Me.FraSuperficioesViñedo)
        Me.pnlAcumSuperficies.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlAcumSuperficies.Location = New System.Drawing.Point(0, 376)
        Me.pnlAcumSuperficies.Name = "pnlAcumSuperficies"
        Me.pnlAcumSuperficies.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlAcumSuperficies.Size = New System.Drawing.Size(264, 128)
        Me.pnlAcumSuperficies.TabIndex = 24
        '
        'FraSuperficioesViñedo
        '
        Me.FraSuperficioesViñedo.Controls.Add(Me.txtValorTotalPropias)
        Me.FraSuperficioesViñedo.Controls.Add(Me.txtValorTotalSuperficiesPantalla)
        Me.FraSuperficioesViñedo.Controls.Add(Me.txtValorPorcPropiasEnPantalla)
        Me.FraSuperficioesViñedo.Controls.Add(Me.txtValorPropiasEnPantalla)
        Me.FraSuperficioesViñedo.Controls.Add(Me.lblTotalPropias)
        Me.FraSuperficioesViñedo.Controls.Add(Me.lblPorcPropiasEnPantalla)
        Me.FraSuperficioesViñedo.Controls.Add(Me.lblTotalAjenasPantalla)
        Me.FraSuperficioesViñedo.Controls.Add(Me.lblPropiasEnPantalla)
        Me.FraSuperficioesViñedo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraSuperficioesViñedo.Location = New System.Drawing.Point(5, 0)
        Me.FraSuperficioesViñedo.Name = "FraSuperficioesViñedo"
        Me.FraSuperficioesViñedo.Size = New System.Drawing.Size(254, 123)
        Me.FraSuperficioesViñedo.TabIndex = 4
        Me.FraSuperficioesViñedo.TabStop = False
        Me.FraSuperficioesViñedo.Text = "Superficies Viñedo"
        '
        'txtValorTotalPropias
        '
        Me.txtValorTotalPropias.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorTotalPropias.Enabled = False
        Me.txtValorTotalPropias.Location = New System.Drawing.Point(181, 92)
        Me.txtValorTotalPropias.Name = "txtValorTotalPropias"
        Me.txtValorTotalPropias.Size = New System.Drawing.Size(67, 21)
        Me.txtValorTotalPropias.TabIndex = 15
        '
        'txtValorTotalSuperficiesPantalla
        '
        Me.txtValorTotalSuperficiesPantalla.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorTotalSuperficiesPantalla.Enabled = False
        Me.txtValorTotalSuperficiesPantalla.Location = New System.Drawing.Point(181, 68)
        Me.txtValorTotalSuperficiesPantalla.Name = "txtValorTotalSuperficiesPantalla"
        Me.txtValorTotalSuperficiesPantalla.Size = New System.Drawing.Size(67, 21)
        Me.txtValorTotalSuperficiesPantalla.TabIndex = 14
        '
        'txtValorPorcPropiasEnPantalla
        '
        Me.txtValorPorcPropiasEnPantalla.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorPorcPropiasEnPantalla.Enabled = False
        Me.txtValorPorcPropiasEnPantalla.Location = New System.Drawing.Point(181, 44)
        Me.txtValorPorcPropiasEnPantalla.Name = "txtValorPorcPropiasEnPantalla"
        Me.txtValorPorcPropiasEnPantalla.Size = New System.Drawing.Size(67, 21)
        Me.txtValorPorcPropiasEnPantalla.TabIndex = 13
        '
        'txtValorPropiasEnPantalla
        '
        Me.txtValorPropiasEnPantalla.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorPropiasEnPantalla.Enabled = False
        Me.txtValorPropiasEnPantalla.Location = New System.Drawing.Point(181, 20)
        Me.txtValorPropiasEnPantalla.Name = "txtValorPropiasEnPantalla"
        Me.txtValorPropiasEnPantalla.Size = New System.Drawing.Size(67, 21)
        Me.txtValorPropiasEnPantalla.TabIndex = 12
        '
        'lblTotalPropias
        '
        Me.lblTotalPropias.Location = New System.Drawing.Point(8, 92)
        Me.lblTotalPropias.Name = "lblTotalPropias"
        Me.lblTotalPropias.Size = New System.Drawing.Size(80, 13)
        Me.lblTotalPropias.TabIndex = 7
        Me.lblTotalPropias.Text = "Total Propias"
        '
        'lblPorcPropiasEnPantalla
        '
        Me.lblPorcPropiasEnPantalla.Location = New System.Drawing.Point(8, 44)
        Me.lblPorcPropiasEnPantalla.Name = "lblPorcPropiasEnPantalla"
        Me.lblPorcPropiasEnPantalla.Size = New System.Drawing.Size(132, 13)
        Me.lblPorcPropiasEnPantalla.TabIndex = 6
        Me.lblPorcPropiasEnPantalla.Text = "% Propias en pantalla"
        '
        'lblTotalAjenasPantalla
        '
        Me.lblTotalAjenasPantalla.Location = New System.Drawing.Point(8, 68)
        Me.lblTotalAjenasPantalla.Name = "lblTotalAjenasPantalla"
        Me.lblTotalAjenasPantalla.Size = New System.Drawing.Size(169, 13)
        Me.lblTotalAjenasPantalla.TabIndex = 5
        Me.lblTotalAjenasPantalla.Text = "Propias y ajenas en pantalla"
        '
        'lblPropiasEnPantalla
        '
        Me.lblPropiasEnPantalla.Location = New System.Drawing.Point(8, 20)
        Me.lblPropiasEnPantalla.Name = "lblPropiasEnPantalla"
        Me.lblPropiasEnPantalla.Size = New System.Drawing.Size(116, 13)
        Me.lblPropiasEnPantalla.TabIndex = 4
        Me.lblPropiasEnPantalla.Text = "Propias en pantalla"
        '
        'GraficPnl
        '
        Me.GraficPnl.Cursor = System.Windows.Forms.Cursors.Cross
        Me.GraficPnl.Data = Nothing
        Me.GraficPnl.Location = New System.Drawing.Point(40, 272)
        Me.GraficPnl.Name = "GraficPnl"
        Me.GraficPnl.Size = New System.Drawing.Size(120, 80)
        Me.GraficPnl.TabIndex = 22
        Me.GraficPnl.TabStop = False
        Me.GraficPnl.Text = Nothing
        Me.GraficPnl.Variable = "y"
        Me.GraficPnl.Visible = False
        '
        'pnlVariables
        '
        Me.pnlVariables.Controls.Add(Me.pnlVarColors)
        Me.pnlVariables.Controls.Add(Me.AdvVariable)
        Me.pnlVariables.Controls.Add(Me.lblVariable)
        Me.pnlVariables.Controls.Add(Me.ulDescVariable)
        Me.pnlVariables.Controls.Add(Me.cbxFecha)
        Me.pnlVariables.Controls.Add(Me.lblFecha)
        Me.pnlVariables.Location = New System.Drawing.Point(8, 40)
        Me.pnlVariables.Name = "pnlVariables"
        Me.pnlVariables.Size = New System.Drawing.Size(176, 224)
        Me.pnlVariables.TabIndex = 21
        Me.pnlVariables.Visible = False
        '
        'pnlVarColors
        '
        Me.pnlVarColors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVarColors.Location = New System.Drawing.Point(16, 96)
        Me.pnlVarColors.Name = "pnlVarColors"
        Me.pnlVarColors.Size = New System.Drawing.Size(144, 120)
        Me.pnlVarColors.TabIndex = 19
        '
        'AdvVariable
        '
        Me.AdvVariable.DisabledBackColor = System.Drawing.Color.White
        Me.AdvVariable.EntityName = "BdgVariable"
        Me.AdvVariable.Location = New System.Drawing.Point(67, 6)
        Me.AdvVariable.Name = "AdvVariable"
        Me.AdvVariable.SecondaryDataFields = "IDVariable"
        Me.AdvVariable.Size = New System.Drawing.Size(100, 23)
        Me.AdvVariable.TabIndex = 12
        '
        'lblVariable
        '
        Me.lblVariable.Location = New System.Drawing.Point(8, 8)
        Me.lblVariable.Name = "lblVariable"
        Me.lblVariable.Size = New System.Drawing.Size(53, 13)
        Me.lblVariable.TabIndex = 14
        Me.lblVariable.Text = "Variable"
        '
        'ulDescVariable
        '
        Me.ulDescVariable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ulDescVariable.Location = New System.Drawing.Point(8, 38)
        Me.ulDescVariable.Name = "ulDescVariable"
        Me.ulDescVariable.Size = New System.Drawing.Size(160, 18)
        Me.ulDescVariable.TabIndex = 13
        Me.ulDescVariable.UseMnemonic = False
        '
        'cbxFecha
        '
        Me.cbxFecha.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFecha.Location = New System.Drawing.Point(67, 64)
        Me.cbxFecha.Name = "cbxFecha"
        Me.cbxFecha.Nullable = False
        Me.cbxFecha.Size = New System.Drawing.Size(100, 21)
        Me.cbxFecha.TabIndex = 15
        '
        'lblFecha
        '
        Me.lblFecha.Location = New System.Drawing.Point(8, 65)
        Me.lblFecha.Name = "lblFecha"
        Me.lblFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFecha.TabIndex = 16
        Me.lblFecha.Text = "Fecha"
        '
        'BdgDgrmFinca
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(1152, 822)
        Me.Controls.Add(Me.TopRebar1)
        Me.EntityName = "BdgGraficoFinca"
        Me.LastUsedDescFields = "DescGrafico"
        Me.Name = "BdgDgrmFinca"
        Me.NavigationFields = "DescGrafico"
        Me.Text = "Diagrama Fincas"
        Me.ViewName = "tbBdgGraficoFinca"
        Me.Controls.SetChildIndex(Me.TopRebar1, 0)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.pnlTopDiagrama.ResumeLayout(False)
        Me.pnlTopDiagrama.PerformLayout()
        Me.PaintPanel.ResumeLayout(False)
        Me.pnlTratamientos.ResumeLayout(False)
        CType(Me.GridTratamientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlTrabajosCampaña.ResumeLayout(False)
        Me.pnlDetalleTrabajos.ResumeLayout(False)
        CType(Me.GridDetalleTrabajos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraDetalleSuperficies.ResumeLayout(False)
        Me.FraDetalleSuperficies.PerformLayout()
        Me.FraLeyenda.ResumeLayout(False)
        Me.pnlLabelDetalleTrabajos.ResumeLayout(False)
        Me.pnlLabelDetalleTrabajos.PerformLayout()
        Me.pnlListadoTrabajosTerminados.ResumeLayout(False)
        CType(Me.GridTrabajosTerminados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabelTrabajosTerminados.ResumeLayout(False)
        Me.pnlLabelTrabajosTerminados.PerformLayout()
        Me.pnlListadoTrabajosPendientes.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.GridTrabajosPendientes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLabelTrabajosPendientes.ResumeLayout(False)
        Me.pnlLabelTrabajosPendientes.PerformLayout()
        Me.pnlObraCampaña.ResumeLayout(False)
        Me.pnlObraCampaña.PerformLayout()
        Me.pnlCualidades.ResumeLayout(False)
        CType(Me.GridCualidades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAcumSuperficies.ResumeLayout(False)
        Me.FraSuperficioesViñedo.ResumeLayout(False)
        Me.FraSuperficioesViñedo.PerformLayout()
        CType(Me.GraficPnl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVariables.ResumeLayout(False)
        Me.pnlVariables.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
