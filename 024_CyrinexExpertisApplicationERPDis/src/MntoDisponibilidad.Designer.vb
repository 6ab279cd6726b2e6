Partial Class MntoDisponibilidad
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents topPanel As Cyrinex.Expertis.Engine.UI.Panel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabConsultas As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents ulArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents grxStockActual As Cyrinex.Expertis.Engine.UI.Grid

    Friend WithEvents TabPageStockActual As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePedPendServir As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageOFCurso As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageDispKit As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageDispMP As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePCMP As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageEvolDisp As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageAlbServidos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageSeries As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageLotes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grxEntradasOf As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents fraOFPendienteFabricar As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraOFPendienteConsumir As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents grxConsumosOf As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxDispKitVenta As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxDispMP As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxPCMP As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxEvolucionDisp As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxAlbaranesServidos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxSeries As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxLotes As Cyrinex.Expertis.Engine.UI.Grid

    Friend WithEvents TabPageAlbaranesPendientes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents fraAlbaranVenta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraAlbaranCompra As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents grxAlbaranCompraPendiente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxAlbaranVentaPendiente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Frame5 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraPedidoVenta As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents grxPedidoCompraPendiente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grxPedidoVentaPendiente As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents clbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents splPedidos As System.Windows.Forms.Splitter
    Friend WithEvents splOfs As System.Windows.Forms.Splitter
    Friend WithEvents splAlbaranes As System.Windows.Forms.Splitter
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboAlmacen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ulAlmacen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxStockActual_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoDisponibilidad))
        Dim grxPedidoVentaPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxPedidoCompraPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxConsumosOf_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxEntradasOf_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxAlbaranVentaPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxAlbaranCompraPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxEvolucionDisp_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxDispKitVenta_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxDispMP_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxPCMP_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxSeries_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grxAlbaranesServidos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.topPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulAlmacen = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.cboAlmacen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TabConsultas = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageStockActual = New Janus.Windows.UI.Tab.UITabPage
        Me.grxStockActual = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePedPendServir = New Janus.Windows.UI.Tab.UITabPage
        Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grxPedidoCompraPendiente = New Cyrinex.Expertis.Engine.UI.Grid
        Me.splPedidos = New System.Windows.Forms.Splitter
        Me.fraPedidoVenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grxPedidoVentaPendiente = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageOFCurso = New Janus.Windows.UI.Tab.UITabPage
        Me.fraOFPendienteConsumir = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grxConsumosOf = New Cyrinex.Expertis.Engine.UI.Grid
        Me.splOfs = New System.Windows.Forms.Splitter
        Me.fraOFPendienteFabricar = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grxEntradasOf = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageAlbaranesPendientes = New Janus.Windows.UI.Tab.UITabPage
        Me.fraAlbaranVenta = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grxAlbaranVentaPendiente = New Cyrinex.Expertis.Engine.UI.Grid
        Me.splAlbaranes = New System.Windows.Forms.Splitter
        Me.fraAlbaranCompra = New Cyrinex.Expertis.Engine.UI.Frame
        Me.grxAlbaranCompraPendiente = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageEvolDisp = New Janus.Windows.UI.Tab.UITabPage
        Me.grxEvolucionDisp = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageDispKit = New Janus.Windows.UI.Tab.UITabPage
        Me.grxDispKitVenta = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageDispMP = New Janus.Windows.UI.Tab.UITabPage
        Me.grxDispMP = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePCMP = New Janus.Windows.UI.Tab.UITabPage
        Me.grxPCMP = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSeries = New Janus.Windows.UI.Tab.UITabPage
        Me.grxSeries = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageLotes = New Janus.Windows.UI.Tab.UITabPage
        Me.grxLotes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageAlbServidos = New Janus.Windows.UI.Tab.UITabPage
        Me.grxAlbaranesServidos = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.topPanel.suspendlayout()
        CType(Me.cboAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabConsultas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabConsultas.SuspendLayout()
        Me.TabPageStockActual.SuspendLayout()
        CType(Me.grxStockActual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePedPendServir.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.grxPedidoCompraPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPedidoVenta.SuspendLayout()
        CType(Me.grxPedidoVentaPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOFCurso.SuspendLayout()
        Me.fraOFPendienteConsumir.SuspendLayout()
        CType(Me.grxConsumosOf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOFPendienteFabricar.SuspendLayout()
        CType(Me.grxEntradasOf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAlbaranesPendientes.SuspendLayout()
        Me.fraAlbaranVenta.SuspendLayout()
        CType(Me.grxAlbaranVentaPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAlbaranCompra.SuspendLayout()
        CType(Me.grxAlbaranCompraPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEvolDisp.SuspendLayout()
        CType(Me.grxEvolucionDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDispKit.SuspendLayout()
        CType(Me.grxDispKitVenta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDispMP.SuspendLayout()
        CType(Me.grxDispMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePCMP.SuspendLayout()
        CType(Me.grxPCMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSeries.SuspendLayout()
        CType(Me.grxSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageLotes.SuspendLayout()
        CType(Me.grxLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAlbServidos.SuspendLayout()
        CType(Me.grxAlbaranesServidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(720, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabConsultas)
        Me.MainPanel.Controls.Add(Me.topPanel)
        Me.MainPanel.Size = New System.Drawing.Size(712, 373)
        '
        'topPanel
        '
        Me.topPanel.Controls.Add(Me.ulAlmacen)
        Me.topPanel.Controls.Add(Me.cboAlmacen)
        Me.topPanel.Controls.Add(Me.Label2)
        Me.topPanel.Controls.Add(Me.clbFecha)
        Me.topPanel.Controls.Add(Me.Label1)
        Me.topPanel.Controls.Add(Me.ulArticulo)
        Me.topPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.topPanel.Location = New System.Drawing.Point(0, 0)
        Me.topPanel.Name = "topPanel"
        Me.topPanel.Size = New System.Drawing.Size(712, 72)
        Me.topPanel.TabIndex = 0
        '
        'ulAlmacen
        '
        Me.ulAlmacen.Location = New System.Drawing.Point(208, 40)
        Me.ulAlmacen.Name = "ulAlmacen"
        Me.ulAlmacen.Size = New System.Drawing.Size(384, 23)
        Me.ulAlmacen.TabIndex = 5
        Me.ulAlmacen.UseMnemonic = False
        '
        'cboAlmacen
        '
        GridEXLayout2.LayoutString = resources.GetString("cboAlmacen_DesignTimeLayout.LayoutString")
        Me.cboAlmacen.DesignTimeLayout = GridEXLayout2
        Me.cboAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.cboAlmacen.DisplayMember = "IDAlmacen"
        Me.cboAlmacen.Location = New System.Drawing.Point(72, 40)
        Me.cboAlmacen.Name = "cboAlmacen"
        Me.cboAlmacen.SelectedIndex = -1
        Me.cboAlmacen.SelectedItem = Nothing
        Me.cboAlmacen.Size = New System.Drawing.Size(128, 21)
        Me.cboAlmacen.TabIndex = 4
        Me.cboAlmacen.ValueMember = "IDAlmacen"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Almacén:"
        '
        'clbFecha
        '
        Me.clbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.clbFecha.Location = New System.Drawing.Point(600, 40)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(96, 21)
        Me.clbFecha.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Artículo:"
        '
        'ulArticulo
        '
        Me.ulArticulo.Location = New System.Drawing.Point(72, 8)
        Me.ulArticulo.Name = "ulArticulo"
        Me.ulArticulo.Size = New System.Drawing.Size(520, 24)
        Me.ulArticulo.TabIndex = 0
        Me.ulArticulo.Text = "<Artículo>"
        Me.ulArticulo.UseMnemonic = False
        '
        'TabConsultas
        '
        Me.TabConsultas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabConsultas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabConsultas.Location = New System.Drawing.Point(0, 72)
        Me.TabConsultas.Name = "TabConsultas"
        Me.TabConsultas.Size = New System.Drawing.Size(712, 301)
        Me.TabConsultas.TabIndex = 4
        Me.TabConsultas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageStockActual, Me.TabPagePedPendServir, Me.TabPageOFCurso, Me.TabPageAlbaranesPendientes, Me.TabPageEvolDisp, Me.TabPageDispKit, Me.TabPageDispMP, Me.TabPagePCMP, Me.TabPageSeries, Me.TabPageLotes, Me.TabPageAlbServidos})
        Me.TabConsultas.Text = "Disp.de Lotes"
        Me.TabConsultas.UseThemes = True
        '
        'TabPageStockActual
        '
        Me.TabPageStockActual.Controls.Add(Me.grxStockActual)
        Me.TabPageStockActual.Key = "stk"
        Me.TabPageStockActual.Location = New System.Drawing.Point(1, 21)
        Me.TabPageStockActual.Name = "TabPageStockActual"
        Me.TabPageStockActual.Size = New System.Drawing.Size(710, 279)
        Me.TabPageStockActual.TabStop = True
        Me.TabPageStockActual.Text = "Stock Actual"
        '
        'grxStockActual
        '
        Me.grxStockActual.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxStockActual.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxStockActual.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxStockActual.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        grxStockActual_DesignTimeLayout.LayoutString = resources.GetString("grxStockActual_DesignTimeLayout.LayoutString")
        Me.grxStockActual.DesignTimeLayout = grxStockActual_DesignTimeLayout
        Me.grxStockActual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxStockActual.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxStockActual.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxStockActual.EntityName = ""
        Me.grxStockActual.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxStockActual.Location = New System.Drawing.Point(0, 0)
        Me.grxStockActual.Name = "grxStockActual"
        Me.grxStockActual.PrimaryDataFields = ""
        Me.grxStockActual.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxStockActual.SecondaryDataFields = ""
        Me.grxStockActual.Size = New System.Drawing.Size(710, 279)
        Me.grxStockActual.TabIndex = 5
        Me.grxStockActual.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxStockActual.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxStockActual.ViewName = Nothing
        '
        'TabPagePedPendServir
        '
        Me.TabPagePedPendServir.Controls.Add(Me.Frame5)
        Me.TabPagePedPendServir.Controls.Add(Me.splPedidos)
        Me.TabPagePedPendServir.Controls.Add(Me.fraPedidoVenta)
        Me.TabPagePedPendServir.Key = "pps"
        Me.TabPagePedPendServir.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePedPendServir.Name = "TabPagePedPendServir"
        Me.TabPagePedPendServir.Size = New System.Drawing.Size(710, 279)
        Me.TabPagePedPendServir.TabStop = True
        Me.TabPagePedPendServir.Text = "Ped. Pend. Servir"
        Me.TabPagePedPendServir.Visible = False
        '
        'Frame5
        '
        Me.Frame5.Controls.Add(Me.grxPedidoCompraPendiente)
        Me.Frame5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame5.Location = New System.Drawing.Point(0, 128)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(710, 151)
        Me.Frame5.TabIndex = 5
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Pedidos de compra"
        '
        'grxPedidoCompraPendiente
        '
        Me.grxPedidoCompraPendiente.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPedidoCompraPendiente.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPedidoCompraPendiente.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxPedidoCompraPendiente_DesignTimeLayout.LayoutString = resources.GetString("grxPedidoCompraPendiente_DesignTimeLayout.LayoutString")
        Me.grxPedidoCompraPendiente.DesignTimeLayout = grxPedidoCompraPendiente_DesignTimeLayout
        Me.grxPedidoCompraPendiente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxPedidoCompraPendiente.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxPedidoCompraPendiente.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxPedidoCompraPendiente.EntityName = "PedidoCompraLinea"
        Me.grxPedidoCompraPendiente.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxPedidoCompraPendiente.Location = New System.Drawing.Point(3, 17)
        Me.grxPedidoCompraPendiente.Name = "grxPedidoCompraPendiente"
        Me.grxPedidoCompraPendiente.PrimaryDataFields = "IDArticulo"
        Me.grxPedidoCompraPendiente.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPedidoCompraPendiente.SecondaryDataFields = "IDArticulo"
        Me.grxPedidoCompraPendiente.Size = New System.Drawing.Size(704, 131)
        Me.grxPedidoCompraPendiente.TabIndex = 6
        Me.grxPedidoCompraPendiente.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxPedidoCompraPendiente.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxPedidoCompraPendiente.ViewName = "VFrmMntoDispPedidoCompraPendiente"
        '
        'splPedidos
        '
        Me.splPedidos.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.splPedidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.splPedidos.Dock = System.Windows.Forms.DockStyle.Top
        Me.splPedidos.Location = New System.Drawing.Point(0, 120)
        Me.splPedidos.Name = "splPedidos"
        Me.splPedidos.Size = New System.Drawing.Size(710, 8)
        Me.splPedidos.TabIndex = 13
        Me.splPedidos.TabStop = False
        '
        'fraPedidoVenta
        '
        Me.fraPedidoVenta.Controls.Add(Me.grxPedidoVentaPendiente)
        Me.fraPedidoVenta.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraPedidoVenta.Location = New System.Drawing.Point(0, 0)
        Me.fraPedidoVenta.Name = "fraPedidoVenta"
        Me.fraPedidoVenta.Size = New System.Drawing.Size(710, 120)
        Me.fraPedidoVenta.TabIndex = 6
        Me.fraPedidoVenta.TabStop = False
        Me.fraPedidoVenta.Text = "Pedidos de venta"
        '
        'grxPedidoVentaPendiente
        '
        Me.grxPedidoVentaPendiente.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPedidoVentaPendiente.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPedidoVentaPendiente.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPedidoVentaPendiente.DataMember = "PedidoVentaLinea"
        grxPedidoVentaPendiente_DesignTimeLayout.LayoutString = resources.GetString("grxPedidoVentaPendiente_DesignTimeLayout.LayoutString")
        Me.grxPedidoVentaPendiente.DesignTimeLayout = grxPedidoVentaPendiente_DesignTimeLayout
        Me.grxPedidoVentaPendiente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxPedidoVentaPendiente.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxPedidoVentaPendiente.EntityName = ""
        Me.grxPedidoVentaPendiente.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxPedidoVentaPendiente.Location = New System.Drawing.Point(3, 17)
        Me.grxPedidoVentaPendiente.Name = "grxPedidoVentaPendiente"
        Me.grxPedidoVentaPendiente.PrimaryDataFields = ""
        Me.grxPedidoVentaPendiente.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPedidoVentaPendiente.SecondaryDataFields = ""
        Me.grxPedidoVentaPendiente.Size = New System.Drawing.Size(704, 100)
        Me.grxPedidoVentaPendiente.TabIndex = 5
        Me.grxPedidoVentaPendiente.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxPedidoVentaPendiente.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxPedidoVentaPendiente.ViewName = ""
        '
        'TabPageOFCurso
        '
        Me.TabPageOFCurso.Controls.Add(Me.fraOFPendienteConsumir)
        Me.TabPageOFCurso.Controls.Add(Me.splOfs)
        Me.TabPageOFCurso.Controls.Add(Me.fraOFPendienteFabricar)
        Me.TabPageOFCurso.Key = "of"
        Me.TabPageOFCurso.Location = New System.Drawing.Point(1, 21)
        Me.TabPageOFCurso.Name = "TabPageOFCurso"
        Me.TabPageOFCurso.Size = New System.Drawing.Size(710, 279)
        Me.TabPageOFCurso.TabStop = True
        Me.TabPageOFCurso.Text = "OO.FF. en curso"
        Me.TabPageOFCurso.Visible = False
        '
        'fraOFPendienteConsumir
        '
        Me.fraOFPendienteConsumir.Controls.Add(Me.grxConsumosOf)
        Me.fraOFPendienteConsumir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraOFPendienteConsumir.Location = New System.Drawing.Point(0, 128)
        Me.fraOFPendienteConsumir.Name = "fraOFPendienteConsumir"
        Me.fraOFPendienteConsumir.Size = New System.Drawing.Size(710, 151)
        Me.fraOFPendienteConsumir.TabIndex = 8
        Me.fraOFPendienteConsumir.TabStop = False
        Me.fraOFPendienteConsumir.Text = "Pendiente de consumir"
        '
        'grxConsumosOf
        '
        Me.grxConsumosOf.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxConsumosOf.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxConsumosOf.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxConsumosOf_DesignTimeLayout.LayoutString = resources.GetString("grxConsumosOf_DesignTimeLayout.LayoutString")
        Me.grxConsumosOf.DesignTimeLayout = grxConsumosOf_DesignTimeLayout
        Me.grxConsumosOf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxConsumosOf.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxConsumosOf.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxConsumosOf.EntityName = "OrdenEstructura"
        Me.grxConsumosOf.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxConsumosOf.Location = New System.Drawing.Point(3, 17)
        Me.grxConsumosOf.Name = "grxConsumosOf"
        Me.grxConsumosOf.PrimaryDataFields = "IDArticulo"
        Me.grxConsumosOf.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxConsumosOf.SecondaryDataFields = "IDArticulo"
        Me.grxConsumosOf.Size = New System.Drawing.Size(704, 131)
        Me.grxConsumosOf.TabIndex = 7
        Me.grxConsumosOf.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxConsumosOf.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxConsumosOf.ViewName = "vFrmMntoDispConsumoOF"
        '
        'splOfs
        '
        Me.splOfs.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.splOfs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.splOfs.Dock = System.Windows.Forms.DockStyle.Top
        Me.splOfs.Location = New System.Drawing.Point(0, 120)
        Me.splOfs.Name = "splOfs"
        Me.splOfs.Size = New System.Drawing.Size(710, 8)
        Me.splOfs.TabIndex = 14
        Me.splOfs.TabStop = False
        '
        'fraOFPendienteFabricar
        '
        Me.fraOFPendienteFabricar.Controls.Add(Me.grxEntradasOf)
        Me.fraOFPendienteFabricar.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraOFPendienteFabricar.Location = New System.Drawing.Point(0, 0)
        Me.fraOFPendienteFabricar.Name = "fraOFPendienteFabricar"
        Me.fraOFPendienteFabricar.Size = New System.Drawing.Size(710, 120)
        Me.fraOFPendienteFabricar.TabIndex = 7
        Me.fraOFPendienteFabricar.TabStop = False
        Me.fraOFPendienteFabricar.Text = "Pendiente de fabricar"
        '
        'grxEntradasOf
        '
        Me.grxEntradasOf.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxEntradasOf.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxEntradasOf.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxEntradasOf_DesignTimeLayout.LayoutString = resources.GetString("grxEntradasOf_DesignTimeLayout.LayoutString")
        Me.grxEntradasOf.DesignTimeLayout = grxEntradasOf_DesignTimeLayout
        Me.grxEntradasOf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxEntradasOf.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxEntradasOf.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxEntradasOf.EntityName = "OrdenFabricacion"
        Me.grxEntradasOf.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxEntradasOf.Location = New System.Drawing.Point(3, 17)
        Me.grxEntradasOf.Name = "grxEntradasOf"
        Me.grxEntradasOf.PrimaryDataFields = "IDArticulo"
        Me.grxEntradasOf.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxEntradasOf.SecondaryDataFields = "IDArticulo"
        Me.grxEntradasOf.Size = New System.Drawing.Size(704, 100)
        Me.grxEntradasOf.TabIndex = 6
        Me.grxEntradasOf.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxEntradasOf.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxEntradasOf.ViewName = "vFrmMntoDispEntradaOF"
        '
        'TabPageAlbaranesPendientes
        '
        Me.TabPageAlbaranesPendientes.Controls.Add(Me.fraAlbaranVenta)
        Me.TabPageAlbaranesPendientes.Controls.Add(Me.splAlbaranes)
        Me.TabPageAlbaranesPendientes.Controls.Add(Me.fraAlbaranCompra)
        Me.TabPageAlbaranesPendientes.Key = "apa"
        Me.TabPageAlbaranesPendientes.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAlbaranesPendientes.Name = "TabPageAlbaranesPendientes"
        Me.TabPageAlbaranesPendientes.Size = New System.Drawing.Size(710, 279)
        Me.TabPageAlbaranesPendientes.TabStop = True
        Me.TabPageAlbaranesPendientes.Text = "Alb. Pend. Actualizar"
        '
        'fraAlbaranVenta
        '
        Me.fraAlbaranVenta.Controls.Add(Me.grxAlbaranVentaPendiente)
        Me.fraAlbaranVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fraAlbaranVenta.Location = New System.Drawing.Point(0, 128)
        Me.fraAlbaranVenta.Name = "fraAlbaranVenta"
        Me.fraAlbaranVenta.Size = New System.Drawing.Size(710, 151)
        Me.fraAlbaranVenta.TabIndex = 10
        Me.fraAlbaranVenta.TabStop = False
        Me.fraAlbaranVenta.Text = "Albaranes de venta"
        '
        'grxAlbaranVentaPendiente
        '
        Me.grxAlbaranVentaPendiente.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranVentaPendiente.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranVentaPendiente.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxAlbaranVentaPendiente_DesignTimeLayout.LayoutString = resources.GetString("grxAlbaranVentaPendiente_DesignTimeLayout.LayoutString")
        Me.grxAlbaranVentaPendiente.DesignTimeLayout = grxAlbaranVentaPendiente_DesignTimeLayout
        Me.grxAlbaranVentaPendiente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxAlbaranVentaPendiente.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxAlbaranVentaPendiente.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxAlbaranVentaPendiente.EntityName = "AlbaranVentaLinea"
        Me.grxAlbaranVentaPendiente.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxAlbaranVentaPendiente.Location = New System.Drawing.Point(3, 17)
        Me.grxAlbaranVentaPendiente.Name = "grxAlbaranVentaPendiente"
        Me.grxAlbaranVentaPendiente.PrimaryDataFields = "IDArticulo"
        Me.grxAlbaranVentaPendiente.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranVentaPendiente.SecondaryDataFields = "IDArticulo"
        Me.grxAlbaranVentaPendiente.Size = New System.Drawing.Size(704, 131)
        Me.grxAlbaranVentaPendiente.TabIndex = 7
        Me.grxAlbaranVentaPendiente.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxAlbaranVentaPendiente.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxAlbaranVentaPendiente.ViewName = "vFrmMntoDispAlbaranVentaPendiente"
        '
        'splAlbaranes
        '
        Me.splAlbaranes.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.splAlbaranes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.splAlbaranes.Dock = System.Windows.Forms.DockStyle.Top
        Me.splAlbaranes.Location = New System.Drawing.Point(0, 120)
        Me.splAlbaranes.Name = "splAlbaranes"
        Me.splAlbaranes.Size = New System.Drawing.Size(710, 8)
        Me.splAlbaranes.TabIndex = 15
        Me.splAlbaranes.TabStop = False
        '
        'fraAlbaranCompra
        '
        Me.fraAlbaranCompra.Controls.Add(Me.grxAlbaranCompraPendiente)
        Me.fraAlbaranCompra.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraAlbaranCompra.Location = New System.Drawing.Point(0, 0)
        Me.fraAlbaranCompra.Name = "fraAlbaranCompra"
        Me.fraAlbaranCompra.Size = New System.Drawing.Size(710, 120)
        Me.fraAlbaranCompra.TabIndex = 9
        Me.fraAlbaranCompra.TabStop = False
        Me.fraAlbaranCompra.Text = "Albaranes de compra"
        '
        'grxAlbaranCompraPendiente
        '
        Me.grxAlbaranCompraPendiente.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranCompraPendiente.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranCompraPendiente.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxAlbaranCompraPendiente_DesignTimeLayout.LayoutString = resources.GetString("grxAlbaranCompraPendiente_DesignTimeLayout.LayoutString")
        Me.grxAlbaranCompraPendiente.DesignTimeLayout = grxAlbaranCompraPendiente_DesignTimeLayout
        Me.grxAlbaranCompraPendiente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxAlbaranCompraPendiente.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxAlbaranCompraPendiente.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxAlbaranCompraPendiente.EntityName = "AlbaranCompraLinea"
        Me.grxAlbaranCompraPendiente.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxAlbaranCompraPendiente.Location = New System.Drawing.Point(3, 17)
        Me.grxAlbaranCompraPendiente.Name = "grxAlbaranCompraPendiente"
        Me.grxAlbaranCompraPendiente.PrimaryDataFields = "IDArticulo"
        Me.grxAlbaranCompraPendiente.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranCompraPendiente.SecondaryDataFields = "IDArticulo"
        Me.grxAlbaranCompraPendiente.Size = New System.Drawing.Size(704, 100)
        Me.grxAlbaranCompraPendiente.TabIndex = 6
        Me.grxAlbaranCompraPendiente.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.grxAlbaranCompraPendiente.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxAlbaranCompraPendiente.ViewName = "vFrmMntoDispAlbaranCompraPendiente"
        '
        'TabPageEvolDisp
        '
        Me.TabPageEvolDisp.Controls.Add(Me.grxEvolucionDisp)
        Me.TabPageEvolDisp.Key = "edisp"
        Me.TabPageEvolDisp.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEvolDisp.Name = "TabPageEvolDisp"
        Me.TabPageEvolDisp.Size = New System.Drawing.Size(710, 279)
        Me.TabPageEvolDisp.TabStop = True
        Me.TabPageEvolDisp.Tag = "EvolDisp"
        Me.TabPageEvolDisp.Text = "Evolución Disp."
        Me.TabPageEvolDisp.Visible = False
        '
        'grxEvolucionDisp
        '
        Me.grxEvolucionDisp.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxEvolucionDisp.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxEvolucionDisp.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxEvolucionDisp.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.SingleCell
        grxEvolucionDisp_DesignTimeLayout.LayoutString = resources.GetString("grxEvolucionDisp_DesignTimeLayout.LayoutString")
        Me.grxEvolucionDisp.DesignTimeLayout = grxEvolucionDisp_DesignTimeLayout
        Me.grxEvolucionDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxEvolucionDisp.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxEvolucionDisp.EntityName = Nothing
        Me.grxEvolucionDisp.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxEvolucionDisp.Location = New System.Drawing.Point(0, 0)
        Me.grxEvolucionDisp.Name = "grxEvolucionDisp"
        Me.grxEvolucionDisp.PrimaryDataFields = Nothing
        Me.grxEvolucionDisp.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxEvolucionDisp.SecondaryDataFields = Nothing
        Me.grxEvolucionDisp.Size = New System.Drawing.Size(710, 279)
        Me.grxEvolucionDisp.TabIndex = 14
        Me.grxEvolucionDisp.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxEvolucionDisp.ViewName = Nothing
        '
        'TabPageDispKit
        '
        Me.TabPageDispKit.Controls.Add(Me.grxDispKitVenta)
        Me.TabPageDispKit.Key = "dmk"
        Me.TabPageDispKit.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDispKit.Name = "TabPageDispKit"
        Me.TabPageDispKit.Size = New System.Drawing.Size(710, 279)
        Me.TabPageDispKit.TabStop = True
        Me.TabPageDispKit.Text = "Disp. Mat. Kit"
        Me.TabPageDispKit.Visible = False
        '
        'grxDispKitVenta
        '
        Me.grxDispKitVenta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDispKitVenta.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDispKitVenta.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxDispKitVenta_DesignTimeLayout.LayoutString = resources.GetString("grxDispKitVenta_DesignTimeLayout.LayoutString")
        Me.grxDispKitVenta.DesignTimeLayout = grxDispKitVenta_DesignTimeLayout
        Me.grxDispKitVenta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxDispKitVenta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxDispKitVenta.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxDispKitVenta.EntityName = "Estructura"
        Me.grxDispKitVenta.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxDispKitVenta.Location = New System.Drawing.Point(0, 0)
        Me.grxDispKitVenta.Name = "grxDispKitVenta"
        Me.grxDispKitVenta.PrimaryDataFields = "IDArticulo"
        Me.grxDispKitVenta.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDispKitVenta.SecondaryDataFields = "IDArticulo"
        Me.grxDispKitVenta.Size = New System.Drawing.Size(710, 279)
        Me.grxDispKitVenta.TabIndex = 47
        Me.grxDispKitVenta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxDispKitVenta.ViewName = Nothing
        '
        'TabPageDispMP
        '
        Me.TabPageDispMP.Controls.Add(Me.grxDispMP)
        Me.TabPageDispMP.Key = "dmp"
        Me.TabPageDispMP.Location = New System.Drawing.Point(1, 21)
        Me.TabPageDispMP.Name = "TabPageDispMP"
        Me.TabPageDispMP.Size = New System.Drawing.Size(710, 279)
        Me.TabPageDispMP.TabStop = True
        Me.TabPageDispMP.Text = "Disp. de Materias Primas"
        Me.TabPageDispMP.Visible = False
        '
        'grxDispMP
        '
        Me.grxDispMP.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDispMP.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDispMP.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxDispMP_DesignTimeLayout.LayoutString = resources.GetString("grxDispMP_DesignTimeLayout.LayoutString")
        Me.grxDispMP.DesignTimeLayout = grxDispMP_DesignTimeLayout
        Me.grxDispMP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxDispMP.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxDispMP.EntityName = Nothing
        Me.grxDispMP.Location = New System.Drawing.Point(0, 0)
        Me.grxDispMP.Name = "grxDispMP"
        Me.grxDispMP.PrimaryDataFields = Nothing
        Me.grxDispMP.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxDispMP.SecondaryDataFields = Nothing
        Me.grxDispMP.Size = New System.Drawing.Size(710, 279)
        Me.grxDispMP.TabIndex = 8
        Me.grxDispMP.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxDispMP.ViewName = Nothing
        '
        'TabPagePCMP
        '
        Me.TabPagePCMP.Controls.Add(Me.grxPCMP)
        Me.TabPagePCMP.Key = "pcmp"
        Me.TabPagePCMP.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePCMP.Name = "TabPagePCMP"
        Me.TabPagePCMP.Size = New System.Drawing.Size(710, 279)
        Me.TabPagePCMP.TabStop = True
        Me.TabPagePCMP.Text = "Pedidos Compra M.P."
        Me.TabPagePCMP.Visible = False
        '
        'grxPCMP
        '
        Me.grxPCMP.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPCMP.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPCMP.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxPCMP_DesignTimeLayout.LayoutString = resources.GetString("grxPCMP_DesignTimeLayout.LayoutString")
        Me.grxPCMP.DesignTimeLayout = grxPCMP_DesignTimeLayout
        Me.grxPCMP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxPCMP.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxPCMP.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxPCMP.EntityName = ""
        Me.grxPCMP.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grxPCMP.Location = New System.Drawing.Point(0, 0)
        Me.grxPCMP.Name = "grxPCMP"
        Me.grxPCMP.PrimaryDataFields = Nothing
        Me.grxPCMP.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxPCMP.SecondaryDataFields = Nothing
        Me.grxPCMP.Size = New System.Drawing.Size(710, 279)
        Me.grxPCMP.TabIndex = 10
        Me.grxPCMP.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxPCMP.ViewName = ""
        '
        'TabPageSeries
        '
        Me.TabPageSeries.Controls.Add(Me.grxSeries)
        Me.TabPageSeries.Key = "series"
        Me.TabPageSeries.Location = New System.Drawing.Point(1, 22)
        Me.TabPageSeries.Name = "TabPageSeries"
        Me.TabPageSeries.Size = New System.Drawing.Size(710, 251)
        Me.TabPageSeries.TabStop = True
        Me.TabPageSeries.Text = "Disp. Núm. Serie"
        Me.TabPageSeries.Visible = False
        '
        'grxSeries
        '
        Me.grxSeries.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxSeries.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxSeries.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxSeries_DesignTimeLayout.LayoutString = resources.GetString("grxSeries_DesignTimeLayout.LayoutString")
        Me.grxSeries.DesignTimeLayout = grxSeries_DesignTimeLayout
        Me.grxSeries.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxSeries.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grxSeries.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxSeries.EntityName = "ArticuloNserie"
        Me.grxSeries.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grxSeries.Location = New System.Drawing.Point(0, 0)
        Me.grxSeries.Name = "grxSeries"
        Me.grxSeries.PrimaryDataFields = "IDArticulo"
        Me.grxSeries.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxSeries.SecondaryDataFields = "IDArticulo"
        Me.grxSeries.Size = New System.Drawing.Size(710, 251)
        Me.grxSeries.TabIndex = 43
        Me.grxSeries.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxSeries.ViewName = "VFrmMntoDisponibilidadNSerie"
        '
        'TabPageLotes
        '
        Me.TabPageLotes.Controls.Add(Me.grxLotes)
        Me.TabPageLotes.Key = "lotes"
        Me.TabPageLotes.Location = New System.Drawing.Point(1, 21)
        Me.TabPageLotes.Name = "TabPageLotes"
        Me.TabPageLotes.Size = New System.Drawing.Size(710, 279)
        Me.TabPageLotes.TabStop = True
        Me.TabPageLotes.Text = "Disp. de Lotes"
        Me.TabPageLotes.Visible = False
        '
        'grxLotes
        '
        Me.grxLotes.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxLotes.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxLotes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxLotes_DesignTimeLayout.LayoutString = resources.GetString("grxLotes_DesignTimeLayout.LayoutString")
        Me.grxLotes.DesignTimeLayout = grxLotes_DesignTimeLayout
        Me.grxLotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxLotes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxLotes.EntityName = "ArticuloAlmacenLote"
        Me.grxLotes.KeyField = "IDArticulo"
        Me.grxLotes.Location = New System.Drawing.Point(0, 0)
        Me.grxLotes.Name = "grxLotes"
        Me.grxLotes.PrimaryDataFields = "IDArticulo"
        Me.grxLotes.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxLotes.SecondaryDataFields = "IDArticulo"
        Me.grxLotes.Size = New System.Drawing.Size(710, 279)
        Me.grxLotes.TabIndex = 45
        Me.grxLotes.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxLotes.ViewName = "VFrmMntoDisponibilidadLotes"
        '
        'TabPageAlbServidos
        '
        Me.TabPageAlbServidos.Controls.Add(Me.grxAlbaranesServidos)
        Me.TabPageAlbServidos.Key = "as"
        Me.TabPageAlbServidos.Location = New System.Drawing.Point(1, 60)
        Me.TabPageAlbServidos.Name = "TabPageAlbServidos"
        Me.TabPageAlbServidos.Size = New System.Drawing.Size(710, 245)
        Me.TabPageAlbServidos.TabStop = True
        Me.TabPageAlbServidos.TabVisible = False
        Me.TabPageAlbServidos.Text = "Albaranes servidos"
        Me.TabPageAlbServidos.Visible = False
        '
        'grxAlbaranesServidos
        '
        Me.grxAlbaranesServidos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranesServidos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranesServidos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        grxAlbaranesServidos_DesignTimeLayout.LayoutString = resources.GetString("grxAlbaranesServidos_DesignTimeLayout.LayoutString")
        Me.grxAlbaranesServidos.DesignTimeLayout = grxAlbaranesServidos_DesignTimeLayout
        Me.grxAlbaranesServidos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grxAlbaranesServidos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        Me.grxAlbaranesServidos.EntityName = ""
        Me.grxAlbaranesServidos.Location = New System.Drawing.Point(0, 0)
        Me.grxAlbaranesServidos.Name = "grxAlbaranesServidos"
        Me.grxAlbaranesServidos.PrimaryDataFields = Nothing
        Me.grxAlbaranesServidos.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.grxAlbaranesServidos.SecondaryDataFields = Nothing
        Me.grxAlbaranesServidos.Size = New System.Drawing.Size(710, 245)
        Me.grxAlbaranesServidos.TabIndex = 12
        Me.grxAlbaranesServidos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grxAlbaranesServidos.ViewName = ""
        '
        'MntoDisponibilidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 446)
        Me.EntityName = "Articulo"
        Me.Name = "MntoDisponibilidad"
        Me.NavigationFields = "IDArticulo"
        Me.ViewName = "tbMaestroArticulo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.topPanel.ResumeLayout(False)
        Me.topPanel.PerformLayout()
        CType(Me.cboAlmacen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabConsultas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabConsultas.ResumeLayout(False)
        Me.TabPageStockActual.ResumeLayout(False)
        CType(Me.grxStockActual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePedPendServir.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        CType(Me.grxPedidoCompraPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPedidoVenta.ResumeLayout(False)
        CType(Me.grxPedidoVentaPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOFCurso.ResumeLayout(False)
        Me.fraOFPendienteConsumir.ResumeLayout(False)
        CType(Me.grxConsumosOf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOFPendienteFabricar.ResumeLayout(False)
        CType(Me.grxEntradasOf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAlbaranesPendientes.ResumeLayout(False)
        Me.fraAlbaranVenta.ResumeLayout(False)
        CType(Me.grxAlbaranVentaPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAlbaranCompra.ResumeLayout(False)
        CType(Me.grxAlbaranCompraPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEvolDisp.ResumeLayout(False)
        CType(Me.grxEvolucionDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDispKit.ResumeLayout(False)
        CType(Me.grxDispKitVenta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDispMP.ResumeLayout(False)
        CType(Me.grxDispMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePCMP.ResumeLayout(False)
        CType(Me.grxPCMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSeries.ResumeLayout(False)
        CType(Me.grxSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageLotes.ResumeLayout(False)
        CType(Me.grxLotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAlbServidos.ResumeLayout(False)
        CType(Me.grxAlbaranesServidos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
