<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoConsultaPC
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblFwiIDObra As Engine.UI.Label
    Friend WithEvents lblfwiCantidadServida As Engine.UI.Label
    Friend WithEvents lblfwiFamiliaArticulo As Engine.UI.Label
    Friend WithEvents lblFwiPedidoDesde As Engine.UI.Label
    Friend WithEvents lblfwiTipoArticulo As Engine.UI.Label
    Friend WithEvents lblfwiEstado As Engine.UI.Label
    Friend WithEvents lblFwiIdAlmacen As Engine.UI.Label
    Friend WithEvents lblFwiPedidoHasta As Engine.UI.Label
    Friend WithEvents lblFwiIdArticulo As Engine.UI.Label
    Friend WithEvents lblFwiIdProveedor As Engine.UI.Label
    Friend WithEvents lblFwiFechaHasta As Engine.UI.Label
    Friend WithEvents lblFwiFechaDesde As Engine.UI.Label
    Friend WithEvents lblEmpresaGrupo As Engine.UI.Label
    Friend WithEvents lblIDSubfamilia As Engine.UI.Label
    Public WithEvents FwiIDObra As Engine.UI.AdvSearch
    Public WithEvents fwiCantidadServida As Engine.UI.NumericTextBox
    Public WithEvents fwiEstado As Engine.UI.ComboBox
    Public WithEvents FwiIdAlmacen As Engine.UI.AdvSearch
    Public WithEvents FwiPedidoHasta As Engine.UI.AdvSearch
    Public WithEvents FwiIdArticulo As Engine.UI.AdvSearch
    Public WithEvents FwiIdProveedor As Engine.UI.AdvSearch
    Public WithEvents FwiFechaHasta As Engine.UI.CalendarBox
    Public WithEvents FwiFechaDesde As Engine.UI.CalendarBox
    Public WithEvents FwiPedidoDesde As Engine.UI.AdvSearch
    Public WithEvents cmbEmpresaGrupo As Engine.UI.ComboBox
    Public WithEvents advIDTipo As Engine.UI.AdvSearch
    Public WithEvents advIDFamilia As Engine.UI.AdvSearch
    Public WithEvents advIDSubfamilia As Engine.UI.AdvSearch
    Friend WithEvents lblQPendiente As Engine.UI.Label
    Public WithEvents txtQPendiente As Engine.UI.NumericTextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoConsultaPC))
        Me.FwiIDObra = New Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDObra = New Expertis.Engine.UI.Label
        Me.fwiCantidadServida = New Expertis.Engine.UI.NumericTextBox
        Me.lblfwiCantidadServida = New Expertis.Engine.UI.Label
        Me.lblfwiFamiliaArticulo = New Expertis.Engine.UI.Label
        Me.lblFwiPedidoDesde = New Expertis.Engine.UI.Label
        Me.lblfwiTipoArticulo = New Expertis.Engine.UI.Label
        Me.fwiEstado = New Expertis.Engine.UI.ComboBox
        Me.lblfwiEstado = New Expertis.Engine.UI.Label
        Me.FwiIdAlmacen = New Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdAlmacen = New Expertis.Engine.UI.Label
        Me.FwiPedidoHasta = New Expertis.Engine.UI.AdvSearch
        Me.lblFwiPedidoHasta = New Expertis.Engine.UI.Label
        Me.FwiIdArticulo = New Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdArticulo = New Expertis.Engine.UI.Label
        Me.FwiIdProveedor = New Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdProveedor = New Expertis.Engine.UI.Label
        Me.FwiFechaHasta = New Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaHasta = New Expertis.Engine.UI.Label
        Me.FwiFechaDesde = New Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Expertis.Engine.UI.Label
        Me.FwiPedidoDesde = New Expertis.Engine.UI.AdvSearch
        Me.cmbEmpresaGrupo = New Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Expertis.Engine.UI.Label
        Me.advIDTipo = New Expertis.Engine.UI.AdvSearch
        Me.advIDFamilia = New Expertis.Engine.UI.AdvSearch
        Me.lblIDSubfamilia = New Expertis.Engine.UI.Label
        Me.advIDSubfamilia = New Expertis.Engine.UI.AdvSearch
        Me.lblQPendiente = New Expertis.Engine.UI.Label
        Me.txtQPendiente = New Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblQPendiente)
        Me.FilterPanel.Controls.Add(Me.txtQPendiente)
        Me.FilterPanel.Controls.Add(Me.advIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDObra)
        Me.FilterPanel.Controls.Add(Me.lblfwiCantidadServida)
        Me.FilterPanel.Controls.Add(Me.lblfwiFamiliaArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.lblfwiEstado)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.FwiIDObra)
        Me.FilterPanel.Controls.Add(Me.fwiCantidadServida)
        Me.FilterPanel.Controls.Add(Me.fwiEstado)
        Me.FilterPanel.Controls.Add(Me.FwiIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.FwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.FwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.FwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblIDSubfamilia)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 301)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 301)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "PedidoCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(736, 301)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmMntoConsultaPedidosCompra"
        '
        'UiCommandManager1
        '
        '
        'UiCommandManager1_Toolbar
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(736, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 421)
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(242, 68)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(80, 23)
        Me.FwiIDObra.TabIndex = 6
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(173, 68)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwiIDObra.TabIndex = 0
        Me.lblFwiIDObra.Text = "Obra"
        '
        'fwiCantidadServida
        '
        Me.fwiCantidadServida.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCantidadServida.Location = New System.Drawing.Point(641, 44)
        Me.fwiCantidadServida.Name = "fwiCantidadServida"
        Me.fwiCantidadServida.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.fwiCantidadServida.Size = New System.Drawing.Size(88, 21)
        Me.fwiCantidadServida.TabIndex = 13
        '
        'lblfwiCantidadServida
        '
        Me.lblfwiCantidadServida.Location = New System.Drawing.Point(536, 44)
        Me.lblfwiCantidadServida.Name = "lblfwiCantidadServida"
        Me.lblfwiCantidadServida.Size = New System.Drawing.Size(81, 13)
        Me.lblfwiCantidadServida.TabIndex = 7
        Me.lblfwiCantidadServida.Text = "C. Servida >"
        '
        'lblfwiFamiliaArticulo
        '
        Me.lblfwiFamiliaArticulo.Location = New System.Drawing.Point(8, 68)
        Me.lblfwiFamiliaArticulo.Name = "lblfwiFamiliaArticulo"
        Me.lblfwiFamiliaArticulo.Size = New System.Drawing.Size(46, 13)
        Me.lblfwiFamiliaArticulo.TabIndex = 8
        Me.lblfwiFamiliaArticulo.Tag = "IdRec=4454;"
        Me.lblfwiFamiliaArticulo.Text = "Familia"
        '
        'lblFwiPedidoDesde
        '
        Me.lblFwiPedidoDesde.Location = New System.Drawing.Point(335, 20)
        Me.lblFwiPedidoDesde.Name = "lblFwiPedidoDesde"
        Me.lblFwiPedidoDesde.Size = New System.Drawing.Size(85, 13)
        Me.lblFwiPedidoDesde.TabIndex = 9
        Me.lblFwiPedidoDesde.Text = "Pedido Desde"
        '
        'lblfwiTipoArticulo
        '
        Me.lblfwiTipoArticulo.Location = New System.Drawing.Point(8, 44)
        Me.lblfwiTipoArticulo.Name = "lblfwiTipoArticulo"
        Me.lblfwiTipoArticulo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipoArticulo.TabIndex = 15
        Me.lblfwiTipoArticulo.Tag = "IdRec=47074;"
        Me.lblfwiTipoArticulo.Text = "Tipo"
        '
        'fwiEstado
        '
        fwiEstado_DesignTimeLayout.LayoutString = resources.GetString("fwiEstado_DesignTimeLayout.LayoutString")
        Me.fwiEstado.DesignTimeLayout = fwiEstado_DesignTimeLayout
        Me.fwiEstado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEstado.Location = New System.Drawing.Point(242, 92)
        Me.fwiEstado.Name = "fwiEstado"
        Me.fwiEstado.SelectedIndex = -1
        Me.fwiEstado.SelectedItem = Nothing
        Me.fwiEstado.Size = New System.Drawing.Size(80, 21)
        Me.fwiEstado.TabIndex = 7
        '
        'lblfwiEstado
        '
        Me.lblfwiEstado.Location = New System.Drawing.Point(173, 92)
        Me.lblfwiEstado.Name = "lblfwiEstado"
        Me.lblfwiEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiEstado.TabIndex = 16
        Me.lblfwiEstado.Tag = "IdRec=4405;"
        Me.lblfwiEstado.Text = "Estado"
        '
        'FwiIdAlmacen
        '
        Me.FwiIdAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdAlmacen.EntityName = "Almacen"
        Me.FwiIdAlmacen.Location = New System.Drawing.Point(242, 44)
        Me.FwiIdAlmacen.Name = "FwiIdAlmacen"
        Me.FwiIdAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.FwiIdAlmacen.Size = New System.Drawing.Size(80, 23)
        Me.FwiIdAlmacen.TabIndex = 5
        '
        'lblFwiIdAlmacen
        '
        Me.lblFwiIdAlmacen.Location = New System.Drawing.Point(173, 44)
        Me.lblFwiIdAlmacen.Name = "lblFwiIdAlmacen"
        Me.lblFwiIdAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblFwiIdAlmacen.TabIndex = 17
        Me.lblFwiIdAlmacen.Tag = "IdRec=4390;"
        Me.lblFwiIdAlmacen.Text = "Almacén"
        '
        'FwiPedidoHasta
        '
        Me.FwiPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoHasta.DisplayField = "NPedido"
        Me.FwiPedidoHasta.EntityName = "PedidoCompraCabecera"
        Me.FwiPedidoHasta.Location = New System.Drawing.Point(444, 44)
        Me.FwiPedidoHasta.Name = "FwiPedidoHasta"
        Me.FwiPedidoHasta.SecondaryDataFields = "IDPedido"
        Me.FwiPedidoHasta.Size = New System.Drawing.Size(80, 23)
        Me.FwiPedidoHasta.TabIndex = 9
        '
        'lblFwiPedidoHasta
        '
        Me.lblFwiPedidoHasta.Location = New System.Drawing.Point(335, 44)
        Me.lblFwiPedidoHasta.Name = "lblFwiPedidoHasta"
        Me.lblFwiPedidoHasta.Size = New System.Drawing.Size(81, 13)
        Me.lblFwiPedidoHasta.TabIndex = 19
        Me.lblFwiPedidoHasta.Text = "Pedido Hasta"
        '
        'FwiIdArticulo
        '
        Me.FwiIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdArticulo.EntityName = "Articulo"
        Me.FwiIdArticulo.Location = New System.Drawing.Point(79, 20)
        Me.FwiIdArticulo.Name = "FwiIdArticulo"
        Me.FwiIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.FwiIdArticulo.Size = New System.Drawing.Size(80, 23)
        Me.FwiIdArticulo.TabIndex = 0
        '
        'lblFwiIdArticulo
        '
        Me.lblFwiIdArticulo.Location = New System.Drawing.Point(8, 20)
        Me.lblFwiIdArticulo.Name = "lblFwiIdArticulo"
        Me.lblFwiIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIdArticulo.TabIndex = 21
        Me.lblFwiIdArticulo.Tag = "IdRec=4377;"
        Me.lblFwiIdArticulo.Text = "Artículo"
        '
        'FwiIdProveedor
        '
        Me.FwiIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdProveedor.EntityName = "Proveedor"
        Me.FwiIdProveedor.Location = New System.Drawing.Point(242, 20)
        Me.FwiIdProveedor.Name = "FwiIdProveedor"
        Me.FwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIdProveedor.Size = New System.Drawing.Size(80, 23)
        Me.FwiIdProveedor.TabIndex = 4
        '
        'lblFwiIdProveedor
        '
        Me.lblFwiIdProveedor.Location = New System.Drawing.Point(173, 20)
        Me.lblFwiIdProveedor.Name = "lblFwiIdProveedor"
        Me.lblFwiIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIdProveedor.TabIndex = 23
        Me.lblFwiIdProveedor.Tag = "IdRec=4352;"
        Me.lblFwiIdProveedor.Text = "Proveedor"
        '
        'FwiFechaHasta
        '
        Me.FwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaHasta.Location = New System.Drawing.Point(444, 92)
        Me.FwiFechaHasta.Name = "FwiFechaHasta"
        Me.FwiFechaHasta.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaHasta.TabIndex = 11
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(335, 92)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(104, 13)
        Me.lblFwiFechaHasta.TabIndex = 25
        Me.lblFwiFechaHasta.Text = "Fecha Entrega H."
        '
        'FwiFechaDesde
        '
        Me.FwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaDesde.Location = New System.Drawing.Point(444, 68)
        Me.FwiFechaDesde.Name = "FwiFechaDesde"
        Me.FwiFechaDesde.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaDesde.TabIndex = 10
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(335, 68)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(105, 13)
        Me.lblFwiFechaDesde.TabIndex = 26
        Me.lblFwiFechaDesde.Text = "Fecha Entrega D."
        '
        'FwiPedidoDesde
        '
        Me.FwiPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPedidoDesde.DisplayField = "NPedido"
        Me.FwiPedidoDesde.EntityName = "PedidoCompraCabecera"
        Me.FwiPedidoDesde.Location = New System.Drawing.Point(444, 20)
        Me.FwiPedidoDesde.Name = "FwiPedidoDesde"
        Me.FwiPedidoDesde.SecondaryDataFields = "IDPedido"
        Me.FwiPedidoDesde.Size = New System.Drawing.Size(80, 23)
        Me.FwiPedidoDesde.TabIndex = 8
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cmbEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_DesignTimeLayout
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(641, 20)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(88, 21)
        Me.cmbEmpresaGrupo.TabIndex = 12
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(536, 20)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 84
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'advIDTipo
        '
        Me.TryDataBinding(Me.advIDTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo", True))
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(79, 44)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.SecondaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(80, 23)
        Me.advIDTipo.TabIndex = 1
        '
        'advIDFamilia
        '
        Me.TryDataBinding(Me.advIDFamilia, New System.Windows.Forms.Binding("Text", Me, "IDFamilia", True))
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(79, 68)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(80, 23)
        Me.advIDFamilia.TabIndex = 2
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(8, 92)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(67, 13)
        Me.lblIDSubfamilia.TabIndex = 90
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'advIDSubfamilia
        '
        Me.TryDataBinding(Me.advIDSubfamilia, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia", True))
        Me.advIDSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(79, 92)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(80, 23)
        Me.advIDSubfamilia.TabIndex = 3
        '
        'lblQPendiente
        '
        Me.lblQPendiente.Location = New System.Drawing.Point(536, 68)
        Me.lblQPendiente.Name = "lblQPendiente"
        Me.lblQPendiente.Size = New System.Drawing.Size(93, 13)
        Me.lblQPendiente.TabIndex = 91
        Me.lblQPendiente.Text = "C. Pendiente >"
        '
        'txtQPendiente
        '
        Me.txtQPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.txtQPendiente.Location = New System.Drawing.Point(640, 68)
        Me.txtQPendiente.Name = "txtQPendiente"
        Me.txtQPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtQPendiente.Size = New System.Drawing.Size(88, 21)
        Me.txtQPendiente.TabIndex = 14
        '
        'MntoConsultaPC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 509)
        Me.EntityName = "PedidoCompraLinea"
        Me.Name = "MntoConsultaPC"
        Me.ViewName = "VFrmMntoConsultaPedidosCompra"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
