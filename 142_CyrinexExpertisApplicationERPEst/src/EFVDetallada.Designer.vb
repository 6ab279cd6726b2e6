Partial Public Class EFVDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim layout2 As Janus.Windows.GridEX.GridEXLayout
        Dim layout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        layout2 = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EFVDetallada))
        Me.FwiCentroDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCentroDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiCentroHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCentroHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDObra = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDAlbaran = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblFwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalCantidad = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTotalImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTotalImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.cmbEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEmpresaGrupo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkFiltrado = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblFwiGrupoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiGrupoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ChkDetalle = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PicTotales.SuspendLayout()
        CType(Me.cmbEmpresaGrupo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ChkDetalle)
        Me.FilterPanel.Controls.Add(Me.lblFwiGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.fwiGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.ChkFiltrado)
        Me.FilterPanel.Controls.Add(Me.cmbEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblEmpresaGrupo)
        Me.FilterPanel.Controls.Add(Me.lblFwiCentroHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdContador)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDObra)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDAlbaran)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiCliente)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.FwiIdContador)
        Me.FilterPanel.Controls.Add(Me.FwiCentroDesde)
        Me.FilterPanel.Controls.Add(Me.FwiCentroHasta)
        Me.FilterPanel.Controls.Add(Me.FwiIDObra)
        Me.FilterPanel.Controls.Add(Me.FwiIDAlbaran)
        Me.FilterPanel.Controls.Add(Me.FwiIDPedido)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiCentroDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 245)
        Me.FilterPanel.Size = New System.Drawing.Size(744, 176)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PicTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(744, 245)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PicTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        layout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = layout1
        Me.Grid.EntityName = "FacturaVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(744, 213)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmEstadisticaFVDetalladaA"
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
        Me.MainPanel.Size = New System.Drawing.Size(744, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(744, 421)
        '
        'FwiCentroDesde
        '
        Me.FwiCentroDesde.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCentroDesde.EntityName = "CentroGestion"
        Me.FwiCentroDesde.Location = New System.Drawing.Point(640, 50)
        Me.FwiCentroDesde.Name = "FwiCentroDesde"
        Me.FwiCentroDesde.PrimaryDataFields = "IDCentroGestion"
        Me.FwiCentroDesde.SecondaryDataFields = "IDCentroGestion"
        Me.FwiCentroDesde.Size = New System.Drawing.Size(96, 23)
        Me.FwiCentroDesde.TabIndex = 12
        Me.FwiCentroDesde.ViewName = "tbMaestroCentroGestion"
        '
        'lblFwiCentroDesde
        '
        Me.lblFwiCentroDesde.Location = New System.Drawing.Point(554, 50)
        Me.lblFwiCentroDesde.Name = "lblFwiCentroDesde"
        Me.lblFwiCentroDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblFwiCentroDesde.TabIndex = 0
        Me.lblFwiCentroDesde.Text = "Centro Desde"
        '
        'FwiCentroHasta
        '
        Me.FwiCentroHasta.DisabledBackColor = System.Drawing.Color.White
        Me.FwiCentroHasta.EntityName = "CentroGestion"
        Me.FwiCentroHasta.Location = New System.Drawing.Point(640, 74)
        Me.FwiCentroHasta.Name = "FwiCentroHasta"
        Me.FwiCentroHasta.PrimaryDataFields = "IDCentroGestion"
        Me.FwiCentroHasta.SecondaryDataFields = "IDCentroGestion"
        Me.FwiCentroHasta.Size = New System.Drawing.Size(96, 23)
        Me.FwiCentroHasta.TabIndex = 13
        Me.FwiCentroHasta.ViewName = "tbMaestroCentroGestion"
        '
        'lblFwiCentroHasta
        '
        Me.lblFwiCentroHasta.Location = New System.Drawing.Point(554, 74)
        Me.lblFwiCentroHasta.Name = "lblFwiCentroHasta"
        Me.lblFwiCentroHasta.Size = New System.Drawing.Size(82, 13)
        Me.lblFwiCentroHasta.TabIndex = 21
        Me.lblFwiCentroHasta.Text = "Centro Hasta"
        '
        'FwiIdContador
        '
        Me.FwiIdContador.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdContador.EntityName = "EntidadContador"
        Me.FwiIdContador.Location = New System.Drawing.Point(239, 49)
        Me.FwiIdContador.Name = "FwiIdContador"
        Me.FwiIdContador.PrimaryDataFields = "IDContador"
        Me.FwiIdContador.SecondaryDataFields = "IDContador"
        Me.FwiIdContador.Size = New System.Drawing.Size(80, 23)
        Me.FwiIdContador.TabIndex = 4
        Me.FwiIdContador.ViewName = "tbEntidadContador"
        '
        'lblFwiIdContador
        '
        Me.lblFwiIdContador.Location = New System.Drawing.Point(175, 49)
        Me.lblFwiIdContador.Name = "lblFwiIdContador"
        Me.lblFwiIdContador.Size = New System.Drawing.Size(60, 13)
        Me.lblFwiIdContador.TabIndex = 23
        Me.lblFwiIdContador.Text = "Contador"
        '
        'FwiIDObra
        '
        Me.FwiIDObra.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDObra.DisplayField = "NObra"
        Me.FwiIDObra.EntityName = "ObraCabecera"
        Me.FwiIDObra.Location = New System.Drawing.Point(438, 49)
        Me.FwiIDObra.Name = "FwiIDObra"
        Me.FwiIDObra.PrimaryDataFields = "IDObra"
        Me.FwiIDObra.SecondaryDataFields = "IDObra"
        Me.FwiIDObra.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDObra.TabIndex = 8
        Me.FwiIDObra.ViewName = "tbObraCabecera"
        '
        'lblFwiIDObra
        '
        Me.lblFwiIDObra.Location = New System.Drawing.Point(334, 54)
        Me.lblFwiIDObra.Name = "lblFwiIDObra"
        Me.lblFwiIDObra.Size = New System.Drawing.Size(35, 13)
        Me.lblFwiIDObra.TabIndex = 25
        Me.lblFwiIDObra.Text = "Obra"
        '
        'FwiIDAlbaran
        '
        Me.FwiIDAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDAlbaran.DisplayField = "NAlbaran"
        Me.FwiIDAlbaran.EntityName = "AlbaranVentaCabecera"
        Me.FwiIDAlbaran.Location = New System.Drawing.Point(93, 97)
        Me.FwiIDAlbaran.Name = "FwiIDAlbaran"
        Me.FwiIDAlbaran.PrimaryDataFields = "IDAlbaran"
        Me.FwiIDAlbaran.SecondaryDataFields = "IDAlbaran"
        Me.FwiIDAlbaran.Size = New System.Drawing.Size(76, 23)
        Me.FwiIDAlbaran.TabIndex = 2
        Me.FwiIDAlbaran.ViewName = "tbAlbaranVentaCabecera"
        '
        'lblFwiIDAlbaran
        '
        Me.lblFwiIDAlbaran.Location = New System.Drawing.Point(7, 97)
        Me.lblFwiIDAlbaran.Name = "lblFwiIDAlbaran"
        Me.lblFwiIDAlbaran.Size = New System.Drawing.Size(51, 13)
        Me.lblFwiIDAlbaran.TabIndex = 27
        Me.lblFwiIDAlbaran.Text = "Albaran"
        '
        'FwiIDPedido
        '
        Me.FwiIDPedido.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPedido.DisplayField = "NPedido"
        Me.FwiIDPedido.EntityName = "PedidoVentaCabecera"
        Me.FwiIDPedido.Location = New System.Drawing.Point(93, 121)
        Me.FwiIDPedido.Name = "FwiIDPedido"
        Me.FwiIDPedido.PrimaryDataFields = "IDPedido"
        Me.FwiIDPedido.SecondaryDataFields = "IDPedido"
        Me.FwiIDPedido.Size = New System.Drawing.Size(76, 23)
        Me.FwiIDPedido.TabIndex = 3
        Me.FwiIDPedido.ViewName = "tbPedidoVentaCabecera"
        '
        'lblFwiIDPedido
        '
        Me.lblFwiIDPedido.Location = New System.Drawing.Point(7, 121)
        Me.lblFwiIDPedido.Name = "lblFwiIDPedido"
        Me.lblFwiIDPedido.Size = New System.Drawing.Size(45, 13)
        Me.lblFwiIDPedido.TabIndex = 29
        Me.lblFwiIDPedido.Text = "Pedido"
        '
        'fwiFacturaDesde
        '
        Me.fwiFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaDesde.EntityName = "FacturaVentaCabecera"
        Me.fwiFacturaDesde.Location = New System.Drawing.Point(93, 49)
        Me.fwiFacturaDesde.Name = "fwiFacturaDesde"
        Me.fwiFacturaDesde.PrimaryDataFields = "NFactura"
        Me.fwiFacturaDesde.SecondaryDataFields = "NFactura"
        Me.fwiFacturaDesde.Size = New System.Drawing.Size(76, 23)
        Me.fwiFacturaDesde.TabIndex = 0
        Me.fwiFacturaDesde.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFacturaDesde
        '
        Me.lblfwiFacturaDesde.Location = New System.Drawing.Point(6, 51)
        Me.lblfwiFacturaDesde.Name = "lblfwiFacturaDesde"
        Me.lblfwiFacturaDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiFacturaDesde.TabIndex = 31
        Me.lblfwiFacturaDesde.Text = "Nº Ftra. Desde"
        '
        'fwiFacturaHasta
        '
        Me.fwiFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFacturaHasta.EntityName = "FacturaVentaCabecera"
        Me.fwiFacturaHasta.Location = New System.Drawing.Point(93, 73)
        Me.fwiFacturaHasta.Name = "fwiFacturaHasta"
        Me.fwiFacturaHasta.PrimaryDataFields = "NFactura"
        Me.fwiFacturaHasta.SecondaryDataFields = "NFactura"
        Me.fwiFacturaHasta.Size = New System.Drawing.Size(76, 23)
        Me.fwiFacturaHasta.TabIndex = 1
        Me.fwiFacturaHasta.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFacturaHasta
        '
        Me.lblfwiFacturaHasta.Location = New System.Drawing.Point(6, 75)
        Me.lblfwiFacturaHasta.Name = "lblfwiFacturaHasta"
        Me.lblfwiFacturaHasta.Size = New System.Drawing.Size(87, 13)
        Me.lblfwiFacturaHasta.TabIndex = 33
        Me.lblfwiFacturaHasta.Text = "Nº Ftra. Hasta"
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(239, 97)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(80, 23)
        Me.fwiTipo.TabIndex = 6
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(175, 97)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 35
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(640, 99)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaDesde.TabIndex = 14
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(554, 101)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 37
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(640, 123)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.fwiFechaHasta.TabIndex = 15
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(554, 125)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 38
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiArticulo
        '
        Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(239, 73)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(80, 23)
        Me.fwiArticulo.TabIndex = 5
        Me.fwiArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(175, 73)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiArticulo.TabIndex = 39
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'FwiFamilia
        '
        Me.FwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(239, 121)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(80, 23)
        Me.FwiFamilia.TabIndex = 7
        Me.FwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(175, 121)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiFamilia.TabIndex = 41
        Me.lblFwiFamilia.Text = "Familia"
        '
        'fwiCliente
        '
        Me.fwiCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(438, 73)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(96, 23)
        Me.fwiCliente.TabIndex = 9
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiCliente
        '
        Me.lblfwiCliente.Location = New System.Drawing.Point(334, 78)
        Me.lblfwiCliente.Name = "lblfwiCliente"
        Me.lblfwiCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiCliente.TabIndex = 43
        Me.lblfwiCliente.Text = "Cliente"
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.lblFwiTotalCantidad)
        Me.PicTotales.Controls.Add(Me.FwiTotalCantidad)
        Me.PicTotales.Controls.Add(Me.lblFwiTotalImporte)
        Me.PicTotales.Controls.Add(Me.FwiTotalImporte)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 213)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(744, 32)
        Me.PicTotales.TabIndex = 11
        '
        'lblFwiTotalCantidad
        '
        Me.lblFwiTotalCantidad.Location = New System.Drawing.Point(280, 8)
        Me.lblFwiTotalCantidad.Name = "lblFwiTotalCantidad"
        Me.lblFwiTotalCantidad.Size = New System.Drawing.Size(89, 13)
        Me.lblFwiTotalCantidad.TabIndex = 49
        Me.lblFwiTotalCantidad.Text = "Total Cantidad"
        '
        'FwiTotalCantidad
        '
        Me.FwiTotalCantidad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalCantidad.Enabled = False
        Me.FwiTotalCantidad.Location = New System.Drawing.Point(368, 8)
        Me.FwiTotalCantidad.Name = "FwiTotalCantidad"
        Me.FwiTotalCantidad.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalCantidad.TabIndex = 48
        '
        'lblFwiTotalImporte
        '
        Me.lblFwiTotalImporte.Location = New System.Drawing.Point(488, 8)
        Me.lblFwiTotalImporte.Name = "lblFwiTotalImporte"
        Me.lblFwiTotalImporte.Size = New System.Drawing.Size(84, 13)
        Me.lblFwiTotalImporte.TabIndex = 50
        Me.lblFwiTotalImporte.Text = "Total Importe"
        '
        'FwiTotalImporte
        '
        Me.FwiTotalImporte.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTotalImporte.Enabled = False
        Me.FwiTotalImporte.Location = New System.Drawing.Point(576, 8)
        Me.FwiTotalImporte.Name = "FwiTotalImporte"
        Me.FwiTotalImporte.Size = New System.Drawing.Size(113, 21)
        Me.FwiTotalImporte.TabIndex = 47
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(645, 151)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaB.TabIndex = 17
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(557, 151)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(80, 19)
        Me.fwiMonedaA.TabIndex = 16
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'cmbEmpresaGrupo
        '
        Me.TryDataBinding(Me.cmbEmpresaGrupo, New System.Windows.Forms.Binding("Value", Me, "EmpresaGrupo", True))
        layout2.LayoutString = resources.GetString("cmbEmpresaGrupo_DesignTimeLayout.LayoutString")
        Me.cmbEmpresaGrupo.DesignTimeLayout = layout2
        Me.cmbEmpresaGrupo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEmpresaGrupo.Location = New System.Drawing.Point(438, 123)
        Me.cmbEmpresaGrupo.Name = "cmbEmpresaGrupo"
        Me.cmbEmpresaGrupo.SelectedIndex = -1
        Me.cmbEmpresaGrupo.SelectedItem = Nothing
        Me.cmbEmpresaGrupo.Size = New System.Drawing.Size(96, 21)
        Me.cmbEmpresaGrupo.TabIndex = 11
        '
        'lblEmpresaGrupo
        '
        Me.lblEmpresaGrupo.Location = New System.Drawing.Point(334, 127)
        Me.lblEmpresaGrupo.Name = "lblEmpresaGrupo"
        Me.lblEmpresaGrupo.Size = New System.Drawing.Size(102, 13)
        Me.lblEmpresaGrupo.TabIndex = 48
        Me.lblEmpresaGrupo.Text = "Empresas Grupo"
        '
        'ChkFiltrado
        '
        Me.ChkFiltrado.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkFiltrado.Checked = True
        Me.ChkFiltrado.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFiltrado.Location = New System.Drawing.Point(9, 20)
        Me.ChkFiltrado.Name = "ChkFiltrado"
        Me.ChkFiltrado.Size = New System.Drawing.Size(187, 23)
        Me.ChkFiltrado.TabIndex = 49
        Me.ChkFiltrado.Text = "Limitar Resultado Selección"
        '
        'lblFwiGrupoCliente
        '
        Me.lblFwiGrupoCliente.Location = New System.Drawing.Point(334, 102)
        Me.lblFwiGrupoCliente.Name = "lblFwiGrupoCliente"
        Me.lblFwiGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblFwiGrupoCliente.TabIndex = 51
        Me.lblFwiGrupoCliente.Text = "Grupo Cliente"
        '
        'fwiGrupoCliente
        '
        Me.fwiGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGrupoCliente.EntityName = "Cliente"
        Me.fwiGrupoCliente.Location = New System.Drawing.Point(438, 97)
        Me.fwiGrupoCliente.Name = "fwiGrupoCliente"
        Me.fwiGrupoCliente.PrimaryDataFields = "IDCliente"
        Me.fwiGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.fwiGrupoCliente.Size = New System.Drawing.Size(96, 23)
        Me.fwiGrupoCliente.TabIndex = 10
        Me.fwiGrupoCliente.ViewName = "tbMaestroCliente"
        '
        'ChkDetalle
        '
        Me.ChkDetalle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkDetalle.Location = New System.Drawing.Point(557, 20)
        Me.ChkDetalle.Name = "ChkDetalle"
        Me.ChkDetalle.Size = New System.Drawing.Size(179, 23)
        Me.ChkDetalle.TabIndex = 52
        Me.ChkDetalle.Text = "Detalle Componentes"
        '
        'EFVDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 509)
        Me.EntityName = "FacturaVentaLinea"
        Me.Name = "EFVDetallada"
        Me.ViewName = "VFrmEstadisticaFVDetalladaA"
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

    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents FwiCentroDesde As Cyrinex.Expertis.Engine.UI.AdvSearch   ' Filtro Centro Desde
    Friend WithEvents lblFwiCentroDesde As Cyrinex.Expertis.Engine.UI.Label    ' Etiqueta Filtro Centro Desde
    Friend WithEvents FwiCentroHasta As Cyrinex.Expertis.Engine.UI.AdvSearch   ' Filtro Centro Hasta
    Friend WithEvents lblFwiCentroHasta As Cyrinex.Expertis.Engine.UI.Label    ' Etiqueta Filtro Centro Hasta
    Friend WithEvents FwiIdContador As Cyrinex.Expertis.Engine.UI.AdvSearch    ' Filtro Contador
    Friend WithEvents lblFwiIdContador As Cyrinex.Expertis.Engine.UI.Label     ' Etiqueta Filtro Contador
    Friend WithEvents FwiIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch        ' Filtro Obra
    Friend WithEvents lblFwiIDObra As Cyrinex.Expertis.Engine.UI.Label         ' Etiqueta Filtro Obra
    Friend WithEvents FwiIDAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch     ' Filtro Albaran
    Friend WithEvents lblFwiIDAlbaran As Cyrinex.Expertis.Engine.UI.Label      ' Etiqueta Filtro Albaran
    Friend WithEvents FwiIDPedido As Cyrinex.Expertis.Engine.UI.AdvSearch      ' Filtro Pedido
    Friend WithEvents lblFwiIDPedido As Cyrinex.Expertis.Engine.UI.Label       ' Etiqueta Filtro Pedido
    Friend WithEvents fwiFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch  ' Filtro Factura Desde
    Friend WithEvents lblfwiFacturaDesde As Cyrinex.Expertis.Engine.UI.Label   ' Etiqueta Filtro Factura Desde
    Friend WithEvents fwiFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch  ' Filtro Factura Hasta
    Friend WithEvents lblfwiFacturaHasta As Cyrinex.Expertis.Engine.UI.Label   ' Etiqueta Filtro Facturas Hasta
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch          ' Filtro Tipo
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label           ' Etiqueta Filtro Tipo
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox  ' Filtro Fecha Desde
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label     ' Etiqueta Filtro Fecha Desde
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox  ' Filtro Fecha Hasta
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label     ' Etiqueta Filtro Fecha Hasta
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch      ' Filtro Artículo
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label       ' Etiqueta Filtro Artículo
    Friend WithEvents FwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch       ' Filtro Familia
    Friend WithEvents lblFwiFamilia As Cyrinex.Expertis.Engine.UI.Label        ' Etiqueta Filtro Familia
    Friend WithEvents fwiCliente As Cyrinex.Expertis.Engine.UI.AdvSearch       ' Filtro Cliente
    Friend WithEvents lblfwiCliente As Cyrinex.Expertis.Engine.UI.Label        ' Etiqueta Filtro Cliente
    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel           ' Panel de Totales
    Friend WithEvents lblFwiTotalCantidad As Cyrinex.Expertis.Engine.UI.Label  ' Etiqueta Total Cantidad
    Friend WithEvents FwiTotalCantidad As Cyrinex.Expertis.Engine.UI.NumericTextBox    ' Texto Total Cantidad
    Friend WithEvents lblFwiTotalImporte As Cyrinex.Expertis.Engine.UI.Label   ' Etiqueta Total Importe
    Friend WithEvents FwiTotalImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox     ' Texto Total Importe
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton     ' Radio Button Moneda B
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton     ' Radio Button Moneda A
    Friend WithEvents cmbEmpresaGrupo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ChkFiltrado As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblFwiGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkDetalle As Cyrinex.Expertis.Engine.UI.CheckBox        ' Checkbox para decidir si se quiere visualizar los artículos componentes de los Kit
    Friend WithEvents lblEmpresaGrupo As Cyrinex.Expertis.Engine.UI.Label

End Class
