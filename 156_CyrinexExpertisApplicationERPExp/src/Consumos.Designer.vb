Partial Class Consumos

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents fwiNSerie As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiNSerie As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiArticuloPorLotes As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiArticuloPorLotes As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiRefCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiRefCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFwiPedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIdAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIdAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFwiPendiente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiConfirmado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFwiConfirmado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox

#Region " Part.: Inicializacion "

    ' IMPORTANTE:
    '   Para la edicion de este formulario utilizar
    '   siempre el DISEÑADOR DE WINDOWS y no el manual

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Consumos))
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim cbxAñoDesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiArticuloPorLotesDesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiEstadoDesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiConfirmadoDesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiNSerieDesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fwiNSerie = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiNSerie = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiRefCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiRefCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPedidoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiConfirmado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiConfirmado = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaAlbaran = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiNSerie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiArticuloPorLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiConfirmado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.txtPendiente)
        Me.FilterPanel.Controls.Add(Me.lblfwiNSerie)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiRefCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblFwiPendiente)
        Me.FilterPanel.Controls.Add(Me.lblFwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblFwiConfirmado)
        Me.FilterPanel.Controls.Add(Me.fwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.fwiNSerie)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.FwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiRefCliente)
        Me.FilterPanel.Controls.Add(Me.FwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.FwiIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.FwiEstado)
        Me.FilterPanel.Controls.Add(Me.FwiConfirmado)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 301)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 32)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 269)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.[Decimal], "Pendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha Entrega", Cyrinex.Expertis.Engine.UI.CheckFieldType.[Date], "FechaEntrega"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Int.", Cyrinex.Expertis.Engine.UI.CheckFieldType.[Decimal], "PendientexFactor")})
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEX1_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.Grid.EntityName = "PedidoVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaPedido"
        Me.Grid.Size = New System.Drawing.Size(688, 269)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmMntoExpedicionesConsumo"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        Me.MainPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'fwiNSerie
        '
        fwiNSerieDesignTimeLayout.LayoutString = resources.GetString("fwiNSerie_DesignTimeLayout.LayoutString")
        Me.fwiNSerie.DesignTimeLayout = fwiNSerieDesignTimeLayout
        Me.fwiNSerie.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNSerie.Location = New System.Drawing.Point(593, 67)
        Me.fwiNSerie.Name = "fwiNSerie"
        Me.fwiNSerie.SelectedIndex = -1
        Me.fwiNSerie.SelectedItem = Nothing
        Me.fwiNSerie.Size = New System.Drawing.Size(87, 21)
        Me.fwiNSerie.TabIndex = 15
        '
        'lblfwiNSerie
        '
        Me.lblfwiNSerie.Location = New System.Drawing.Point(520, 67)
        Me.lblfwiNSerie.Name = "lblfwiNSerie"
        Me.lblfwiNSerie.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiNSerie.TabIndex = 22
        Me.lblfwiNSerie.Text = "Nº Serie"
        '
        'fwiArticuloPorLotes
        '
        fwiArticuloPorLotesDesignTimeLayout.LayoutString = resources.GetString("fwiArticuloPorLotes_DesignTimeLayout.LayoutString")
        Me.fwiArticuloPorLotes.DesignTimeLayout = fwiArticuloPorLotesDesignTimeLayout
        Me.fwiArticuloPorLotes.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticuloPorLotes.Location = New System.Drawing.Point(593, 91)
        Me.fwiArticuloPorLotes.Name = "fwiArticuloPorLotes"
        Me.fwiArticuloPorLotes.SelectedIndex = -1
        Me.fwiArticuloPorLotes.SelectedItem = Nothing
        Me.fwiArticuloPorLotes.Size = New System.Drawing.Size(87, 21)
        Me.fwiArticuloPorLotes.TabIndex = 16
        '
        'lblfwiArticuloPorLotes
        '
        Me.lblfwiArticuloPorLotes.Location = New System.Drawing.Point(520, 91)
        Me.lblfwiArticuloPorLotes.Name = "lblfwiArticuloPorLotes"
        Me.lblfwiArticuloPorLotes.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiArticuloPorLotes.TabIndex = 25
        Me.lblfwiArticuloPorLotes.Text = "Lotes"
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaDesde.Location = New System.Drawing.Point(283, 43)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(93, 21)
        Me.FwiFechaDesde.TabIndex = 8
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(196, 43)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFwiFechaDesde.TabIndex = 26
        Me.lblFwiFechaDesde.Tag = "IdRec=4841;"
        Me.lblFwiFechaDesde.Text = "Fecha Desde"
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaHasta.Location = New System.Drawing.Point(420, 43)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(93, 21)
        Me.FwiFechaHasta.TabIndex = 9
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(377, 43)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(44, 13)
        Me.lblFwiFechaHasta.TabIndex = 27
        Me.lblFwiFechaHasta.Text = "-Hasta"
        '
        'FwiIdCliente
        '
        Me.FwiIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdCliente.EntityName = "Cliente"
        Me.FwiIdCliente.Location = New System.Drawing.Point(72, 20)
        Me.FwiIdCliente.Name = "FwiIdCliente"
        Me.FwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIdCliente.Size = New System.Drawing.Size(112, 23)
        Me.FwiIdCliente.TabIndex = 2
        Me.FwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblFwiIdCliente
        '
        Me.lblFwiIdCliente.Location = New System.Drawing.Point(8, 20)
        Me.lblFwiIdCliente.Name = "lblFwiIdCliente"
        Me.lblFwiIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIdCliente.TabIndex = 28
        Me.lblFwiIdCliente.Tag = "IdRec=4365;"
        Me.lblFwiIdCliente.Text = "Cliente"
        '
        'FwiIdArticulo
        '
        Me.FwiIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdArticulo.EntityName = "Articulo"
        Me.FwiIdArticulo.Location = New System.Drawing.Point(72, 43)
        Me.FwiIdArticulo.Name = "FwiIdArticulo"
        Me.FwiIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.FwiIdArticulo.Size = New System.Drawing.Size(112, 23)
        Me.FwiIdArticulo.TabIndex = 3
        Me.FwiIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblFwiIdArticulo
        '
        Me.lblFwiIdArticulo.Location = New System.Drawing.Point(8, 43)
        Me.lblFwiIdArticulo.Name = "lblFwiIdArticulo"
        Me.lblFwiIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIdArticulo.TabIndex = 30
        Me.lblFwiIdArticulo.Tag = "IdRec=4377;"
        Me.lblFwiIdArticulo.Text = "Artículo"
        '
        'FwiRefCliente
        '
        Me.FwiRefCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiRefCliente.EntityName = "ArticuloCliente"
        Me.FwiRefCliente.Location = New System.Drawing.Point(72, 67)
        Me.FwiRefCliente.Name = "FwiRefCliente"
        Me.FwiRefCliente.SecondaryDataFields = "RefCliente"
        Me.FwiRefCliente.Size = New System.Drawing.Size(112, 23)
        Me.FwiRefCliente.TabIndex = 4
        Me.FwiRefCliente.ViewName = "tbArticuloCliente"
        '
        'lblFwiRefCliente
        '
        Me.lblFwiRefCliente.Location = New System.Drawing.Point(8, 67)
        Me.lblFwiRefCliente.Name = "lblFwiRefCliente"
        Me.lblFwiRefCliente.Size = New System.Drawing.Size(48, 13)
        Me.lblFwiRefCliente.TabIndex = 32
        Me.lblFwiRefCliente.Tag = "IdRec=5008;"
        Me.lblFwiRefCliente.Text = "Su Ref."
        '
        'FwiPedidoDesde
        '
        Me.FwiPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoDesde.DisplayField = "NPedido"
        Me.FwiPedidoDesde.EntityName = "PedidoVentaCabecera"
        Me.FwiPedidoDesde.Location = New System.Drawing.Point(283, 20)
        Me.FwiPedidoDesde.Name = "FwiPedidoDesde"
        Me.FwiPedidoDesde.SecondaryDataFields = "IDPedido"
        Me.FwiPedidoDesde.Size = New System.Drawing.Size(93, 23)
        Me.FwiPedidoDesde.TabIndex = 6
        Me.FwiPedidoDesde.ViewName = "tbPedidoVentaCabecera"
        '
        'lblFwiPedidoDesde
        '
        Me.lblFwiPedidoDesde.Location = New System.Drawing.Point(196, 20)
        Me.lblFwiPedidoDesde.Name = "lblFwiPedidoDesde"
        Me.lblFwiPedidoDesde.Size = New System.Drawing.Size(85, 13)
        Me.lblFwiPedidoDesde.TabIndex = 34
        Me.lblFwiPedidoDesde.Tag = "IdRec=7862;"
        Me.lblFwiPedidoDesde.Text = "Pedido Desde"
        '
        'lblFwiPedidoHasta
        '
        Me.lblFwiPedidoHasta.Location = New System.Drawing.Point(377, 19)
        Me.lblFwiPedidoHasta.Name = "lblFwiPedidoHasta"
        Me.lblFwiPedidoHasta.Size = New System.Drawing.Size(44, 13)
        Me.lblFwiPedidoHasta.TabIndex = 36
        Me.lblFwiPedidoHasta.Text = "-Hasta"
        '
        'FwiIdAlmacen
        '
        Me.FwiIdAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdAlmacen.EntityName = "Almacen"
        Me.FwiIdAlmacen.Location = New System.Drawing.Point(283, 67)
        Me.FwiIdAlmacen.Name = "FwiIdAlmacen"
        Me.FwiIdAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.FwiIdAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.FwiIdAlmacen.Size = New System.Drawing.Size(93, 23)
        Me.FwiIdAlmacen.TabIndex = 10
        Me.FwiIdAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'lblFwiIdAlmacen
        '
        Me.lblFwiIdAlmacen.Location = New System.Drawing.Point(196, 67)
        Me.lblFwiIdAlmacen.Name = "lblFwiIdAlmacen"
        Me.lblFwiIdAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblFwiIdAlmacen.TabIndex = 38
        Me.lblFwiIdAlmacen.Tag = "IdRec=4390;"
        Me.lblFwiIdAlmacen.Text = "Almacén"
        '
        'lblFwiPendiente
        '
        Me.lblFwiPendiente.Location = New System.Drawing.Point(520, 19)
        Me.lblFwiPendiente.Name = "lblFwiPendiente"
        Me.lblFwiPendiente.Size = New System.Drawing.Size(76, 13)
        Me.lblFwiPendiente.TabIndex = 40
        Me.lblFwiPendiente.Tag = "IdRec=5379;"
        Me.lblFwiPendiente.Text = "Pendiente >"
        '
        'FwiContador
        '
        Me.FwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiContador.EntityName = "EntidadContador"
        Me.FwiContador.Location = New System.Drawing.Point(309, 5)
        Me.FwiContador.Name = "FwiContador"
        Me.FwiContador.SecondaryDataFields = "IDContador"
        Me.FwiContador.Size = New System.Drawing.Size(94, 23)
        Me.FwiContador.TabIndex = 1
        Me.FwiContador.ViewName = "tbEntidadContador"
        '
        'lblFwiContador
        '
        Me.lblFwiContador.Location = New System.Drawing.Point(245, 9)
        Me.lblFwiContador.Name = "lblFwiContador"
        Me.lblFwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiContador.TabIndex = 41
        Me.lblFwiContador.Tag = "IdRec=4809;"
        Me.lblFwiContador.Text = "Contador"
        '
        'FwiEstado
        '
        FwiEstadoDesignTimeLayout.LayoutString = resources.GetString("FwiEstado_DesignTimeLayout.LayoutString")
        Me.FwiEstado.DesignTimeLayout = FwiEstadoDesignTimeLayout
        Me.FwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEstado.Location = New System.Drawing.Point(72, 91)
        Me.FwiEstado.Name = "FwiEstado"
        Me.FwiEstado.SelectedIndex = -1
        Me.FwiEstado.SelectedItem = Nothing
        Me.FwiEstado.Size = New System.Drawing.Size(112, 21)
        Me.FwiEstado.TabIndex = 5
        '
        'lblFwiEstado
        '
        Me.lblFwiEstado.Location = New System.Drawing.Point(8, 91)
        Me.lblFwiEstado.Name = "lblFwiEstado"
        Me.lblFwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblFwiEstado.TabIndex = 43
        Me.lblFwiEstado.Tag = "IdRec=4405;"
        Me.lblFwiEstado.Text = "Estado"
        '
        'FwiConfirmado
        '
        FwiConfirmadoDesignTimeLayout.LayoutString = resources.GetString("FwiConfirmado_DesignTimeLayout.LayoutString")
        Me.FwiConfirmado.DesignTimeLayout = FwiConfirmadoDesignTimeLayout
        Me.FwiConfirmado.DisabledBackColor = System.Drawing.Color.White
        Me.FwiConfirmado.Location = New System.Drawing.Point(593, 43)
        Me.FwiConfirmado.Name = "FwiConfirmado"
        Me.FwiConfirmado.SelectedIndex = -1
        Me.FwiConfirmado.SelectedItem = Nothing
        Me.FwiConfirmado.Size = New System.Drawing.Size(87, 21)
        Me.FwiConfirmado.TabIndex = 14
        '
        'lblFwiConfirmado
        '
        Me.lblFwiConfirmado.Location = New System.Drawing.Point(520, 43)
        Me.lblFwiConfirmado.Name = "lblFwiConfirmado"
        Me.lblFwiConfirmado.Size = New System.Drawing.Size(74, 13)
        Me.lblFwiConfirmado.TabIndex = 46
        Me.lblFwiConfirmado.Tag = "IdRec=6466;"
        Me.lblFwiConfirmado.Text = "Confirmado"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbxAño)
        Me.Panel1.Controls.Add(Me.lblAño)
        Me.Panel1.Controls.Add(Me.FwiFechaAlbaran)
        Me.Panel1.Controls.Add(Me.lblfwiFechaAlbaran)
        Me.Panel1.Controls.Add(Me.FwiContador)
        Me.Panel1.Controls.Add(Me.lblFwiContador)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(688, 32)
        Me.Panel1.TabIndex = 2
        '
        'cbxAño
        '
        Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAñoDesignTimeLayout.LayoutString = resources.GetString("cbxAño_DesignTimeLayout.LayoutString")
        Me.cbxAño.DesignTimeLayout = cbxAñoDesignTimeLayout
        Me.cbxAño.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño.DisplayMember = "Año"
        Me.cbxAño.Location = New System.Drawing.Point(596, 6)
        Me.cbxAño.MaxLength = 4
        Me.cbxAño.Name = "cbxAño"
        Me.cbxAño.SelectedIndex = -1
        Me.cbxAño.SelectedItem = Nothing
        Me.cbxAño.Size = New System.Drawing.Size(87, 21)
        Me.cbxAño.TabIndex = 2
        Me.cbxAño.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(556, 6)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(29, 13)
        Me.lblAño.TabIndex = 110
        Me.lblAño.Tag = ""
        Me.lblAño.Text = "Año"
        '
        'FwiFechaAlbaran
        '
        Me.FwiFechaAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaAlbaran.Location = New System.Drawing.Point(109, 6)
        Me.FwiFechaAlbaran.Name = "FwiFechaAlbaran"
        Me.FwiFechaAlbaran.Size = New System.Drawing.Size(94, 21)
        Me.FwiFechaAlbaran.TabIndex = 0
        '
        'lblfwiFechaAlbaran
        '
        Me.lblfwiFechaAlbaran.Location = New System.Drawing.Point(16, 6)
        Me.lblfwiFechaAlbaran.Name = "lblfwiFechaAlbaran"
        Me.lblfwiFechaAlbaran.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiFechaAlbaran.TabIndex = 49
        Me.lblfwiFechaAlbaran.Text = "Fecha Albarán"
        '
        'fwiPedidoHasta
        '
        Me.fwiPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPedidoHasta.DisplayField = "NPedido"
        Me.fwiPedidoHasta.EntityName = "PedidoVentaCabecera"
        Me.fwiPedidoHasta.Location = New System.Drawing.Point(420, 19)
        Me.fwiPedidoHasta.Name = "fwiPedidoHasta"
        Me.fwiPedidoHasta.SecondaryDataFields = "IDPedido"
        Me.fwiPedidoHasta.Size = New System.Drawing.Size(93, 23)
        Me.fwiPedidoHasta.TabIndex = 7
        Me.fwiPedidoHasta.ViewName = "tbPedidoVentaCabecera"
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "")
        Me.Icons.Images.SetKeyName(1, "")
        '
        'txtPendiente
        '
        Me.txtPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.txtPendiente.Enabled = False
        Me.txtPendiente.Location = New System.Drawing.Point(593, 19)
        Me.txtPendiente.Name = "txtPendiente"
        Me.txtPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtPendiente.Size = New System.Drawing.Size(87, 21)
        Me.txtPendiente.TabIndex = 13
        '
        'Consumos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.[Decimal], "Pendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha Entrega", Cyrinex.Expertis.Engine.UI.CheckFieldType.[Date], "FechaEntrega"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad Int.", Cyrinex.Expertis.Engine.UI.CheckFieldType.[Decimal], "PendientexFactor")})
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "PedidoVentaLinea"
        Me.KeyField = "IDLineaPedido"
        Me.Name = "Consumos"
        Me.UseCheck = True
        Me.ViewName = "VFrmMntoExpedicionesConsumo"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiNSerie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiArticuloPorLotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiConfirmado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

#End Region

End Class
