<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CISubcontratacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer 
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer 
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblIdAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticuloPorLotes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbEstadoPedido As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstadoPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIdOrdenLineaDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblIdOrdenLineaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIdOrdenLineaHasta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbArticuloPorLotes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstadoPedidoDist As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advOF As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOF As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbTipoLineaCompra As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoLineaCompra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbEstadoPedidoDist As Cyrinex.Expertis.Engine.UI.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbEstadoPedido_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISubcontratacion))
        Dim cbArticuloPorLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbEstadoPedidoDist_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbTipoLineaCompra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cbEstadoPedido = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.advPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIdProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIdOrdenLineaDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblIdOrdenLineaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIdOrdenLineaHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbEstadoPedidoDist = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoPedidoDist = New Cyrinex.Expertis.Engine.UI.Label
        Me.advOF = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOF = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbTipoLineaCompra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoLineaCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.advOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbEstadoPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbArticuloPorLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEstadoPedidoDist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTipoLineaCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblEstadoPedido)
        Me.FilterPanel.Controls.Add(Me.lblPendiente)
        Me.FilterPanel.Controls.Add(Me.lblIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblIdOrdenLineaDesde)
        Me.FilterPanel.Controls.Add(Me.lblArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.lblEstadoPedidoDist)
        Me.FilterPanel.Controls.Add(Me.lblOF)
        Me.FilterPanel.Controls.Add(Me.lblTipoLineaCompra)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.cbEstadoPedido)
        Me.FilterPanel.Controls.Add(Me.txtPendiente)
        Me.FilterPanel.Controls.Add(Me.advIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.advPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.advPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.advIdArticulo)
        Me.FilterPanel.Controls.Add(Me.advIdProveedor)
        Me.FilterPanel.Controls.Add(Me.cFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cFechaDesde)
        Me.FilterPanel.Controls.Add(Me.txtIdOrdenLineaDesde)
        Me.FilterPanel.Controls.Add(Me.txtIdOrdenLineaHasta)
        Me.FilterPanel.Controls.Add(Me.cbArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.cbEstadoPedidoDist)
        Me.FilterPanel.Controls.Add(Me.advOF)
        Me.FilterPanel.Controls.Add(Me.cbTipoLineaCompra)
        Me.FilterPanel.Controls.Add(Me.advOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(760, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(760, 213)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EntityName = "PedidoCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(760, 213)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmCISubcontratacion"
        '
        'UiCommandManager1
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(760, 341)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(760, 341)
        '
        'cbEstadoPedido
        '
        cbEstadoPedido_DesignTimeLayout.LayoutString = resources.GetString("cbEstadoPedido_DesignTimeLayout.LayoutString")
        Me.cbEstadoPedido.DesignTimeLayout = cbEstadoPedido_DesignTimeLayout
        Me.cbEstadoPedido.DisabledBackColor = System.Drawing.Color.White
        Me.cbEstadoPedido.Location = New System.Drawing.Point(344, 24)
        Me.cbEstadoPedido.Name = "cbEstadoPedido"
        Me.cbEstadoPedido.SelectedIndex = -1
        Me.cbEstadoPedido.SelectedItem = Nothing
        Me.cbEstadoPedido.Size = New System.Drawing.Size(96, 21)
        Me.cbEstadoPedido.TabIndex = 4
        '
        'lblEstadoPedido
        '
        Me.lblEstadoPedido.Location = New System.Drawing.Point(240, 24)
        Me.lblEstadoPedido.Name = "lblEstadoPedido"
        Me.lblEstadoPedido.Size = New System.Drawing.Size(100, 13)
        Me.lblEstadoPedido.TabIndex = 0
        Me.lblEstadoPedido.Tag = "IdRec=9614;"
        Me.lblEstadoPedido.Text = "Estado Pedido ="
        '
        'txtPendiente
        '
        Me.txtPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPendiente.Location = New System.Drawing.Point(664, 72)
        Me.txtPendiente.Name = "txtPendiente"
        Me.txtPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Zero
        Me.txtPendiente.Size = New System.Drawing.Size(88, 21)
        Me.txtPendiente.TabIndex = 14
        '
        'lblPendiente
        '
        Me.lblPendiente.Location = New System.Drawing.Point(584, 72)
        Me.lblPendiente.Name = "lblPendiente"
        Me.lblPendiente.Size = New System.Drawing.Size(76, 13)
        Me.lblPendiente.TabIndex = 2
        Me.lblPendiente.Tag = "IdRec=5379;"
        Me.lblPendiente.Text = "Pendiente >"
        '
        'advIdAlmacen
        '
        Me.advIdAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.advIdAlmacen.EntityName = "Almacen"
        Me.advIdAlmacen.Location = New System.Drawing.Point(120, 72)
        Me.advIdAlmacen.Name = "advIdAlmacen"
        Me.advIdAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.advIdAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advIdAlmacen.Size = New System.Drawing.Size(104, 23)
        Me.advIdAlmacen.TabIndex = 2
        Me.advIdAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblIdAlmacen
        '
        Me.lblIdAlmacen.Location = New System.Drawing.Point(8, 72)
        Me.lblIdAlmacen.Name = "lblIdAlmacen"
        Me.lblIdAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblIdAlmacen.TabIndex = 15
        Me.lblIdAlmacen.Tag = "IdRec=4408;"
        Me.lblIdAlmacen.Text = "Almacén"
        '
        'advPedidoHasta
        '
        Me.advPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advPedidoHasta.EntityName = "PedidoCompraCabecera"
        Me.advPedidoHasta.Location = New System.Drawing.Point(480, 48)
        Me.advPedidoHasta.Name = "advPedidoHasta"
        Me.advPedidoHasta.PrimaryDataFields = "IDPedido"
        Me.advPedidoHasta.SecondaryDataFields = "NPedido"
        Me.advPedidoHasta.Size = New System.Drawing.Size(96, 23)
        Me.advPedidoHasta.TabIndex = 7
        Me.advPedidoHasta.ViewName = "tbPedidoCompraCabecera"
        '
        'advPedidoDesde
        '
        Me.advPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advPedidoDesde.EntityName = "PedidoCompraCabecera"
        Me.advPedidoDesde.Location = New System.Drawing.Point(344, 48)
        Me.advPedidoDesde.Name = "advPedidoDesde"
        Me.advPedidoDesde.PrimaryDataFields = "IDPedido"
        Me.advPedidoDesde.SecondaryDataFields = "NPedido"
        Me.advPedidoDesde.Size = New System.Drawing.Size(96, 23)
        Me.advPedidoDesde.TabIndex = 6
        Me.advPedidoDesde.ViewName = "tbPedidoCompraCabecera"
        '
        'lblPedidoDesde
        '
        Me.lblPedidoDesde.Location = New System.Drawing.Point(240, 48)
        Me.lblPedidoDesde.Name = "lblPedidoDesde"
        Me.lblPedidoDesde.Size = New System.Drawing.Size(67, 13)
        Me.lblPedidoDesde.TabIndex = 18
        Me.lblPedidoDesde.Text = "Pedido >="
        '
        'advIdArticulo
        '
        Me.advIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIdArticulo.EntityName = "Articulo"
        Me.advIdArticulo.Location = New System.Drawing.Point(120, 48)
        Me.advIdArticulo.Name = "advIdArticulo"
        Me.advIdArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIdArticulo.Size = New System.Drawing.Size(104, 23)
        Me.advIdArticulo.TabIndex = 1
        Me.advIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblIdArticulo
        '
        Me.lblIdArticulo.Location = New System.Drawing.Point(8, 48)
        Me.lblIdArticulo.Name = "lblIdArticulo"
        Me.lblIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblIdArticulo.TabIndex = 20
        Me.lblIdArticulo.Tag = "IdRec=4430;"
        Me.lblIdArticulo.Text = "Artículo"
        '
        'advIdProveedor
        '
        Me.advIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIdProveedor.EntityName = "Proveedor"
        Me.advIdProveedor.Location = New System.Drawing.Point(120, 24)
        Me.advIdProveedor.Name = "advIdProveedor"
        Me.advIdProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIdProveedor.Size = New System.Drawing.Size(104, 23)
        Me.advIdProveedor.TabIndex = 0
        Me.advIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblIdProveedor
        '
        Me.lblIdProveedor.Location = New System.Drawing.Point(8, 24)
        Me.lblIdProveedor.Name = "lblIdProveedor"
        Me.lblIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblIdProveedor.TabIndex = 22
        Me.lblIdProveedor.Tag = "IdRec=4352;"
        Me.lblIdProveedor.Text = "Proveedor"
        '
        'cFechaHasta
        '
        Me.cFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaHasta.Location = New System.Drawing.Point(480, 72)
        Me.cFechaHasta.Name = "cFechaHasta"
        Me.cFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.cFechaHasta.TabIndex = 9
        '
        'cFechaDesde
        '
        Me.cFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cFechaDesde.Location = New System.Drawing.Point(344, 72)
        Me.cFechaDesde.Name = "cFechaDesde"
        Me.cFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.cFechaDesde.TabIndex = 8
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(240, 72)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaDesde.TabIndex = 24
        Me.lblFechaDesde.Text = "Fecha >="
        '
        'txtIdOrdenLineaDesde
        '
        Me.txtIdOrdenLineaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdOrdenLineaDesde.Location = New System.Drawing.Point(344, 96)
        Me.txtIdOrdenLineaDesde.Name = "txtIdOrdenLineaDesde"
        Me.txtIdOrdenLineaDesde.Size = New System.Drawing.Size(96, 21)
        Me.txtIdOrdenLineaDesde.TabIndex = 10
        '
        'lblIdOrdenLineaDesde
        '
        Me.lblIdOrdenLineaDesde.Location = New System.Drawing.Point(240, 96)
        Me.lblIdOrdenLineaDesde.Name = "lblIdOrdenLineaDesde"
        Me.lblIdOrdenLineaDesde.Size = New System.Drawing.Size(98, 13)
        Me.lblIdOrdenLineaDesde.TabIndex = 25
        Me.lblIdOrdenLineaDesde.Text = "Orden Línea >="
        '
        'txtIdOrdenLineaHasta
        '
        Me.txtIdOrdenLineaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdOrdenLineaHasta.Location = New System.Drawing.Point(480, 96)
        Me.txtIdOrdenLineaHasta.Name = "txtIdOrdenLineaHasta"
        Me.txtIdOrdenLineaHasta.Size = New System.Drawing.Size(96, 21)
        Me.txtIdOrdenLineaHasta.TabIndex = 11
        '
        'cbArticuloPorLotes
        '
        cbArticuloPorLotes_DesignTimeLayout.LayoutString = resources.GetString("cbArticuloPorLotes_DesignTimeLayout.LayoutString")
        Me.cbArticuloPorLotes.DesignTimeLayout = cbArticuloPorLotes_DesignTimeLayout
        Me.cbArticuloPorLotes.DisabledBackColor = System.Drawing.Color.White
        Me.cbArticuloPorLotes.Location = New System.Drawing.Point(120, 96)
        Me.cbArticuloPorLotes.Name = "cbArticuloPorLotes"
        Me.cbArticuloPorLotes.SelectedIndex = -1
        Me.cbArticuloPorLotes.SelectedItem = Nothing
        Me.cbArticuloPorLotes.Size = New System.Drawing.Size(104, 21)
        Me.cbArticuloPorLotes.TabIndex = 3
        '
        'lblArticuloPorLotes
        '
        Me.lblArticuloPorLotes.Location = New System.Drawing.Point(8, 96)
        Me.lblArticuloPorLotes.Name = "lblArticuloPorLotes"
        Me.lblArticuloPorLotes.Size = New System.Drawing.Size(107, 13)
        Me.lblArticuloPorLotes.TabIndex = 26
        Me.lblArticuloPorLotes.Tag = "IdRec=9613;"
        Me.lblArticuloPorLotes.Text = "Gestión por Lotes"
        '
        'cbEstadoPedidoDist
        '
        cbEstadoPedidoDist_DesignTimeLayout.LayoutString = resources.GetString("cbEstadoPedidoDist_DesignTimeLayout.LayoutString")
        Me.cbEstadoPedidoDist.DesignTimeLayout = cbEstadoPedidoDist_DesignTimeLayout
        Me.cbEstadoPedidoDist.DisabledBackColor = System.Drawing.Color.White
        Me.cbEstadoPedidoDist.Location = New System.Drawing.Point(480, 24)
        Me.cbEstadoPedidoDist.Name = "cbEstadoPedidoDist"
        Me.cbEstadoPedidoDist.SelectedIndex = -1
        Me.cbEstadoPedidoDist.SelectedItem = Nothing
        Me.cbEstadoPedidoDist.Size = New System.Drawing.Size(96, 21)
        Me.cbEstadoPedidoDist.TabIndex = 5
        '
        'lblEstadoPedidoDist
        '
        Me.lblEstadoPedidoDist.Location = New System.Drawing.Point(448, 24)
        Me.lblEstadoPedidoDist.Name = "lblEstadoPedidoDist"
        Me.lblEstadoPedidoDist.Size = New System.Drawing.Size(25, 13)
        Me.lblEstadoPedidoDist.TabIndex = 27
        Me.lblEstadoPedidoDist.Tag = "IdRec=8926;"
        Me.lblEstadoPedidoDist.Text = "<>"
        '
        'advOF
        '
        Me.advOF.DisabledBackColor = System.Drawing.Color.White
        Me.advOF.EntityName = "OrdenFabricacion"
        Me.advOF.Location = New System.Drawing.Point(664, 96)
        Me.advOF.Name = "advOF"
        Me.advOF.PrimaryDataFields = "NOrden"
        Me.advOF.SecondaryDataFields = "NOrden"
        Me.advOF.Size = New System.Drawing.Size(88, 23)
        Me.advOF.TabIndex = 15
        Me.advOF.ViewName = "tbOrdenFabricacion"
        '
        'lblOF
        '
        Me.lblOF.Location = New System.Drawing.Point(584, 96)
        Me.lblOF.Name = "lblOF"
        Me.lblOF.Size = New System.Drawing.Size(60, 13)
        Me.lblOF.TabIndex = 28
        Me.lblOF.Text = "Nº Orden"
        '
        'cbTipoLineaCompra
        '
        cbTipoLineaCompra_DesignTimeLayout.LayoutString = resources.GetString("cbTipoLineaCompra_DesignTimeLayout.LayoutString")
        Me.cbTipoLineaCompra.DesignTimeLayout = cbTipoLineaCompra_DesignTimeLayout
        Me.cbTipoLineaCompra.DisabledBackColor = System.Drawing.Color.White
        Me.cbTipoLineaCompra.Location = New System.Drawing.Point(664, 48)
        Me.cbTipoLineaCompra.Name = "cbTipoLineaCompra"
        Me.cbTipoLineaCompra.SelectedIndex = -1
        Me.cbTipoLineaCompra.SelectedItem = Nothing
        Me.cbTipoLineaCompra.Size = New System.Drawing.Size(88, 21)
        Me.cbTipoLineaCompra.TabIndex = 13
        '
        'lblTipoLineaCompra
        '
        Me.lblTipoLineaCompra.Location = New System.Drawing.Point(584, 48)
        Me.lblTipoLineaCompra.Name = "lblTipoLineaCompra"
        Me.lblTipoLineaCompra.Size = New System.Drawing.Size(65, 13)
        Me.lblTipoLineaCompra.TabIndex = 30
        Me.lblTipoLineaCompra.Text = "Tipo Línea"
        '
        'advOperario
        '
        Me.advOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advOperario.EntityName = "Operario"
        Me.advOperario.Location = New System.Drawing.Point(664, 24)
        Me.advOperario.Name = "advOperario"
        Me.advOperario.PrimaryDataFields = "IDOperario"
        Me.advOperario.SecondaryDataFields = "IDOperario"
        Me.advOperario.Size = New System.Drawing.Size(88, 23)
        Me.advOperario.TabIndex = 12
        Me.advOperario.ViewName = "tbMaestroOperario"
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(584, 24)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 31
        Me.lblOperario.Text = "Operario"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(448, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Tag = "IdRec=8926;"
        Me.Label1.Text = "<="
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(448, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Tag = "IdRec=8926;"
        Me.Label2.Text = "<="
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(448, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Tag = "IdRec=8926;"
        Me.Label3.Text = "<="
        '
        'CISubcontratacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 429)
        Me.EntityName = "PedidoCompraLinea"
        Me.Name = "CISubcontratacion"
        Me.ViewName = "VFrmCISubcontratacion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbEstadoPedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbArticuloPorLotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEstadoPedidoDist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTipoLineaCompra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
