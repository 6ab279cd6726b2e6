Partial Class CIDetallada

    Inherits Cyrinex.Expertis.Engine.UI.CIMnto
    Friend WithEvents FwiNSerie As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiNSerie As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDPedido As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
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
    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFwiTotalImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblFwiTotalCantidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiTotalCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton

#Region "Vars"
    Private components As System.ComponentModel.IContainer
#End Region

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then If Not (components Is Nothing) Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Forms Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIDetallada))
        Me.FwiNSerie = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiNSerie = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PicTotales.suspendlayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.fwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.FwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.lblFwiNSerie)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDObra)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.FwiNSerie)
        Me.FilterPanel.Controls.Add(Me.FwiIDObra)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(776, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PicTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(776, 293)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PicTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "AlbaranCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(776, 261)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaACDetalladaA"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(776, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(776, 421)
        '
        'FwiNSerie
        '
        Me.FwiNSerie.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNSerie.EntityName = "ArticuloNSerie"
        Me.FwiNSerie.Location = New System.Drawing.Point(304, 96)
        Me.FwiNSerie.Name = "FwiNSerie"
        Me.FwiNSerie.SecondaryDataFields = "NSerie"
        Me.FwiNSerie.Size = New System.Drawing.Size(90, 23)
        Me.FwiNSerie.TabIndex = 7
        '
        'lblFwiNSerie
        '
        Me.lblFwiNSerie.Location = New System.Drawing.Point(232, 96)
        Me.lblFwiNSerie.Name = "lblFwiNSerie"
        Me.lblFwiNSerie.Size = New System.Drawing.Size(55, 13)
        Me.lblFwiNSerie.TabIndex = 0
        Me.lblFwiNSerie.Text = "Nº Serie"
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(528, 48)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(90, 23)
        Me.FwiIDObra.TabIndex = 10
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(424, 48)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwiIDObra.TabIndex = 18
        Me.lblFwiIDObra.Text = "Obra"
        '
        'fwiArticulo
        '
        Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(304, 24)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(90, 23)
        Me.fwiArticulo.TabIndex = 4
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(232, 24)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiArticulo.TabIndex = 20
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'FwiIDPedido
        '
        Me.FwiIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPedido.DisplayField = "NPedido"
        Me.FwiIDPedido.EntityName = "PedidoCompraCabecera"
        Me.FwiIDPedido.Location = New System.Drawing.Point(112, 72)
        Me.FwiIDPedido.Name = "FwiIDPedido"
        Me.FwiIDPedido.SecondaryDataFields = "IDPedido"
        Me.FwiIDPedido.Size = New System.Drawing.Size(90, 23)
        Me.FwiIDPedido.TabIndex = 2
        '
        'lblFwiIDPedido
        '
        Me.lblFwiIDPedido.Location = New System.Drawing.Point(16, 72)
        Me.lblFwiIDPedido.Name = "lblFwiIDPedido"
        Me.lblFwiIDPedido.Size = New System.Drawing.Size(45, 13)
        Me.lblFwiIDPedido.TabIndex = 22
        Me.lblFwiIDPedido.Text = "Pedido"
        '
        'fwiAlbaranHasta
        '
        Me.fwiAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranHasta.DisplayField = "NAlbaran"
        Me.fwiAlbaranHasta.EntityName = "AlbaranCompraCabecera"
        Me.fwiAlbaranHasta.Location = New System.Drawing.Point(112, 48)
        Me.fwiAlbaranHasta.Name = "fwiAlbaranHasta"
        Me.fwiAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranHasta.Size = New System.Drawing.Size(90, 23)
        Me.fwiAlbaranHasta.TabIndex = 1
        '
        'lblfwiAlbaranHasta
        '
        Me.lblfwiAlbaranHasta.Location = New System.Drawing.Point(16, 48)
        Me.lblfwiAlbaranHasta.Name = "lblfwiAlbaranHasta"
        Me.lblfwiAlbaranHasta.Size = New System.Drawing.Size(87, 13)
        Me.lblfwiAlbaranHasta.TabIndex = 24
        Me.lblfwiAlbaranHasta.Text = "Albaran Hasta"
        '
        'fwiAlbaranDesde
        '
        Me.fwiAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAlbaranDesde.DisplayField = "NAlbaran"
        Me.fwiAlbaranDesde.EntityName = "AlbaranCompraCabecera"
        Me.fwiAlbaranDesde.Location = New System.Drawing.Point(112, 24)
        Me.fwiAlbaranDesde.Name = "fwiAlbaranDesde"
        Me.fwiAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.fwiAlbaranDesde.Size = New System.Drawing.Size(90, 23)
        Me.fwiAlbaranDesde.TabIndex = 0
        '
        'lblfwiAlbaranDesde
        '
        Me.lblfwiAlbaranDesde.Location = New System.Drawing.Point(16, 24)
        Me.lblfwiAlbaranDesde.Name = "lblfwiAlbaranDesde"
        Me.lblfwiAlbaranDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiAlbaranDesde.TabIndex = 26
        Me.lblfwiAlbaranDesde.Text = "Albaran Desde"
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(304, 48)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(90, 23)
        Me.fwiTipo.TabIndex = 5
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(232, 48)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 28
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(528, 24)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(90, 21)
        Me.fwiFechaDesde.TabIndex = 8
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(424, 24)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 30
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(672, 24)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(90, 21)
        Me.fwiFechaHasta.TabIndex = 9
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(622, 24)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblfwiFechaHasta.TabIndex = 31
        Me.lblfwiFechaHasta.Text = "- Hasta"
        '
        'FwiFamilia
        '
        Me.FwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(304, 72)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(90, 23)
        Me.FwiFamilia.TabIndex = 6
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(232, 72)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiFamilia.TabIndex = 32
        Me.lblFwiFamilia.Text = "Familia"
        '
        'fwiProveedor
        '
        Me.fwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(112, 96)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(90, 23)
        Me.fwiProveedor.TabIndex = 3
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(16, 96)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProveedor.TabIndex = 34
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.lblFwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.FwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalCantidad)
        Me.PicTotales.Controls.Add(Me.FwiTotalCantidad)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 261)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(776, 32)
        Me.PicTotales.TabIndex = 37
        '
        'lblFwiTotalImporte
        '
        Me.lblFwiTotalImporte.Location = New System.Drawing.Point(560, 8)
        Me.lblFwiTotalImporte.Name = "lblFwiTotalImporte"
        Me.lblFwiTotalImporte.Size = New System.Drawing.Size(85, 13)
        Me.lblFwiTotalImporte.TabIndex = 40
        Me.lblFwiTotalImporte.Text = "Total Importe"
        '
        'FwiTotalImporte
        '
        Me.FwiTotalImporte.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalImporte.Enabled = False
        Me.FwiTotalImporte.Location = New System.Drawing.Point(648, 8)
        Me.FwiTotalImporte.Name = "FwiTotalImporte"
        Me.FwiTotalImporte.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalImporte.TabIndex = 39
        '
        'lblFwiTotalCantidad
        '
        Me.lblFwiTotalCantidad.Location = New System.Drawing.Point(344, 8)
        Me.lblFwiTotalCantidad.Name = "lblFwiTotalCantidad"
        Me.lblFwiTotalCantidad.Size = New System.Drawing.Size(90, 13)
        Me.lblFwiTotalCantidad.TabIndex = 41
        Me.lblFwiTotalCantidad.Text = "Total Cantidad"
        '
        'FwiTotalCantidad
        '
        Me.FwiTotalCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalCantidad.Enabled = False
        Me.FwiTotalCantidad.Location = New System.Drawing.Point(440, 8)
        Me.FwiTotalCantidad.Name = "FwiTotalCantidad"
        Me.FwiTotalCantidad.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalCantidad.TabIndex = 38
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        GridEXLayout2.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = GridEXLayout2
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(528, 72)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(90, 21)
        Me.cmbEmpresaGrupo.TabIndex = 11
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(424, 72)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 53
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(512, 96)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 13
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(424, 96)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 12
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'CIDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(784, 509)
        Me.EntityName = "AlbaranCompraLinea"
        Me.Name = "CIDetallada"
        Me.ViewName = "VFrmEstadisticaACDetalladaA"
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
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
