Partial Class MntoRecepcionPedidos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxNSerie_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoRecepcionPedidos))
        Dim cbxEstadoPedido_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxArticuloPorLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstadoPedidoDist_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoLineaCompra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoCompra_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.cbxNSerie = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblNserie = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstadoPedido = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPedidoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOrdenLineaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIdOrdenLineaHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblOrdenLineaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstadoPedidoDist = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoPedidoDist = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDOF = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOF = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoLineaCompra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoLineaCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoCompra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtIdOrdenLineaDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTipoCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxNSerie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstadoPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxArticuloPorLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstadoPedidoDist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoLineaCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoCompra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvCentroGestion)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblTipoCompra)
        Me.FilterPanel.Controls.Add(Me.lblNserie)
        Me.FilterPanel.Controls.Add(Me.lblEstadoPedido)
        Me.FilterPanel.Controls.Add(Me.lblPendiente)
        Me.FilterPanel.Controls.Add(Me.lblAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblOrdenLineaDesde)
        Me.FilterPanel.Controls.Add(Me.lblOrdenLineaHasta)
        Me.FilterPanel.Controls.Add(Me.lblObra)
        Me.FilterPanel.Controls.Add(Me.lblArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.lblEstadoPedidoDist)
        Me.FilterPanel.Controls.Add(Me.lblOF)
        Me.FilterPanel.Controls.Add(Me.lblTipoLineaCompra)
        Me.FilterPanel.Controls.Add(Me.txtPendiente)
        Me.FilterPanel.Controls.Add(Me.txtIdOrdenLineaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxNSerie)
        Me.FilterPanel.Controls.Add(Me.cbxEstadoPedido)
        Me.FilterPanel.Controls.Add(Me.AdvIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.AdvIDPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.AdvIDPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvIDProveedor)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.txtIdOrdenLineaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvIDObra)
        Me.FilterPanel.Controls.Add(Me.cbxArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.cbxEstadoPedidoDist)
        Me.FilterPanel.Controls.Add(Me.AdvIDOF)
        Me.FilterPanel.Controls.Add(Me.cbxTipoLineaCompra)
        Me.FilterPanel.Controls.Add(Me.cbxTipoCompra)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 213)
        Me.FilterPanel.Size = New System.Drawing.Size(712, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(712, 213)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "Pendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadxFactor", "Cantidad UD.", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "PendienteConFactor"), New Cyrinex.Expertis.Engine.UI.CheckField("FechaEntregaModificado", "Fecha Entrega", Cyrinex.Expertis.Engine.UI.CheckFieldType.DateTime, "FechaEntregaModificadoPedido"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Ud 2", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QPendiente2")})
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "PedidoCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaPedido"
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Size = New System.Drawing.Size(712, 173)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmMntoRecepcionPedidos"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(712, 365)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(712, 365)
        '
        'cbxNSerie
        '
        Me.cbxNSerie.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxNSerie_DesignTimeLayout.LayoutString = resources.GetString("cbxNSerie_DesignTimeLayout.LayoutString")
        Me.cbxNSerie.DesignTimeLayout = cbxNSerie_DesignTimeLayout
        Me.cbxNSerie.DisabledBackColor = System.Drawing.Color.White
        Me.cbxNSerie.Location = New System.Drawing.Point(296, 24)
        Me.cbxNSerie.Name = "cbxNSerie"
        Me.cbxNSerie.SelectedIndex = -1
        Me.cbxNSerie.SelectedItem = Nothing
        Me.cbxNSerie.Size = New System.Drawing.Size(88, 21)
        Me.cbxNSerie.TabIndex = 5
        '
        'lblNserie
        '
        Me.lblNserie.Location = New System.Drawing.Point(184, 24)
        Me.lblNserie.Name = "lblNserie"
        Me.lblNserie.Size = New System.Drawing.Size(55, 13)
        Me.lblNserie.TabIndex = 24
        Me.lblNserie.Text = "Nº Serie"
        '
        'cbxEstadoPedido
        '
        cbxEstadoPedido_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoPedido_DesignTimeLayout.LayoutString")
        Me.cbxEstadoPedido.DesignTimeLayout = cbxEstadoPedido_DesignTimeLayout
        Me.cbxEstadoPedido.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstadoPedido.Location = New System.Drawing.Point(296, 120)
        Me.cbxEstadoPedido.Name = "cbxEstadoPedido"
        Me.cbxEstadoPedido.SelectedIndex = -1
        Me.cbxEstadoPedido.SelectedItem = Nothing
        Me.cbxEstadoPedido.Size = New System.Drawing.Size(88, 21)
        Me.cbxEstadoPedido.TabIndex = 12
        '
        'lblEstadoPedido
        '
        Me.lblEstadoPedido.Location = New System.Drawing.Point(184, 120)
        Me.lblEstadoPedido.Name = "lblEstadoPedido"
        Me.lblEstadoPedido.Size = New System.Drawing.Size(100, 13)
        Me.lblEstadoPedido.TabIndex = 25
        Me.lblEstadoPedido.Text = "Estado Pedido ="
        '
        'lblPendiente
        '
        Me.lblPendiente.Location = New System.Drawing.Point(528, 96)
        Me.lblPendiente.Name = "lblPendiente"
        Me.lblPendiente.Size = New System.Drawing.Size(76, 13)
        Me.lblPendiente.TabIndex = 26
        Me.lblPendiente.Text = "Pendiente >"
        '
        'AdvIDAlmacen
        '
        Me.AdvIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDAlmacen.EntityName = "Almacen"
        Me.AdvIDAlmacen.Location = New System.Drawing.Point(80, 72)
        Me.AdvIDAlmacen.Name = "AdvIDAlmacen"
        Me.AdvIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvIDAlmacen.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDAlmacen.TabIndex = 2
        '
        'lblAlmacen
        '
        Me.lblAlmacen.Location = New System.Drawing.Point(7, 72)
        Me.lblAlmacen.Name = "lblAlmacen"
        Me.lblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblAlmacen.TabIndex = 27
        Me.lblAlmacen.Text = "Almacén"
        '
        'AdvIDPedidoHasta
        '
        Me.AdvIDPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPedidoHasta.DisplayField = "NPedido"
        Me.AdvIDPedidoHasta.EntityName = "PedidoCompraCabecera"
        Me.AdvIDPedidoHasta.Location = New System.Drawing.Point(424, 48)
        Me.AdvIDPedidoHasta.Name = "AdvIDPedidoHasta"
        Me.AdvIDPedidoHasta.SecondaryDataFields = "IDPedido"
        Me.AdvIDPedidoHasta.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDPedidoHasta.TabIndex = 7
        '
        'lblPedidoHasta
        '
        Me.lblPedidoHasta.Location = New System.Drawing.Point(392, 48)
        Me.lblPedidoHasta.Name = "lblPedidoHasta"
        Me.lblPedidoHasta.Size = New System.Drawing.Size(25, 13)
        Me.lblPedidoHasta.TabIndex = 29
        Me.lblPedidoHasta.Text = "<="
        '
        'AdvIDPedidoDesde
        '
        Me.AdvIDPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDPedidoDesde.DisplayField = "NPedido"
        Me.AdvIDPedidoDesde.EntityName = "PedidoCompraCabecera"
        Me.AdvIDPedidoDesde.Location = New System.Drawing.Point(296, 48)
        Me.AdvIDPedidoDesde.Name = "AdvIDPedidoDesde"
        Me.AdvIDPedidoDesde.SecondaryDataFields = "IDPedido"
        Me.AdvIDPedidoDesde.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDPedidoDesde.TabIndex = 6
        '
        'lblPedidoDesde
        '
        Me.lblPedidoDesde.Location = New System.Drawing.Point(184, 48)
        Me.lblPedidoDesde.Name = "lblPedidoDesde"
        Me.lblPedidoDesde.Size = New System.Drawing.Size(67, 13)
        Me.lblPedidoDesde.TabIndex = 31
        Me.lblPedidoDesde.Text = "Pedido >="
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(80, 48)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDArticulo.TabIndex = 1
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(7, 48)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 33
        Me.lblArticulo.Text = "Artículo"
        '
        'AdvIDProveedor
        '
        Me.AdvIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDProveedor.EntityName = "Proveedor"
        Me.AdvIDProveedor.Location = New System.Drawing.Point(80, 24)
        Me.AdvIDProveedor.Name = "AdvIDProveedor"
        Me.AdvIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvIDProveedor.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDProveedor.TabIndex = 0
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(7, 24)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 35
        Me.lblProveedor.Text = "Proveedor"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(424, 72)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaHasta.TabIndex = 9
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(392, 72)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(25, 13)
        Me.lblFechaHasta.TabIndex = 37
        Me.lblFechaHasta.Text = "<="
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(296, 72)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.cbxFechaDesde.TabIndex = 8
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(184, 72)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaDesde.TabIndex = 38
        Me.lblFechaDesde.Text = "Fecha >="
        '
        'lblOrdenLineaDesde
        '
        Me.lblOrdenLineaDesde.Location = New System.Drawing.Point(184, 96)
        Me.lblOrdenLineaDesde.Name = "lblOrdenLineaDesde"
        Me.lblOrdenLineaDesde.Size = New System.Drawing.Size(98, 13)
        Me.lblOrdenLineaDesde.TabIndex = 39
        Me.lblOrdenLineaDesde.Text = "Orden Línea >="
        '
        'txtIdOrdenLineaHasta
        '
        Me.txtIdOrdenLineaHasta.DecimalDigits = 0
        Me.txtIdOrdenLineaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdOrdenLineaHasta.Location = New System.Drawing.Point(424, 96)
        Me.txtIdOrdenLineaHasta.Name = "txtIdOrdenLineaHasta"
        Me.txtIdOrdenLineaHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtIdOrdenLineaHasta.Size = New System.Drawing.Size(88, 21)
        Me.txtIdOrdenLineaHasta.TabIndex = 11
        '
        'lblOrdenLineaHasta
        '
        Me.lblOrdenLineaHasta.Location = New System.Drawing.Point(392, 96)
        Me.lblOrdenLineaHasta.Name = "lblOrdenLineaHasta"
        Me.lblOrdenLineaHasta.Size = New System.Drawing.Size(25, 13)
        Me.lblOrdenLineaHasta.TabIndex = 40
        Me.lblOrdenLineaHasta.Text = "<="
        '
        'AdvIDObra
        '
        Me.AdvIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDObra.DisplayField = "NObra"
        Me.AdvIDObra.EntityName = "ObraCabecera"
        Me.AdvIDObra.Location = New System.Drawing.Point(80, 120)
        Me.AdvIDObra.Name = "AdvIDObra"
        Me.AdvIDObra.SecondaryDataFields = "IDObra"
        Me.AdvIDObra.Size = New System.Drawing.Size(96, 23)
        Me.AdvIDObra.TabIndex = 4
        '
        'lblObra
        '
        Me.lblObra.Location = New System.Drawing.Point(7, 120)
        Me.lblObra.Name = "lblObra"
        Me.lblObra.Size = New System.Drawing.Size(35, 13)
        Me.lblObra.TabIndex = 41
        Me.lblObra.Text = "Obra"
        '
        'cbxArticuloPorLotes
        '
        Me.cbxArticuloPorLotes.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxArticuloPorLotes_DesignTimeLayout.LayoutString = resources.GetString("cbxArticuloPorLotes_DesignTimeLayout.LayoutString")
        Me.cbxArticuloPorLotes.DesignTimeLayout = cbxArticuloPorLotes_DesignTimeLayout
        Me.cbxArticuloPorLotes.DisabledBackColor = System.Drawing.Color.White
        Me.cbxArticuloPorLotes.Location = New System.Drawing.Point(80, 96)
        Me.cbxArticuloPorLotes.Name = "cbxArticuloPorLotes"
        Me.cbxArticuloPorLotes.SelectedIndex = -1
        Me.cbxArticuloPorLotes.SelectedItem = Nothing
        Me.cbxArticuloPorLotes.Size = New System.Drawing.Size(96, 21)
        Me.cbxArticuloPorLotes.TabIndex = 3
        '
        'lblArticuloPorLotes
        '
        Me.lblArticuloPorLotes.Location = New System.Drawing.Point(7, 96)
        Me.lblArticuloPorLotes.Name = "lblArticuloPorLotes"
        Me.lblArticuloPorLotes.Size = New System.Drawing.Size(37, 13)
        Me.lblArticuloPorLotes.TabIndex = 43
        Me.lblArticuloPorLotes.Text = "Lotes"
        '
        'cbxEstadoPedidoDist
        '
        cbxEstadoPedidoDist_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoPedidoDist_DesignTimeLayout.LayoutString")
        Me.cbxEstadoPedidoDist.DesignTimeLayout = cbxEstadoPedidoDist_DesignTimeLayout
        Me.cbxEstadoPedidoDist.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstadoPedidoDist.Location = New System.Drawing.Point(424, 120)
        Me.cbxEstadoPedidoDist.Name = "cbxEstadoPedidoDist"
        Me.cbxEstadoPedidoDist.SelectedIndex = -1
        Me.cbxEstadoPedidoDist.SelectedItem = Nothing
        Me.cbxEstadoPedidoDist.Size = New System.Drawing.Size(88, 21)
        Me.cbxEstadoPedidoDist.TabIndex = 13
        '
        'lblEstadoPedidoDist
        '
        Me.lblEstadoPedidoDist.Location = New System.Drawing.Point(392, 120)
        Me.lblEstadoPedidoDist.Name = "lblEstadoPedidoDist"
        Me.lblEstadoPedidoDist.Size = New System.Drawing.Size(25, 13)
        Me.lblEstadoPedidoDist.TabIndex = 44
        Me.lblEstadoPedidoDist.Text = "<>"
        '
        'AdvIDOF
        '
        Me.AdvIDOF.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDOF.DisplayField = "NOrden"
        Me.AdvIDOF.EntityName = "OrdenFabricacion"
        Me.AdvIDOF.Location = New System.Drawing.Point(616, 72)
        Me.AdvIDOF.Name = "AdvIDOF"
        Me.AdvIDOF.SecondaryDataFields = "IDOrden"
        Me.AdvIDOF.Size = New System.Drawing.Size(87, 23)
        Me.AdvIDOF.TabIndex = 16
        '
        'lblOF
        '
        Me.lblOF.Location = New System.Drawing.Point(528, 72)
        Me.lblOF.Name = "lblOF"
        Me.lblOF.Size = New System.Drawing.Size(60, 13)
        Me.lblOF.TabIndex = 45
        Me.lblOF.Text = "Nº Orden"
        '
        'cbxTipoLineaCompra
        '
        cbxTipoLineaCompra_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoLineaCompra_DesignTimeLayout.LayoutString")
        Me.cbxTipoLineaCompra.DesignTimeLayout = cbxTipoLineaCompra_DesignTimeLayout
        Me.cbxTipoLineaCompra.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoLineaCompra.Location = New System.Drawing.Point(616, 48)
        Me.cbxTipoLineaCompra.Name = "cbxTipoLineaCompra"
        Me.cbxTipoLineaCompra.SelectedIndex = -1
        Me.cbxTipoLineaCompra.SelectedItem = Nothing
        Me.cbxTipoLineaCompra.Size = New System.Drawing.Size(87, 21)
        Me.cbxTipoLineaCompra.TabIndex = 15
        '
        'lblTipoLineaCompra
        '
        Me.lblTipoLineaCompra.Location = New System.Drawing.Point(528, 48)
        Me.lblTipoLineaCompra.Name = "lblTipoLineaCompra"
        Me.lblTipoLineaCompra.Size = New System.Drawing.Size(65, 13)
        Me.lblTipoLineaCompra.TabIndex = 47
        Me.lblTipoLineaCompra.Text = "Tipo Línea"
        '
        'cbxTipoCompra
        '
        Me.cbxTipoCompra.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxTipoCompra_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoCompra_DesignTimeLayout.LayoutString")
        Me.cbxTipoCompra.DesignTimeLayout = cbxTipoCompra_DesignTimeLayout
        Me.cbxTipoCompra.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoCompra.DisplayMember = "IDTipoCompra"
        Me.cbxTipoCompra.EntityName = "TipoCompra"
        Me.cbxTipoCompra.Location = New System.Drawing.Point(616, 24)
        Me.cbxTipoCompra.Name = "cbxTipoCompra"
        Me.cbxTipoCompra.SecondaryDataFields = "IDTipoCompra"
        Me.cbxTipoCompra.SelectedIndex = -1
        Me.cbxTipoCompra.SelectedItem = Nothing
        Me.cbxTipoCompra.Size = New System.Drawing.Size(87, 21)
        Me.cbxTipoCompra.TabIndex = 14
        Me.cbxTipoCompra.ValueMember = "IDTipoCompra"
        Me.cbxTipoCompra.ViewName = "tbmaestrotipocompra"
        '
        'txtIdOrdenLineaDesde
        '
        Me.txtIdOrdenLineaDesde.DecimalDigits = 0
        Me.txtIdOrdenLineaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdOrdenLineaDesde.Location = New System.Drawing.Point(296, 96)
        Me.txtIdOrdenLineaDesde.Name = "txtIdOrdenLineaDesde"
        Me.txtIdOrdenLineaDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtIdOrdenLineaDesde.Size = New System.Drawing.Size(88, 21)
        Me.txtIdOrdenLineaDesde.TabIndex = 10
        '
        'lblTipoCompra
        '
        Me.lblTipoCompra.Location = New System.Drawing.Point(528, 24)
        Me.lblTipoCompra.Name = "lblTipoCompra"
        Me.lblTipoCompra.Size = New System.Drawing.Size(81, 13)
        Me.lblTipoCompra.TabIndex = 50
        Me.lblTipoCompra.Text = "Tipo Compra"
        '
        'txtPendiente
        '
        Me.txtPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPendiente.Location = New System.Drawing.Point(616, 96)
        Me.txtPendiente.Name = "txtPendiente"
        Me.txtPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtPendiente.Size = New System.Drawing.Size(87, 21)
        Me.txtPendiente.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbxAño)
        Me.Panel1.Controls.Add(Me.lblAño)
        Me.Panel1.Controls.Add(Me.lblFechaAlbaran)
        Me.Panel1.Controls.Add(Me.cbxFechaAlbaran)
        Me.Panel1.Controls.Add(Me.lblContador)
        Me.Panel1.Controls.Add(Me.AdvIDContador)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(712, 40)
        Me.Panel1.TabIndex = 1
        '
        'cbxAño
        '
        Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAño_DesignTimeLayout.LayoutString = resources.GetString("cbxAño_DesignTimeLayout.LayoutString")
        Me.cbxAño.DesignTimeLayout = cbxAño_DesignTimeLayout
        Me.cbxAño.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño.DisplayMember = "Año"
        Me.cbxAño.Location = New System.Drawing.Point(599, 9)
        Me.cbxAño.MaxLength = 4
        Me.cbxAño.Name = "cbxAño"
        Me.cbxAño.SelectedIndex = -1
        Me.cbxAño.SelectedItem = Nothing
        Me.cbxAño.Size = New System.Drawing.Size(87, 21)
        Me.cbxAño.TabIndex = 101
        Me.cbxAño.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(560, 11)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 102
        Me.lblAño.Text = "Año"
        '
        'lblFechaAlbaran
        '
        Me.lblFechaAlbaran.Location = New System.Drawing.Point(12, 11)
        Me.lblFechaAlbaran.Name = "lblFechaAlbaran"
        Me.lblFechaAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaAlbaran.TabIndex = 26
        Me.lblFechaAlbaran.Text = "Fecha Albarán"
        '
        'cbxFechaAlbaran
        '
        Me.cbxFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaAlbaran.Location = New System.Drawing.Point(104, 9)
        Me.cbxFechaAlbaran.Name = "cbxFechaAlbaran"
        Me.cbxFechaAlbaran.Size = New System.Drawing.Size(97, 21)
        Me.cbxFechaAlbaran.TabIndex = 25
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(240, 11)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 23
        Me.lblContador.Text = "Contador"
        '
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(304, 9)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(87, 23)
        Me.AdvIDContador.TabIndex = 24
        Me.AdvIDContador.ViewName = "tbEntidadContador"
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "")
        Me.Icons.Images.SetKeyName(1, "")
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(528, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Centro Gest."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCentroGestion
        '
        Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestion.DisplayField = "IDCentroGestion"
        Me.AdvCentroGestion.EntityName = "CentroGestion"
        Me.AdvCentroGestion.Location = New System.Drawing.Point(616, 120)
        Me.AdvCentroGestion.Name = "AdvCentroGestion"
        Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.Size = New System.Drawing.Size(88, 23)
        Me.AdvCentroGestion.TabIndex = 18
        '
        'MntoRecepcionPedidos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "Pendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadxFactor", "Cantidad UD.", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "PendienteConFactor"), New Cyrinex.Expertis.Engine.UI.CheckField("FechaEntregaModificado", "Fecha Entrega", Cyrinex.Expertis.Engine.UI.CheckFieldType.DateTime, "FechaEntregaModificadoPedido"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Ud 2", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QPendiente2")})
        Me.ClientSize = New System.Drawing.Size(720, 453)
        Me.EntityName = "PedidoCompraLinea"
        Me.KeyField = "IDLineaPedido"
        Me.Name = "MntoRecepcionPedidos"
        Me.UseCheck = True
        Me.ViewName = "VFrmMntoRecepcionPedidos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxNSerie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstadoPedido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxArticuloPorLotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstadoPedidoDist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoLineaCompra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoCompra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblNserie As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstadoPedido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPendiente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblOrdenLineaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblOrdenLineaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblArticuloPorLotes As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstadoPedidoDist As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblOF As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoLineaCompra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoCompra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDOF As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtIdOrdenLineaHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtIdOrdenLineaDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents cbxEstadoPedido As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxArticuloPorLotes As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxEstadoPedidoDist As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxTipoLineaCompra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxTipoCompra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxNSerie As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
