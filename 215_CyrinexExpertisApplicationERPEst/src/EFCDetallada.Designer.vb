Partial Class EFCDetallada
    Inherits CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents FwiCentroHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiCentroHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiCentroDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiCentroDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiDescTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDPedido As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiDescTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblnbxTotalImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblnbxTotalCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkFiltrado As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblTrabajo As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEmpresaGrupo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EFCDetallada))
        Me.FwiCentroHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCentroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCentroDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCentroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiDescTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiDescTrabajo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblnbxTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblnbxTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.nbxTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTrabajo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTrabajo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkFiltrado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PicTotales.suspendlayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvTrabajo)
        Me.FilterPanel.Controls.Add(Me.FwiCentroHasta)
        Me.FilterPanel.Controls.Add(Me.FwiCentroDesde)
        Me.FilterPanel.Controls.Add(Me.FwiIDContador)
        Me.FilterPanel.Controls.Add(Me.FwiIDObra)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiIDAlbaran)
        Me.FilterPanel.Controls.Add(Me.FwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Controls.Add(Me.ChkFiltrado)
        Me.FilterPanel.Controls.Add(Me.lblTrabajo)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblFwiCentroHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiCentroDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDContador)
        Me.FilterPanel.Controls.Add(Me.lblFwiDescTrabajo)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDObra)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.FwiDescTrabajo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 244)
        Me.FilterPanel.Size = New System.Drawing.Size(803, 177)
        Me.FilterPanel.TabIndex = 2
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(803, 244)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FacturaCompraLinea"
        Me.Grid.Size = New System.Drawing.Size(803, 212)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaFCDetalladaA"
        '
        'Toolbar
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
        Me.MainPanel.Size = New System.Drawing.Size(803, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(803, 421)
        '
        'FwiCentroHasta
        '
        Me.FwiCentroHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCentroHasta.EntityName = "CentroGestion"
        Me.FwiCentroHasta.Location = New System.Drawing.Point(287, 70)
        Me.FwiCentroHasta.Name = "FwiCentroHasta"
        Me.FwiCentroHasta.SecondaryDataFields = "IDCentroGestion"
        Me.FwiCentroHasta.Size = New System.Drawing.Size(88, 23)
        Me.FwiCentroHasta.TabIndex = 7
        '
        'lblFwiCentroHasta
        '
        Me.lblFwiCentroHasta.Location = New System.Drawing.Point(200, 75)
        Me.lblFwiCentroHasta.Name = "lblFwiCentroHasta"
        Me.lblFwiCentroHasta.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiCentroHasta.TabIndex = 0
        Me.lblFwiCentroHasta.Text = "Centro Hasta"
        '
        'FwiCentroDesde
        '
        Me.FwiCentroDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCentroDesde.EntityName = "CentroGestion"
        Me.FwiCentroDesde.Location = New System.Drawing.Point(287, 44)
        Me.FwiCentroDesde.Name = "FwiCentroDesde"
        Me.FwiCentroDesde.SecondaryDataFields = "IDCentroGestion"
        Me.FwiCentroDesde.Size = New System.Drawing.Size(88, 23)
        Me.FwiCentroDesde.TabIndex = 6
        '
        'lblFwiCentroDesde
        '
        Me.lblFwiCentroDesde.Location = New System.Drawing.Point(200, 49)
        Me.lblFwiCentroDesde.Name = "lblFwiCentroDesde"
        Me.lblFwiCentroDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblFwiCentroDesde.TabIndex = 22
        Me.lblFwiCentroDesde.Text = "Centro Desde"
        '
        'FwiIDContador
        '
        Me.FwiIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDContador.EntityName = "EntidadContador"
        Me.FwiIDContador.Location = New System.Drawing.Point(287, 96)
        Me.FwiIDContador.Name = "FwiIDContador"
        Me.FwiIDContador.SecondaryDataFields = "IDContador"
        Me.FwiIDContador.Size = New System.Drawing.Size(88, 23)
        Me.FwiIDContador.TabIndex = 8
        '
        'lblFwiIDContador
        '
        Me.lblFwiIDContador.Location = New System.Drawing.Point(200, 101)
        Me.lblFwiIDContador.Name = "lblFwiIDContador"
        Me.lblFwiIDContador.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiIDContador.TabIndex = 24
        Me.lblFwiIDContador.Text = "Contador"
        '
        'lblFwiDescTrabajo
        '
        Me.lblFwiDescTrabajo.Location = New System.Drawing.Point(563, 151)
        Me.lblFwiDescTrabajo.Name = "lblFwiDescTrabajo"
        Me.lblFwiDescTrabajo.Size = New System.Drawing.Size(86, 13)
        Me.lblFwiDescTrabajo.TabIndex = 26
        Me.lblFwiDescTrabajo.Text = "Desc. Trabajo"
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(446, 122)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(104, 23)
        Me.FwiIDObra.TabIndex = 14
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(390, 127)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwiIDObra.TabIndex = 27
        Me.lblFwiIDObra.Text = "Obra"
        '
        'fwiArticulo
        '
        Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(446, 44)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(104, 23)
        Me.fwiArticulo.TabIndex = 11
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(390, 49)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiArticulo.TabIndex = 29
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'FwiIDAlbaran
        '
        Me.FwiIDAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDAlbaran.DisplayField = "NAlbaran"
        Me.FwiIDAlbaran.EntityName = "AlbaranCompraCabecera"
        Me.FwiIDAlbaran.Location = New System.Drawing.Point(86, 96)
        Me.FwiIDAlbaran.Name = "FwiIDAlbaran"
        Me.FwiIDAlbaran.SecondaryDataFields = "IDAlbaran"
        Me.FwiIDAlbaran.Size = New System.Drawing.Size(104, 23)
        Me.FwiIDAlbaran.TabIndex = 3
        '
        'lblFwiIDAlbaran
        '
        Me.lblFwiIDAlbaran.Location = New System.Drawing.Point(8, 101)
        Me.lblFwiIDAlbaran.Name = "lblFwiIDAlbaran"
        Me.lblFwiIDAlbaran.Size = New System.Drawing.Size(51, 13)
        Me.lblFwiIDAlbaran.TabIndex = 31
        Me.lblFwiIDAlbaran.Text = "Albarán"
        '
        'FwiIDPedido
        '
        Me.FwiIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPedido.DisplayField = "NPedido"
        Me.FwiIDPedido.EntityName = "PedidoCompraCabecera"
        Me.FwiIDPedido.Location = New System.Drawing.Point(86, 122)
        Me.FwiIDPedido.Name = "FwiIDPedido"
        Me.FwiIDPedido.SecondaryDataFields = "IDPedido"
        Me.FwiIDPedido.Size = New System.Drawing.Size(104, 23)
        Me.FwiIDPedido.TabIndex = 4
        '
        'lblFwiIDPedido
        '
        Me.lblFwiIDPedido.Location = New System.Drawing.Point(8, 127)
        Me.lblFwiIDPedido.Name = "lblFwiIDPedido"
        Me.lblFwiIDPedido.Size = New System.Drawing.Size(45, 13)
        Me.lblFwiIDPedido.TabIndex = 33
        Me.lblFwiIDPedido.Text = "Pedido"
        '
        'fwiFacturaHasta
        '
        Me.fwiFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.fwiFacturaHasta.Location = New System.Drawing.Point(86, 70)
        Me.fwiFacturaHasta.Name = "fwiFacturaHasta"
        Me.fwiFacturaHasta.SecondaryDataFields = "NFactura"
        Me.fwiFacturaHasta.Size = New System.Drawing.Size(104, 23)
        Me.fwiFacturaHasta.TabIndex = 2
        '
        'lblfwiFacturaHasta
        '
        Me.lblfwiFacturaHasta.Location = New System.Drawing.Point(8, 75)
        Me.lblfwiFacturaHasta.Name = "lblfwiFacturaHasta"
        Me.lblfwiFacturaHasta.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiFacturaHasta.TabIndex = 35
        Me.lblfwiFacturaHasta.Text = "Factura Hasta"
        '
        'fwiFacturaDesde
        '
        Me.fwiFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.fwiFacturaDesde.Location = New System.Drawing.Point(86, 44)
        Me.fwiFacturaDesde.Name = "fwiFacturaDesde"
        Me.fwiFacturaDesde.SecondaryDataFields = "NFactura"
        Me.fwiFacturaDesde.Size = New System.Drawing.Size(104, 23)
        Me.fwiFacturaDesde.TabIndex = 1
        '
        'lblfwiFacturaDesde
        '
        Me.lblfwiFacturaDesde.Location = New System.Drawing.Point(8, 49)
        Me.lblfwiFacturaDesde.Name = "lblfwiFacturaDesde"
        Me.lblfwiFacturaDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblfwiFacturaDesde.TabIndex = 37
        Me.lblfwiFacturaDesde.Text = "Factura Desde"
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(446, 70)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(104, 23)
        Me.fwiTipo.TabIndex = 12
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(390, 75)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 39
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(287, 122)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaDesde.TabIndex = 9
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(200, 127)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 41
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(287, 146)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.fwiFechaHasta.TabIndex = 10
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(200, 151)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 42
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'FwiFamilia
        '
        Me.FwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(446, 96)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(104, 23)
        Me.FwiFamilia.TabIndex = 13
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(390, 101)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiFamilia.TabIndex = 43
        Me.lblFwiFamilia.Text = "Familia"
        '
        'fwiProveedor
        '
        Me.fwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(86, 148)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(104, 23)
        Me.fwiProveedor.TabIndex = 5
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(8, 153)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProveedor.TabIndex = 45
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'FwiDescTrabajo
        '
        Me.FwiDescTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescTrabajo.Location = New System.Drawing.Point(656, 147)
        Me.FwiDescTrabajo.Name = "FwiDescTrabajo"
        Me.FwiDescTrabajo.Size = New System.Drawing.Size(139, 21)
        Me.FwiDescTrabajo.TabIndex = 17
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.lblnbxTotalImporte)
        Me.PicTotales.Controls.Add(Me.nbxTotalImporte)
        Me.PicTotales.Controls.Add(Me.lblnbxTotalCantidad)
        Me.PicTotales.Controls.Add(Me.nbxTotalCantidad)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 212)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(803, 32)
        Me.PicTotales.TabIndex = 6
        '
        'lblnbxTotalImporte
        '
        Me.lblnbxTotalImporte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblnbxTotalImporte.Location = New System.Drawing.Point(543, 9)
        Me.lblnbxTotalImporte.Name = "lblnbxTotalImporte"
        Me.lblnbxTotalImporte.Size = New System.Drawing.Size(84, 13)
        Me.lblnbxTotalImporte.TabIndex = 75
        Me.lblnbxTotalImporte.Text = "Total Importe"
        '
        'nbxTotalImporte
        '
        Me.nbxTotalImporte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbxTotalImporte.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalImporte.Enabled = False
        Me.nbxTotalImporte.Location = New System.Drawing.Point(629, 7)
        Me.nbxTotalImporte.Name = "nbxTotalImporte"
        Me.nbxTotalImporte.Size = New System.Drawing.Size(157, 21)
        Me.nbxTotalImporte.TabIndex = 74
        '
        'lblnbxTotalCantidad
        '
        Me.lblnbxTotalCantidad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblnbxTotalCantidad.Location = New System.Drawing.Point(285, 10)
        Me.lblnbxTotalCantidad.Name = "lblnbxTotalCantidad"
        Me.lblnbxTotalCantidad.Size = New System.Drawing.Size(89, 13)
        Me.lblnbxTotalCantidad.TabIndex = 76
        Me.lblnbxTotalCantidad.Text = "Total Cantidad"
        '
        'nbxTotalCantidad
        '
        Me.nbxTotalCantidad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nbxTotalCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalCantidad.Enabled = False
        Me.nbxTotalCantidad.Location = New System.Drawing.Point(374, 7)
        Me.nbxTotalCantidad.Name = "nbxTotalCantidad"
        Me.nbxTotalCantidad.Size = New System.Drawing.Size(160, 21)
        Me.nbxTotalCantidad.TabIndex = 73
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Grid)
        Me.Panel1.Controls.Add(Me.PicTotales)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(803, 244)
        Me.Panel1.TabIndex = 72
        Me.Panel1.Controls.SetChildIndex(Me.PicTotales, 0)
        Me.Panel1.Controls.SetChildIndex(Me.Grid, 0)
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(674, 17)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 19
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(586, 17)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 18
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        cmbEmpresaGrupo_DesignTimeLayout.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = cmbEmpresaGrupo_DesignTimeLayout
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(656, 46)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(139, 21)
        Me.cmbEmpresaGrupo.TabIndex = 16
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(563, 49)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 49
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'AdvTrabajo
        '
        Me.AdvTrabajo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTrabajo.DisplayField = "CodTrabajo"
        Me.AdvTrabajo.EntityName = "ObraTrabajo"
        Me.AdvTrabajo.Location = New System.Drawing.Point(446, 148)
        Me.AdvTrabajo.Name = "AdvTrabajo"
        Me.AdvTrabajo.SecondaryDataFields = "IDTrabajo"
        Me.AdvTrabajo.Size = New System.Drawing.Size(104, 23)
        Me.AdvTrabajo.TabIndex = 15
        Me.AdvTrabajo.ViewName = "tbObraTrabajo"
        '
        'lblTrabajo
        '
        Me.lblTrabajo.Location = New System.Drawing.Point(390, 153)
        Me.lblTrabajo.Name = "lblTrabajo"
        Me.lblTrabajo.Size = New System.Drawing.Size(50, 13)
        Me.lblTrabajo.TabIndex = 127
        Me.lblTrabajo.Text = "Trabajo"
        '
        'ChkFiltrado
        '
        Me.ChkFiltrado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltrado.Checked = True
        Me.ChkFiltrado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFiltrado.Location = New System.Drawing.Point(11, 15)
        Me.ChkFiltrado.Name = "ChkFiltrado"
        Me.ChkFiltrado.Size = New System.Drawing.Size(187, 23)
        Me.ChkFiltrado.TabIndex = 0
        Me.ChkFiltrado.Text = "Limitar Resultado Selección"
        '
        'EFCDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(811, 509)
        Me.EntityName = "FacturaCompraLinea"
        Me.Name = "EFCDetallada"
        Me.ViewName = "VFrmEstadisticaFCDetalladaA"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PicTotales.ResumeLayout(False)
        Me.PicTotales.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
