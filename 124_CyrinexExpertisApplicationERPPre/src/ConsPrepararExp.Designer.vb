Partial Class ConsPrepararExp
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiEstadoCerrado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPendientePred As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiConfirmado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiEstadoCerrado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiEstadoServido As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiPendientePred As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiConfirmado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFwiIDAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiPedidoCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblfwiExpedible As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiRefCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiExpedible As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiRefCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiEstadoCerrado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiEstadoServido_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiConfirmado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiExpedible_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConsPrepararExp))
        Dim FwiEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiEstadoCerrado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiPendientePred = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiConfirmado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiEstadoCerrado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FwiEstadoServido = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FwiPendientePred = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiConfirmado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwiIDAlmacen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiPedidoCliente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblfwiExpedible = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiIDArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiRefCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiPedidoCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiIDCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiPedidoHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFwiPendiente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiExpedible = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiRefCliente = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.FwiEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.FwiIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FwiPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.FwiEstadoCerrado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiEstadoServido, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiConfirmado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiExpedible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.FwiPedidoCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiExpedible)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiRefCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiPendiente)
        Me.FilterPanel.Controls.Add(Me.lblFwiEstadoCerrado)
        Me.FilterPanel.Controls.Add(Me.lblFwiPendientePred)
        Me.FilterPanel.Controls.Add(Me.lblFwiConfirmado)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.fwiExpedible)
        Me.FilterPanel.Controls.Add(Me.FwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.FwiIDArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiRefCliente)
        Me.FilterPanel.Controls.Add(Me.FwiEstado)
        Me.FilterPanel.Controls.Add(Me.FwiIDCliente)
        Me.FilterPanel.Controls.Add(Me.FwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiPendiente)
        Me.FilterPanel.Controls.Add(Me.FwiEstadoCerrado)
        Me.FilterPanel.Controls.Add(Me.FwiEstadoServido)
        Me.FilterPanel.Controls.Add(Me.FwiPendientePred)
        Me.FilterPanel.Controls.Add(Me.FwiConfirmado)
        Me.FilterPanel.Controls.Add(Me.FwiIDAlmacen)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(800, 136)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(800, 293)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", CType(0, Short), "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha Entrega", CType(1, Short), "FechaEntregaModificado")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "PedidoVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaPedido"
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Size = New System.Drawing.Size(800, 253)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "CtlPrepararExpediciones"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.MainPanel.Size = New System.Drawing.Size(800, 429)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(800, 429)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(592, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Criterios Predeterminados"
        '
        'lblFwiEstadoCerrado
        '
        Me.lblFwiEstadoCerrado.Location = New System.Drawing.Point(568, 32)
        Me.lblFwiEstadoCerrado.Name = "lblFwiEstadoCerrado"
        Me.lblFwiEstadoCerrado.Size = New System.Drawing.Size(63, 13)
        Me.lblFwiEstadoCerrado.TabIndex = 55
        Me.lblFwiEstadoCerrado.Text = "Estado<>"
        '
        'lblFwiPendientePred
        '
        Me.lblFwiPendientePred.Location = New System.Drawing.Point(568, 80)
        Me.lblFwiPendientePred.Name = "lblFwiPendientePred"
        Me.lblFwiPendientePred.Size = New System.Drawing.Size(48, 13)
        Me.lblFwiPendientePred.TabIndex = 57
        Me.lblFwiPendientePred.Text = "Pend.>"
        '
        'lblFwiConfirmado
        '
        Me.lblFwiConfirmado.Location = New System.Drawing.Point(568, 56)
        Me.lblFwiConfirmado.Name = "lblFwiConfirmado"
        Me.lblFwiConfirmado.Size = New System.Drawing.Size(74, 13)
        Me.lblFwiConfirmado.TabIndex = 58
        Me.lblFwiConfirmado.Text = "Confirmado"
        '
        'FwiEstadoCerrado
        '
        FwiEstadoCerrado_DesignTimeLayout.LayoutString = resources.GetString("FwiEstadoCerrado_DesignTimeLayout.LayoutString")
        Me.FwiEstadoCerrado.DesignTimeLayout = FwiEstadoCerrado_DesignTimeLayout
        Me.FwiEstadoCerrado.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEstadoCerrado.Location = New System.Drawing.Point(640, 32)
        Me.FwiEstadoCerrado.Name = "FwiEstadoCerrado"
        Me.FwiEstadoCerrado.SelectedIndex = -1
        Me.FwiEstadoCerrado.SelectedItem = Nothing
        Me.FwiEstadoCerrado.Size = New System.Drawing.Size(71, 21)
        Me.FwiEstadoCerrado.TabIndex = 11
        '
        'FwiEstadoServido
        '
        FwiEstadoServido_DesignTimeLayout.LayoutString = resources.GetString("FwiEstadoServido_DesignTimeLayout.LayoutString")
        Me.FwiEstadoServido.DesignTimeLayout = FwiEstadoServido_DesignTimeLayout
        Me.FwiEstadoServido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEstadoServido.Location = New System.Drawing.Point(718, 32)
        Me.FwiEstadoServido.Name = "FwiEstadoServido"
        Me.FwiEstadoServido.SelectedIndex = -1
        Me.FwiEstadoServido.SelectedItem = Nothing
        Me.FwiEstadoServido.Size = New System.Drawing.Size(74, 21)
        Me.FwiEstadoServido.TabIndex = 12
        '
        'FwiPendientePred
        '
        Me.FwiPendientePred.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPendientePred.Location = New System.Drawing.Point(640, 80)
        Me.FwiPendientePred.Name = "FwiPendientePred"
        Me.FwiPendientePred.Size = New System.Drawing.Size(104, 21)
        Me.FwiPendientePred.TabIndex = 14
        '
        'FwiConfirmado
        '
        FwiConfirmado_DesignTimeLayout.LayoutString = resources.GetString("FwiConfirmado_DesignTimeLayout.LayoutString")
        Me.FwiConfirmado.DesignTimeLayout = FwiConfirmado_DesignTimeLayout
        Me.FwiConfirmado.DisabledBackColor = System.Drawing.Color.White
        Me.FwiConfirmado.Location = New System.Drawing.Point(640, 56)
        Me.FwiConfirmado.Name = "FwiConfirmado"
        Me.FwiConfirmado.SelectedIndex = -1
        Me.FwiConfirmado.SelectedItem = Nothing
        Me.FwiConfirmado.Size = New System.Drawing.Size(104, 21)
        Me.FwiConfirmado.TabIndex = 13
        '
        'lblFwiIDAlmacen
        '
        Me.lblFwiIDAlmacen.Location = New System.Drawing.Point(568, 104)
        Me.lblFwiIDAlmacen.Name = "lblFwiIDAlmacen"
        Me.lblFwiIDAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblFwiIDAlmacen.TabIndex = 49
        Me.lblFwiIDAlmacen.Text = "Almacén"
        '
        'FwiIDAlmacen
        '
        Me.FwiIDAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDAlmacen.EntityName = "Almacen"
        Me.FwiIDAlmacen.Location = New System.Drawing.Point(640, 104)
        Me.FwiIDAlmacen.Name = "FwiIDAlmacen"
        Me.FwiIDAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.FwiIDAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.FwiIDAlmacen.Size = New System.Drawing.Size(104, 23)
        Me.FwiIDAlmacen.TabIndex = 15
        Me.FwiIDAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'FwiPedidoCliente
        '
        Me.FwiPedidoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoCliente.Location = New System.Drawing.Point(464, 28)
        Me.FwiPedidoCliente.Name = "FwiPedidoCliente"
        Me.FwiPedidoCliente.Size = New System.Drawing.Size(88, 21)
        Me.FwiPedidoCliente.TabIndex = 8
        '
        'lblfwiExpedible
        '
        Me.lblfwiExpedible.Location = New System.Drawing.Point(392, 76)
        Me.lblfwiExpedible.Name = "lblfwiExpedible"
        Me.lblfwiExpedible.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiExpedible.TabIndex = 70
        Me.lblfwiExpedible.Text = "Expedible"
        '
        'lblFwiPedidoDesde
        '
        Me.lblFwiPedidoDesde.Location = New System.Drawing.Point(200, 28)
        Me.lblFwiPedidoDesde.Name = "lblFwiPedidoDesde"
        Me.lblFwiPedidoDesde.Size = New System.Drawing.Size(85, 13)
        Me.lblFwiPedidoDesde.TabIndex = 71
        Me.lblFwiPedidoDesde.Text = "Pedido Desde"
        '
        'lblFwiIDArticulo
        '
        Me.lblFwiIDArticulo.Location = New System.Drawing.Point(16, 52)
        Me.lblFwiIDArticulo.Name = "lblFwiIDArticulo"
        Me.lblFwiIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIDArticulo.TabIndex = 72
        Me.lblFwiIDArticulo.Text = "Artículo"
        '
        'lblFwiRefCliente
        '
        Me.lblFwiRefCliente.Location = New System.Drawing.Point(16, 76)
        Me.lblFwiRefCliente.Name = "lblFwiRefCliente"
        Me.lblFwiRefCliente.Size = New System.Drawing.Size(49, 13)
        Me.lblFwiRefCliente.TabIndex = 73
        Me.lblFwiRefCliente.Text = "Su Ref."
        '
        'lblFwiPedidoCliente
        '
        Me.lblFwiPedidoCliente.Location = New System.Drawing.Point(392, 28)
        Me.lblFwiPedidoCliente.Name = "lblFwiPedidoCliente"
        Me.lblFwiPedidoCliente.Size = New System.Drawing.Size(64, 13)
        Me.lblFwiPedidoCliente.TabIndex = 74
        Me.lblFwiPedidoCliente.Text = "Su Pedido"
        '
        'lblFwiEstado
        '
        Me.lblFwiEstado.Location = New System.Drawing.Point(16, 100)
        Me.lblFwiEstado.Name = "lblFwiEstado"
        Me.lblFwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblFwiEstado.TabIndex = 75
        Me.lblFwiEstado.Text = "Estado"
        '
        'lblFwiIDCliente
        '
        Me.lblFwiIDCliente.Location = New System.Drawing.Point(16, 28)
        Me.lblFwiIDCliente.Name = "lblFwiIDCliente"
        Me.lblFwiIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIDCliente.TabIndex = 76
        Me.lblFwiIDCliente.Text = "Cliente"
        '
        'lblFwiPedidoHasta
        '
        Me.lblFwiPedidoHasta.Location = New System.Drawing.Point(200, 52)
        Me.lblFwiPedidoHasta.Name = "lblFwiPedidoHasta"
        Me.lblFwiPedidoHasta.Size = New System.Drawing.Size(81, 13)
        Me.lblFwiPedidoHasta.TabIndex = 77
        Me.lblFwiPedidoHasta.Text = "Pedido Hasta"
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(200, 76)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFwiFechaDesde.TabIndex = 78
        Me.lblFwiFechaDesde.Text = "Fecha Desde"
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(200, 100)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFwiFechaHasta.TabIndex = 79
        Me.lblFwiFechaHasta.Text = "Fecha Hasta"
        '
        'lblFwiPendiente
        '
        Me.lblFwiPendiente.Location = New System.Drawing.Point(392, 52)
        Me.lblFwiPendiente.Name = "lblFwiPendiente"
        Me.lblFwiPendiente.Size = New System.Drawing.Size(52, 13)
        Me.lblFwiPendiente.TabIndex = 80
        Me.lblFwiPendiente.Text = "Pend. <"
        '
        'fwiExpedible
        '
        fwiExpedible_DesignTimeLayout.LayoutString = resources.GetString("fwiExpedible_DesignTimeLayout.LayoutString")
        Me.fwiExpedible.DesignTimeLayout = fwiExpedible_DesignTimeLayout
        Me.fwiExpedible.DisabledBackColor = System.Drawing.Color.White
        Me.fwiExpedible.Location = New System.Drawing.Point(464, 76)
        Me.fwiExpedible.Name = "fwiExpedible"
        Me.fwiExpedible.SelectedIndex = -1
        Me.fwiExpedible.SelectedItem = Nothing
        Me.fwiExpedible.Size = New System.Drawing.Size(88, 21)
        Me.fwiExpedible.TabIndex = 10
        '
        'FwiPedidoDesde
        '
        Me.FwiPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoDesde.DisplayField = "NPedido"
        Me.FwiPedidoDesde.EntityName = "PedidoVentaCabecera"
        Me.FwiPedidoDesde.Location = New System.Drawing.Point(288, 28)
        Me.FwiPedidoDesde.Name = "FwiPedidoDesde"
        Me.FwiPedidoDesde.PrimaryDataFields = "NPedido"
        Me.FwiPedidoDesde.SecondaryDataFields = "NPedido"
        Me.FwiPedidoDesde.Size = New System.Drawing.Size(96, 23)
        Me.FwiPedidoDesde.TabIndex = 4
        Me.FwiPedidoDesde.ViewName = "tbPedidoVentaCabecera"
        '
        'FwiIDArticulo
        '
        Me.FwiIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDArticulo.EntityName = "Articulo"
        Me.FwiIDArticulo.Location = New System.Drawing.Point(72, 52)
        Me.FwiIDArticulo.Name = "FwiIDArticulo"
        Me.FwiIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.FwiIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.FwiIDArticulo.Size = New System.Drawing.Size(120, 23)
        Me.FwiIDArticulo.TabIndex = 1
        Me.FwiIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'FwiRefCliente
        '
        Me.FwiRefCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiRefCliente.Location = New System.Drawing.Point(72, 76)
        Me.FwiRefCliente.Name = "FwiRefCliente"
        Me.FwiRefCliente.Size = New System.Drawing.Size(120, 21)
        Me.FwiRefCliente.TabIndex = 2
        '
        'FwiEstado
        '
        FwiEstado_DesignTimeLayout.LayoutString = resources.GetString("FwiEstado_DesignTimeLayout.LayoutString")
        Me.FwiEstado.DesignTimeLayout = FwiEstado_DesignTimeLayout
        Me.FwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEstado.Location = New System.Drawing.Point(72, 100)
        Me.FwiEstado.Name = "FwiEstado"
        Me.FwiEstado.SelectedIndex = -1
        Me.FwiEstado.SelectedItem = Nothing
        Me.FwiEstado.Size = New System.Drawing.Size(120, 21)
        Me.FwiEstado.TabIndex = 3
        '
        'FwiIDCliente
        '
        Me.FwiIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCliente.EntityName = "Cliente"
        Me.FwiIDCliente.Location = New System.Drawing.Point(72, 28)
        Me.FwiIDCliente.Name = "FwiIDCliente"
        Me.FwiIDCliente.PrimaryDataFields = "IDCliente"
        Me.FwiIDCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIDCliente.Size = New System.Drawing.Size(120, 23)
        Me.FwiIDCliente.TabIndex = 0
        Me.FwiIDCliente.ViewName = "tbMaestroCliente"
        '
        'FwiPedidoHasta
        '
        Me.FwiPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoHasta.DisplayField = "NPedido"
        Me.FwiPedidoHasta.EntityName = "PedidoVentaCabecera"
        Me.FwiPedidoHasta.Location = New System.Drawing.Point(288, 52)
        Me.FwiPedidoHasta.Name = "FwiPedidoHasta"
        Me.FwiPedidoHasta.PrimaryDataFields = "NPedido"
        Me.FwiPedidoHasta.SecondaryDataFields = "NPedido"
        Me.FwiPedidoHasta.Size = New System.Drawing.Size(96, 23)
        Me.FwiPedidoHasta.TabIndex = 5
        Me.FwiPedidoHasta.ViewName = "tbPedidoVentaCabecera"
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaDesde.Location = New System.Drawing.Point(288, 76)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.FwiFechaDesde.TabIndex = 6
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaHasta.Location = New System.Drawing.Point(288, 100)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.FwiFechaHasta.TabIndex = 7
        '
        'FwiPendiente
        '
        Me.FwiPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPendiente.Location = New System.Drawing.Point(464, 52)
        Me.FwiPendiente.Name = "FwiPendiente"
        Me.FwiPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwiPendiente.Size = New System.Drawing.Size(88, 21)
        Me.FwiPendiente.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cbxAño)
        Me.Panel1.Controls.Add(Me.lblAño)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 40)
        Me.Panel1.TabIndex = 7
        '
        'cbxAño
        '
        Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAño_DesignTimeLayout.LayoutString = resources.GetString("cbxAño_DesignTimeLayout.LayoutString")
        Me.cbxAño.DesignTimeLayout = cbxAño_DesignTimeLayout
        Me.cbxAño.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño.DisplayMember = "Año"
        Me.cbxAño.Location = New System.Drawing.Point(704, 9)
        Me.cbxAño.MaxLength = 4
        Me.cbxAño.Name = "cbxAño"
        Me.cbxAño.SelectedIndex = -1
        Me.cbxAño.SelectedItem = Nothing
        Me.cbxAño.Size = New System.Drawing.Size(87, 21)
        Me.cbxAño.TabIndex = 12
        Me.cbxAño.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(665, 11)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(32, 13)
        Me.lblAño.TabIndex = 102
        Me.lblAño.Tag = ""
        Me.lblAño.Text = "Año"
        '
        'ConsPrepararExp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", CType(0, Short), "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaFecha2", "Fecha Entrega", CType(1, Short), "FechaEntregaModificado")})
        Me.ClientSize = New System.Drawing.Size(808, 517)
        Me.EntityName = "PedidoVentaLinea"
        Me.KeyField = "IDLineaPedido"
        Me.Name = "ConsPrepararExp"
        Me.UseCheck = True
        Me.ViewName = "CtlPrepararExpediciones"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.FwiEstadoCerrado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiEstadoServido, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiConfirmado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiExpedible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
