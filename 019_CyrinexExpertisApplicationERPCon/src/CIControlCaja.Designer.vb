Partial Class CIControlCaja
  Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region " Código generado por el Diseñador de Windows Forms "

  'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
  Friend WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents TabObras As Cyrinex.Expertis.Engine.UI.Tab
  Friend WithEvents lblBancoPropio As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents AdvBancoPropio As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents TbResumenCaja As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents TbMovimientos As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents GridMovimientos As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents TbVentas As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents GridVentasEfectivo As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents TbCompras As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents GridComprasEfectivo As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents TbVentasTarjeta As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents TbOtrasVentas As Janus.Windows.UI.Tab.UITabPage
  Friend WithEvents GridVentasTarjeta As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents GridOtrasVentas As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents LblAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblTipoArticulo As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblFamiliaArticulo As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvTipoArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvFamiliaArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents LblSaldoCaja As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblTotalIngCaja As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblIngresosEfectCaja As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblIngresosEfectAlb As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents NtbIngresosAlbaran As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents NtbIngresosCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents NtbTotalIngresos As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents NtbTotalCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents LblSaldoInicialCaja As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents NtbSaldoInicialCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents FrmIngresos As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents FrmResultadoCaja As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents Frame3 As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents LblTotalGastosCaja As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblGastosEfectCaja As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblGastosFact As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents NtbTotalGastos As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents NtbGastosCaja As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents NtbGastosFactura As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Friend WithEvents FrmGastos As Cyrinex.Expertis.Engine.UI.Frame
  Friend WithEvents LblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents AdvFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents GrdAlbAparcados As Cyrinex.Expertis.Engine.UI.Grid
  Friend WithEvents TbAlbAparcados As Janus.Windows.UI.Tab.UITabPage
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim GridVentasEfectivo_Layout_0 As Janus.Windows.GridEX.GridEXLayout
    Dim GridVentasTarjeta_Layout_0 As Janus.Windows.GridEX.GridEXLayout
    Dim GridOtrasVentas_Layout_0 As Janus.Windows.GridEX.GridEXLayout
    Dim GridMovimientos_Layout_0 As Janus.Windows.GridEX.GridEXLayout
    Dim GridComprasEfectivo_Layout_0 As Janus.Windows.GridEX.GridEXLayout
    Dim GrdAlbAparcados_Layout_0 As Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CIControlCaja))
    GridVentasEfectivo_Layout_0 = New Janus.Windows.GridEX.GridEXLayout()
    GridVentasTarjeta_Layout_0 = New Janus.Windows.GridEX.GridEXLayout()
    GridOtrasVentas_Layout_0 = New Janus.Windows.GridEX.GridEXLayout()
    GridMovimientos_Layout_0 = New Janus.Windows.GridEX.GridEXLayout()
    GridComprasEfectivo_Layout_0 = New Janus.Windows.GridEX.GridEXLayout()
    GrdAlbAparcados_Layout_0 = New Janus.Windows.GridEX.GridEXLayout()
    Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblTipoArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblFamiliaArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvTipoArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvFamiliaArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblBancoPropio = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvBancoPropio = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.TabObras = New Cyrinex.Expertis.Engine.UI.Tab
    Me.TbResumenCaja = New Janus.Windows.UI.Tab.UITabPage
    Me.FrmGastos = New Cyrinex.Expertis.Engine.UI.Frame
    Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblTotalGastosCaja = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblGastosEfectCaja = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblGastosFact = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbTotalGastos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.NtbGastosCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.NtbGastosFactura = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.FrmIngresos = New Cyrinex.Expertis.Engine.UI.Frame
    Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblIngresosEfectAlb = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblTotalIngCaja = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbIngresosAlbaran = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.NtbIngresosCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.NtbTotalIngresos = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblIngresosEfectCaja = New Cyrinex.Expertis.Engine.UI.Label
    Me.FrmResultadoCaja = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblSaldoCaja = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbSaldoInicialCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblSaldoInicialCaja = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbTotalCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.TbVentas = New Janus.Windows.UI.Tab.UITabPage
    Me.GridVentasEfectivo = New Cyrinex.Expertis.Engine.UI.Grid
    Me.TbVentasTarjeta = New Janus.Windows.UI.Tab.UITabPage
    Me.GridVentasTarjeta = New Cyrinex.Expertis.Engine.UI.Grid
    Me.TbOtrasVentas = New Janus.Windows.UI.Tab.UITabPage
    Me.GridOtrasVentas = New Cyrinex.Expertis.Engine.UI.Grid
    Me.TbMovimientos = New Janus.Windows.UI.Tab.UITabPage
    Me.GridMovimientos = New Cyrinex.Expertis.Engine.UI.Grid
    Me.TbCompras = New Janus.Windows.UI.Tab.UITabPage
    Me.GridComprasEfectivo = New Cyrinex.Expertis.Engine.UI.Grid
    Me.TbAlbAparcados = New Janus.Windows.UI.Tab.UITabPage
    Me.GrdAlbAparcados = New Cyrinex.Expertis.Engine.UI.Grid
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    Me.FilterPanel.SuspendLayout()
    CType(Me.TabObras, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabObras.SuspendLayout()
    Me.TbResumenCaja.SuspendLayout()
    Me.FrmGastos.SuspendLayout()
    Me.FrmIngresos.SuspendLayout()
    Me.FrmResultadoCaja.SuspendLayout()
    Me.TbVentas.SuspendLayout()
    CType(Me.GridVentasEfectivo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TbVentasTarjeta.SuspendLayout()
    CType(Me.GridVentasTarjeta, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TbOtrasVentas.SuspendLayout()
    CType(Me.GridOtrasVentas, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TbMovimientos.SuspendLayout()
    CType(Me.GridMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TbCompras.SuspendLayout()
    CType(Me.GridComprasEfectivo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TbAlbAparcados.SuspendLayout()
    CType(Me.GrdAlbAparcados, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'CheckAll
    '
    Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
    Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
    Me.CheckAll.Text = ""
    '
    'UncheckAll
    '
    Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
    Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
    Me.UncheckAll.Text = ""
    '
    'ExecuteActions
    '
    Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
    Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
    Me.ExecuteActions.Text = ""
    '
    'ExecuteQuery
    '
    Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
    Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
    Me.ExecuteQuery.Text = ""
    '
    'ShowAllCheckedItems
    '
    Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
    Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
    Me.ShowAllCheckedItems.Text = ""
    '
    'ClearFilter
    '
    Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
    Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
    Me.ClearFilter.Text = ""
    '
    'Export
    '
    Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
    Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
    Me.Export.Text = ""
    '
    'Toolbar
    '
    Me.Toolbar.Name = "Toolbar"
    Me.Toolbar.Size = New System.Drawing.Size(264, 26)
    '
    'Menubar
    '
    Me.Menubar.Name = "Menubar"
    '
    'MainPanel
    '
    Me.MainPanel.Controls.Add(Me.TabObras)
    Me.MainPanel.Controls.Add(Me.FilterPanel)
    Me.MainPanel.Name = "MainPanel"
    Me.MainPanel.Size = New System.Drawing.Size(688, 425)
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 425)
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.LblCentroGestion)
    Me.FilterPanel.Controls.Add(Me.AdvCentroGestion)
    Me.FilterPanel.Controls.Add(Me.LblTipoArticulo)
    Me.FilterPanel.Controls.Add(Me.LblFamiliaArticulo)
    Me.FilterPanel.Controls.Add(Me.AdvTipoArticulo)
    Me.FilterPanel.Controls.Add(Me.AdvFamiliaArticulo)
    Me.FilterPanel.Controls.Add(Me.LblAlbaranDesde)
    Me.FilterPanel.Controls.Add(Me.LblAlbaranHasta)
    Me.FilterPanel.Controls.Add(Me.AdvAlbaranDesde)
    Me.FilterPanel.Controls.Add(Me.AdvAlbaranHasta)
    Me.FilterPanel.Controls.Add(Me.lblBancoPropio)
    Me.FilterPanel.Controls.Add(Me.AdvBancoPropio)
    Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
    Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
    Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
    Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
    Me.FilterPanel.Controls.Add(Me.lblOperario)
    Me.FilterPanel.Controls.Add(Me.AdvOperario)
    Me.FilterPanel.Controls.Add(Me.LblFacturaDesde)
    Me.FilterPanel.Controls.Add(Me.LblFacturaHasta)
    Me.FilterPanel.Controls.Add(Me.AdvFacturaDesde)
    Me.FilterPanel.Controls.Add(Me.AdvFacturaHasta)
    Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.FilterPanel.Location = New System.Drawing.Point(0, 305)
    Me.FilterPanel.Name = "FilterPanel"
    Me.FilterPanel.Size = New System.Drawing.Size(688, 120)
    Me.FilterPanel.TabIndex = 0
    Me.FilterPanel.TabStop = False
    Me.FilterPanel.Text = " Criterios de Selección  "
    '
    'LblCentroGestion
    '
    Me.LblCentroGestion.Location = New System.Drawing.Point(256, 24)
    Me.LblCentroGestion.Name = "LblCentroGestion"
    Me.LblCentroGestion.Size = New System.Drawing.Size(89, 17)
    Me.LblCentroGestion.TabIndex = 92
    Me.LblCentroGestion.Text = "Centro Gestión"
    Me.LblCentroGestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvCentroGestion
    '
    Me.AdvCentroGestion.DisplayField = "IDCentroGestion"
    Me.AdvCentroGestion.EntityName = "CentroGestion"
    Me.AdvCentroGestion.Location = New System.Drawing.Point(360, 24)
    Me.AdvCentroGestion.Name = "AdvCentroGestion"
    Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
    Me.AdvCentroGestion.Size = New System.Drawing.Size(104, 23)
    Me.AdvCentroGestion.TabIndex = 3
    '
    'LblTipoArticulo
    '
    Me.LblTipoArticulo.Location = New System.Drawing.Point(256, 56)
    Me.LblTipoArticulo.Name = "LblTipoArticulo"
    Me.LblTipoArticulo.Size = New System.Drawing.Size(75, 17)
    Me.LblTipoArticulo.TabIndex = 90
    Me.LblTipoArticulo.Text = "Tipo Artículo"
    Me.LblTipoArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblFamiliaArticulo
    '
    Me.LblFamiliaArticulo.Location = New System.Drawing.Point(256, 88)
    Me.LblFamiliaArticulo.Name = "LblFamiliaArticulo"
    Me.LblFamiliaArticulo.Size = New System.Drawing.Size(92, 17)
    Me.LblFamiliaArticulo.TabIndex = 89
    Me.LblFamiliaArticulo.Text = "Familia Artículo"
    Me.LblFamiliaArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvTipoArticulo
    '
    Me.AdvTipoArticulo.DisplayField = "IDTipo"
    Me.AdvTipoArticulo.EntityName = "TipoArticulo"
    Me.AdvTipoArticulo.Location = New System.Drawing.Point(360, 56)
    Me.AdvTipoArticulo.Name = "AdvTipoArticulo"
    Me.AdvTipoArticulo.SecondaryDataFields = "IDTipo"
    Me.AdvTipoArticulo.Size = New System.Drawing.Size(104, 23)
    Me.AdvTipoArticulo.TabIndex = 4
    '
    'AdvFamiliaArticulo
    '
    Me.AdvFamiliaArticulo.DisplayField = "IDFamiliaArticulo"
    Me.AdvFamiliaArticulo.EntityName = "FamiliaArticulo"
    Me.AdvFamiliaArticulo.Location = New System.Drawing.Point(360, 88)
    Me.AdvFamiliaArticulo.Name = "AdvFamiliaArticulo"
    Me.AdvFamiliaArticulo.SecondaryDataFields = "IDFamiliaArticulo"
    Me.AdvFamiliaArticulo.Size = New System.Drawing.Size(104, 23)
    Me.AdvFamiliaArticulo.TabIndex = 5
    '
    'LblAlbaranDesde
    '
    Me.LblAlbaranDesde.Location = New System.Drawing.Point(8, 56)
    Me.LblAlbaranDesde.Name = "LblAlbaranDesde"
    Me.LblAlbaranDesde.Size = New System.Drawing.Size(87, 17)
    Me.LblAlbaranDesde.TabIndex = 86
    Me.LblAlbaranDesde.Text = "Albarán Desde"
    Me.LblAlbaranDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblAlbaranHasta
    '
    Me.LblAlbaranHasta.Location = New System.Drawing.Point(8, 88)
    Me.LblAlbaranHasta.Name = "LblAlbaranHasta"
    Me.LblAlbaranHasta.Size = New System.Drawing.Size(84, 17)
    Me.LblAlbaranHasta.TabIndex = 85
    Me.LblAlbaranHasta.Text = "Albarán Hasta"
    Me.LblAlbaranHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvAlbaranDesde
    '
    Me.AdvAlbaranDesde.DisplayField = "NAlbaran"
    Me.AdvAlbaranDesde.EntityName = "AlbaranVentaCabecera"
    Me.AdvAlbaranDesde.Location = New System.Drawing.Point(112, 56)
    Me.AdvAlbaranDesde.Name = "AdvAlbaranDesde"
    Me.AdvAlbaranDesde.SecondaryDataFields = "IDAlbaran"
    Me.AdvAlbaranDesde.Size = New System.Drawing.Size(112, 23)
    Me.AdvAlbaranDesde.TabIndex = 1
    '
    'AdvAlbaranHasta
    '
    Me.AdvAlbaranHasta.DisplayField = "NAlbaran"
    Me.AdvAlbaranHasta.EntityName = "AlbaranVentaCabecera"
    Me.AdvAlbaranHasta.Location = New System.Drawing.Point(112, 88)
    Me.AdvAlbaranHasta.Name = "AdvAlbaranHasta"
    Me.AdvAlbaranHasta.SecondaryDataFields = "IDAlbaran"
    Me.AdvAlbaranHasta.Size = New System.Drawing.Size(112, 23)
    Me.AdvAlbaranHasta.TabIndex = 2
    '
    'lblBancoPropio
    '
    Me.lblBancoPropio.Location = New System.Drawing.Point(8, 24)
    Me.lblBancoPropio.Name = "lblBancoPropio"
    Me.lblBancoPropio.Size = New System.Drawing.Size(78, 17)
    Me.lblBancoPropio.TabIndex = 81
    Me.lblBancoPropio.Tag = "IdRec=5860;"
    Me.lblBancoPropio.Text = "Banco Propio"
    Me.lblBancoPropio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvBancoPropio
    '
    Me.AdvBancoPropio.EntityName = "BancoPropio"
    Me.AdvBancoPropio.Location = New System.Drawing.Point(112, 24)
    Me.AdvBancoPropio.Name = "AdvBancoPropio"
    Me.AdvBancoPropio.SecondaryDataFields = "IDBancoPropio"
    Me.AdvBancoPropio.Size = New System.Drawing.Size(112, 23)
    Me.AdvBancoPropio.TabIndex = 0
    Me.AdvBancoPropio.ViewName = "advCaja"
    '
    'LblFechaDesde
    '
    Me.LblFechaDesde.Location = New System.Drawing.Point(488, 24)
    Me.LblFechaDesde.Name = "LblFechaDesde"
    Me.LblFechaDesde.Size = New System.Drawing.Size(76, 17)
    Me.LblFechaDesde.TabIndex = 78
    Me.LblFechaDesde.Tag = "IdRec=4841;"
    Me.LblFechaDesde.Text = "Fecha Desde"
    Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ClbFechaDesde
    '
    Me.ClbFechaDesde.Location = New System.Drawing.Point(576, 24)
    Me.ClbFechaDesde.Name = "ClbFechaDesde"
    Me.ClbFechaDesde.Size = New System.Drawing.Size(104, 21)
    Me.ClbFechaDesde.TabIndex = 7
    '
    'LblFechaHasta
    '
    Me.LblFechaHasta.Location = New System.Drawing.Point(488, 56)
    Me.LblFechaHasta.Name = "LblFechaHasta"
    Me.LblFechaHasta.Size = New System.Drawing.Size(72, 17)
    Me.LblFechaHasta.TabIndex = 76
    Me.LblFechaHasta.Text = "Fecha hasta"
    Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ClbFechaHasta
    '
    Me.ClbFechaHasta.Location = New System.Drawing.Point(576, 56)
    Me.ClbFechaHasta.Name = "ClbFechaHasta"
    Me.ClbFechaHasta.Size = New System.Drawing.Size(104, 21)
    Me.ClbFechaHasta.TabIndex = 6
    '
    'lblOperario
    '
    Me.lblOperario.Location = New System.Drawing.Point(8, 26)
    Me.lblOperario.Name = "lblOperario"
    Me.lblOperario.Size = New System.Drawing.Size(53, 17)
    Me.lblOperario.TabIndex = 74
    Me.lblOperario.Tag = "IdRec=5860;"
    Me.lblOperario.Text = "Operario"
    Me.lblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvOperario
    '
    Me.AdvOperario.EntityName = "Operario"
    Me.AdvOperario.Location = New System.Drawing.Point(112, 24)
    Me.AdvOperario.Name = "AdvOperario"
    Me.AdvOperario.SecondaryDataFields = "IDOperario"
    Me.AdvOperario.Size = New System.Drawing.Size(112, 23)
    Me.AdvOperario.TabIndex = 0
    Me.AdvOperario.ViewName = "tbMaestroOperario"
    Me.AdvOperario.Visible = False
    '
    'LblFacturaDesde
    '
    Me.LblFacturaDesde.Location = New System.Drawing.Point(8, 56)
    Me.LblFacturaDesde.Name = "LblFacturaDesde"
    Me.LblFacturaDesde.Size = New System.Drawing.Size(86, 17)
    Me.LblFacturaDesde.TabIndex = 96
    Me.LblFacturaDesde.Text = "Factura Desde"
    Me.LblFacturaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.LblFacturaDesde.Visible = False
    '
    'LblFacturaHasta
    '
    Me.LblFacturaHasta.Location = New System.Drawing.Point(8, 88)
    Me.LblFacturaHasta.Name = "LblFacturaHasta"
    Me.LblFacturaHasta.Size = New System.Drawing.Size(83, 17)
    Me.LblFacturaHasta.TabIndex = 95
    Me.LblFacturaHasta.Text = "Factura Hasta"
    Me.LblFacturaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.LblFacturaHasta.Visible = False
    '
    'AdvFacturaDesde
    '
    Me.AdvFacturaDesde.DisplayField = "NFactura"
    Me.AdvFacturaDesde.EntityName = "FacturaCompraCabecera"
    Me.AdvFacturaDesde.Location = New System.Drawing.Point(112, 56)
    Me.AdvFacturaDesde.Name = "AdvFacturaDesde"
    Me.AdvFacturaDesde.SecondaryDataFields = "IDFactura"
    Me.AdvFacturaDesde.Size = New System.Drawing.Size(112, 23)
    Me.AdvFacturaDesde.TabIndex = 1
    Me.AdvFacturaDesde.Visible = False
    '
    'AdvFacturaHasta
    '
    Me.AdvFacturaHasta.DisplayField = "NFactura"
    Me.AdvFacturaHasta.EntityName = "FacturaCompraCabecera"
    Me.AdvFacturaHasta.Location = New System.Drawing.Point(112, 88)
    Me.AdvFacturaHasta.Name = "AdvFacturaHasta"
    Me.AdvFacturaHasta.SecondaryDataFields = "IDFactura"
    Me.AdvFacturaHasta.Size = New System.Drawing.Size(112, 23)
    Me.AdvFacturaHasta.TabIndex = 2
    Me.AdvFacturaHasta.Visible = False
    '
    'TabObras
    '
    Me.TabObras.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
    Me.TabObras.Controls.Add(Me.TbResumenCaja)
    Me.TabObras.Controls.Add(Me.TbVentas)
    Me.TabObras.Controls.Add(Me.TbVentasTarjeta)
    Me.TabObras.Controls.Add(Me.TbOtrasVentas)
    Me.TabObras.Controls.Add(Me.TbMovimientos)
    Me.TabObras.Controls.Add(Me.TbCompras)
    Me.TabObras.Controls.Add(Me.TbAlbAparcados)
    Me.TabObras.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TabObras.Location = New System.Drawing.Point(0, 0)
    Me.TabObras.Name = "TabObras"
    Me.TabObras.Size = New System.Drawing.Size(688, 305)
    Me.TabObras.TabIndex = 4
    Me.TabObras.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TbResumenCaja, Me.TbVentas, Me.TbVentasTarjeta, Me.TbOtrasVentas, Me.TbMovimientos, Me.TbCompras, Me.TbAlbAparcados})
    Me.TabObras.Text = "Varios"
    Me.TabObras.UseThemes = True
    '
    'TbResumenCaja
    '
    Me.TbResumenCaja.Controls.Add(Me.FrmGastos)
    Me.TbResumenCaja.Controls.Add(Me.FrmIngresos)
    Me.TbResumenCaja.Controls.Add(Me.FrmResultadoCaja)
    Me.TbResumenCaja.Key = "TbResumenCaja"
    Me.TbResumenCaja.Location = New System.Drawing.Point(1, 22)
    Me.TbResumenCaja.Name = "TbResumenCaja"
    Me.TbResumenCaja.Size = New System.Drawing.Size(686, 282)
    Me.TbResumenCaja.TabIndex = 5
    Me.TbResumenCaja.Text = "Resumen Caja"
    '
    'FrmGastos
    '
    Me.FrmGastos.Controls.Add(Me.Frame3)
    Me.FrmGastos.Controls.Add(Me.LblTotalGastosCaja)
    Me.FrmGastos.Controls.Add(Me.LblGastosEfectCaja)
    Me.FrmGastos.Controls.Add(Me.LblGastosFact)
    Me.FrmGastos.Controls.Add(Me.NtbTotalGastos)
    Me.FrmGastos.Controls.Add(Me.NtbGastosCaja)
    Me.FrmGastos.Controls.Add(Me.NtbGastosFactura)
    Me.FrmGastos.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FrmGastos.Location = New System.Drawing.Point(320, 0)
    Me.FrmGastos.Name = "FrmGastos"
    Me.FrmGastos.Size = New System.Drawing.Size(366, 178)
    Me.FrmGastos.TabIndex = 20
    Me.FrmGastos.TabStop = False
    Me.FrmGastos.Text = "Resumen Gastos"
    '
    'Frame3
    '
    Me.Frame3.Location = New System.Drawing.Point(224, 96)
    Me.Frame3.Name = "Frame3"
    Me.Frame3.Size = New System.Drawing.Size(136, 3)
    Me.Frame3.TabIndex = 22
    Me.Frame3.TabStop = False
    '
    'LblTotalGastosCaja
    '
    Me.LblTotalGastosCaja.Location = New System.Drawing.Point(8, 136)
    Me.LblTotalGastosCaja.Name = "LblTotalGastosCaja"
    Me.LblTotalGastosCaja.Size = New System.Drawing.Size(105, 17)
    Me.LblTotalGastosCaja.TabIndex = 21
    Me.LblTotalGastosCaja.Text = "Total Gastos Caja"
    Me.LblTotalGastosCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblGastosEfectCaja
    '
    Me.LblGastosEfectCaja.Location = New System.Drawing.Point(8, 56)
    Me.LblGastosEfectCaja.Name = "LblGastosEfectCaja"
    Me.LblGastosEfectCaja.Size = New System.Drawing.Size(142, 17)
    Me.LblGastosEfectCaja.TabIndex = 20
    Me.LblGastosEfectCaja.Text = "Gastos Efectivo por caja"
    Me.LblGastosEfectCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblGastosFact
    '
    Me.LblGastosFact.Location = New System.Drawing.Point(8, 24)
    Me.LblGastosFact.Name = "LblGastosFact"
    Me.LblGastosFact.Size = New System.Drawing.Size(223, 17)
    Me.LblGastosFact.TabIndex = 19
    Me.LblGastosFact.Text = "Gastos Efectivo por factura de compra"
    Me.LblGastosFact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbTotalGastos
    '
    Me.NtbTotalGastos.Enabled = False
    Me.NtbTotalGastos.Location = New System.Drawing.Point(239, 136)
    Me.NtbTotalGastos.Name = "NtbTotalGastos"
    Me.NtbTotalGastos.ReadOnly = True
    Me.NtbTotalGastos.Size = New System.Drawing.Size(120, 21)
    Me.NtbTotalGastos.TabIndex = 18
    '
    'NtbGastosCaja
    '
    Me.NtbGastosCaja.Enabled = False
    Me.NtbGastosCaja.Location = New System.Drawing.Point(239, 56)
    Me.NtbGastosCaja.Name = "NtbGastosCaja"
    Me.NtbGastosCaja.ReadOnly = True
    Me.NtbGastosCaja.Size = New System.Drawing.Size(120, 21)
    Me.NtbGastosCaja.TabIndex = 17
    '
    'NtbGastosFactura
    '
    Me.NtbGastosFactura.Enabled = False
    Me.NtbGastosFactura.Location = New System.Drawing.Point(239, 24)
    Me.NtbGastosFactura.Name = "NtbGastosFactura"
    Me.NtbGastosFactura.ReadOnly = True
    Me.NtbGastosFactura.Size = New System.Drawing.Size(120, 21)
    Me.NtbGastosFactura.TabIndex = 16
    '
    'FrmIngresos
    '
    Me.FrmIngresos.Controls.Add(Me.Frame1)
    Me.FrmIngresos.Controls.Add(Me.LblIngresosEfectAlb)
    Me.FrmIngresos.Controls.Add(Me.LblTotalIngCaja)
    Me.FrmIngresos.Controls.Add(Me.NtbIngresosAlbaran)
    Me.FrmIngresos.Controls.Add(Me.NtbIngresosCaja)
    Me.FrmIngresos.Controls.Add(Me.NtbTotalIngresos)
    Me.FrmIngresos.Controls.Add(Me.LblIngresosEfectCaja)
    Me.FrmIngresos.Dock = System.Windows.Forms.DockStyle.Left
    Me.FrmIngresos.Location = New System.Drawing.Point(0, 0)
    Me.FrmIngresos.Name = "FrmIngresos"
    Me.FrmIngresos.Size = New System.Drawing.Size(320, 178)
    Me.FrmIngresos.TabIndex = 18
    Me.FrmIngresos.TabStop = False
    Me.FrmIngresos.Text = "Resumen Ingresos"
    '
    'Frame1
    '
    Me.Frame1.Location = New System.Drawing.Point(176, 96)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(136, 2)
    Me.Frame1.TabIndex = 14
    Me.Frame1.TabStop = False
    '
    'LblIngresosEfectAlb
    '
    Me.LblIngresosEfectAlb.Location = New System.Drawing.Point(8, 24)
    Me.LblIngresosEfectAlb.Name = "LblIngresosEfectAlb"
    Me.LblIngresosEfectAlb.Size = New System.Drawing.Size(172, 17)
    Me.LblIngresosEfectAlb.TabIndex = 7
    Me.LblIngresosEfectAlb.Text = "Ingresos Efectivo por albarán"
    Me.LblIngresosEfectAlb.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'LblTotalIngCaja
    '
    Me.LblTotalIngCaja.Location = New System.Drawing.Point(8, 136)
    Me.LblTotalIngCaja.Name = "LblTotalIngCaja"
    Me.LblTotalIngCaja.Size = New System.Drawing.Size(138, 17)
    Me.LblTotalIngCaja.TabIndex = 11
    Me.LblTotalIngCaja.Text = "Total Ingresos por Caja"
    Me.LblTotalIngCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbIngresosAlbaran
    '
    Me.NtbIngresosAlbaran.Enabled = False
    Me.NtbIngresosAlbaran.Location = New System.Drawing.Point(192, 24)
    Me.NtbIngresosAlbaran.Name = "NtbIngresosAlbaran"
    Me.NtbIngresosAlbaran.ReadOnly = True
    Me.NtbIngresosAlbaran.Size = New System.Drawing.Size(120, 21)
    Me.NtbIngresosAlbaran.TabIndex = 4
    '
    'NtbIngresosCaja
    '
    Me.NtbIngresosCaja.Enabled = False
    Me.NtbIngresosCaja.Location = New System.Drawing.Point(192, 56)
    Me.NtbIngresosCaja.Name = "NtbIngresosCaja"
    Me.NtbIngresosCaja.ReadOnly = True
    Me.NtbIngresosCaja.Size = New System.Drawing.Size(120, 21)
    Me.NtbIngresosCaja.TabIndex = 2
    '
    'NtbTotalIngresos
    '
    Me.NtbTotalIngresos.Enabled = False
    Me.NtbTotalIngresos.Location = New System.Drawing.Point(192, 136)
    Me.NtbTotalIngresos.Name = "NtbTotalIngresos"
    Me.NtbTotalIngresos.ReadOnly = True
    Me.NtbTotalIngresos.Size = New System.Drawing.Size(120, 21)
    Me.NtbTotalIngresos.TabIndex = 1
    '
    'LblIngresosEfectCaja
    '
    Me.LblIngresosEfectCaja.Location = New System.Drawing.Point(8, 56)
    Me.LblIngresosEfectCaja.Name = "LblIngresosEfectCaja"
    Me.LblIngresosEfectCaja.Size = New System.Drawing.Size(153, 17)
    Me.LblIngresosEfectCaja.TabIndex = 9
    Me.LblIngresosEfectCaja.Text = "Ingresos Efectivo por caja"
    Me.LblIngresosEfectCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'FrmResultadoCaja
    '
    Me.FrmResultadoCaja.Controls.Add(Me.LblSaldoCaja)
    Me.FrmResultadoCaja.Controls.Add(Me.NtbSaldoInicialCaja)
    Me.FrmResultadoCaja.Controls.Add(Me.LblSaldoInicialCaja)
    Me.FrmResultadoCaja.Controls.Add(Me.NtbTotalCaja)
    Me.FrmResultadoCaja.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.FrmResultadoCaja.Location = New System.Drawing.Point(0, 178)
    Me.FrmResultadoCaja.Name = "FrmResultadoCaja"
    Me.FrmResultadoCaja.Size = New System.Drawing.Size(686, 104)
    Me.FrmResultadoCaja.TabIndex = 19
    Me.FrmResultadoCaja.TabStop = False
    Me.FrmResultadoCaja.Text = "Resultado Caja"
    '
    'LblSaldoCaja
    '
    Me.LblSaldoCaja.AutoSize = False
    Me.LblSaldoCaja.Location = New System.Drawing.Point(200, 64)
    Me.LblSaldoCaja.Name = "LblSaldoCaja"
    Me.LblSaldoCaja.Size = New System.Drawing.Size(103, 17)
    Me.LblSaldoCaja.TabIndex = 13
    Me.LblSaldoCaja.Text = "Saldo Caja"
    Me.LblSaldoCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbSaldoInicialCaja
    '
    Me.NtbSaldoInicialCaja.Enabled = False
    Me.NtbSaldoInicialCaja.Location = New System.Drawing.Point(320, 24)
    Me.NtbSaldoInicialCaja.Name = "NtbSaldoInicialCaja"
    Me.NtbSaldoInicialCaja.ReadOnly = True
    Me.NtbSaldoInicialCaja.Size = New System.Drawing.Size(120, 21)
    Me.NtbSaldoInicialCaja.TabIndex = 16
    '
    'LblSaldoInicialCaja
    '
    Me.LblSaldoInicialCaja.AutoSize = False
    Me.LblSaldoInicialCaja.Location = New System.Drawing.Point(200, 24)
    Me.LblSaldoInicialCaja.Name = "LblSaldoInicialCaja"
    Me.LblSaldoInicialCaja.Size = New System.Drawing.Size(103, 17)
    Me.LblSaldoInicialCaja.TabIndex = 17
    Me.LblSaldoInicialCaja.Text = "Saldo Inicial Caja"
    Me.LblSaldoInicialCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbTotalCaja
    '
    Me.NtbTotalCaja.Enabled = False
    Me.NtbTotalCaja.Location = New System.Drawing.Point(320, 64)
    Me.NtbTotalCaja.Name = "NtbTotalCaja"
    Me.NtbTotalCaja.ReadOnly = True
    Me.NtbTotalCaja.Size = New System.Drawing.Size(120, 21)
    Me.NtbTotalCaja.TabIndex = 0
    '
    'TbVentas
    '
    Me.TbVentas.Controls.Add(Me.GridVentasEfectivo)
    Me.TbVentas.Key = "TbVentas"
    Me.TbVentas.Location = New System.Drawing.Point(1, 22)
    Me.TbVentas.Name = "TbVentas"
    Me.TbVentas.Size = New System.Drawing.Size(686, 282)
    Me.TbVentas.TabIndex = 1
    Me.TbVentas.Text = "Ventas Efectivo"
    Me.TbVentas.Visible = False
    '
    'GridVentasEfectivo
    '
    Me.GridVentasEfectivo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridVentasEfectivo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridVentasEfectivo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridVentasEfectivo_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAlbaran""><Caption>IDAlbaran</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""NAlbaran""><Caption>Albaran</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</Key><Position>1</Position><Width>78</Width></Column1><Column2 ID=""FechaAlbaran""><Caption>Fecha Albarán</Caption><DataMember>FechaAlbaran</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaAlbaran</Key><Position>2</Position><Width>91</Width></Column2><Column3 ID=""IDFormaPago""><Caption>IDFormaPago</Caption><DataMember>IDFormaPago</DataMember><Key>IDFormaPago</Key><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""DescFormaPago""><Caption>DescFormaPago</Caption><DataMember>DescFormaPago</DataMember><Key>DescFormaPago</Key><Position>4</Position><Visible>False</Visible></Column4><Column5 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>5</Position><Width>76</Width></Column5><Column6 ID=""DescArticulo""><Caption>Desc. Artículo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>6</Position><Width>291</Width></Column6><Column7 ID=""QServida""><Caption>Cantidad</Caption><DataMember>QServida</DataMember><Key>QServida</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>71</Width></Column7><Column8 ID=""PVP""><Caption>P.V.P.</Caption><DataMember>PVP</DataMember><Key>PVP</Key><Position>8</Position><Width>70</Width></Column8><Column9 ID=""Dto1""><Caption>Dto.1</Caption><DataMember>Dto1</DataMember><Key>Dto1</Key><Position>9</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column9><Column10 ID=""ImpTotal""><Caption>Imp. Total</Caption><DataMember>ImpTotal</DataMember><Key>ImpTotal</Key><Position>10</Position><TextAlignment>Far</TextAlignment><Width>139</Width></Column10><Column11 ID=""Estado""><Caption>Estado</Caption><DataMember>Estado</DataMember><Key>Estado</Key><Position>11</Position></Column11><Column12 ID=""IDCentroGestion""><Caption>IDCentroGestion</Caption><DataMember>IDCentroGestion</DataMember><Key>IDCentroGestion</Key><Position>12</Position><Visible>False</Visible></Column12><Column13 ID=""IDCliente""><Caption>IDCliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>13</Position><Visible>False</Visible></Column13><Column14 ID=""ImportePVP""><Caption>ImportePVP</Caption><DataMember>ImportePVP</DataMember><Key>ImportePVP</Key><Position>14</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column14><Column15 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>15</Position><Visible>False</Visible></Column15><Column16 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>16</Position><Visible>False</Visible></Column16><Column17 ID=""IDBancoPropio""><Caption>IDBancoPropio</Caption><DataMember>IDBancoPropio</DataMember><Key>IDBancoPropio</Key><Position>17</Position><Visible>False</Visible></Column17><Column18 ID=""ImpTotalA""><Caption>ImpTotalA</Caption><DataMember>ImpTotalA</DataMember><Key>ImpTotalA</Key><Position>18</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column18><Column19 ID=""ImpTotalB""><Caption>ImpTotalB</Caption><DataMember>ImpTotalB</DataMember><Key>ImpTotalB</Key><Position>19</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column19></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>6</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
    Me.GridVentasEfectivo.DesignTimeLayout = GridVentasEfectivo_Layout_0
    Me.GridVentasEfectivo.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridVentasEfectivo.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridVentasEfectivo.EntityName = "AlbaranVentaCabecera"
    Me.GridVentasEfectivo.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridVentasEfectivo.KeyField = "IDAlbaran"
    Me.GridVentasEfectivo.Location = New System.Drawing.Point(0, 0)
    Me.GridVentasEfectivo.Name = "GridVentasEfectivo"
    Me.GridVentasEfectivo.PrimaryDataFields = Nothing
    Me.GridVentasEfectivo.SecondaryDataFields = Nothing
    Me.GridVentasEfectivo.Size = New System.Drawing.Size(686, 282)
    Me.GridVentasEfectivo.TabIndex = 2
    Me.GridVentasEfectivo.Tag = ""
    Me.GridVentasEfectivo.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridVentasEfectivo.ViewName = "vFrmMntoTPVGestionCajaVentas"
    '
    'TbVentasTarjeta
    '
    Me.TbVentasTarjeta.Controls.Add(Me.GridVentasTarjeta)
    Me.TbVentasTarjeta.Key = "TbVentasTarjeta"
    Me.TbVentasTarjeta.Location = New System.Drawing.Point(1, 22)
    Me.TbVentasTarjeta.Name = "TbVentasTarjeta"
    Me.TbVentasTarjeta.Size = New System.Drawing.Size(686, 282)
    Me.TbVentasTarjeta.TabIndex = 6
    Me.TbVentasTarjeta.Text = "Ventas Tarjeta"
    '
    'GridVentasTarjeta
    '
    Me.GridVentasTarjeta.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridVentasTarjeta.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridVentasTarjeta.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridVentasTarjeta_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAlbaran""><Caption>IDAlbaran</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""NAlbaran""><Caption>Albaran</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</Key><Position>1</Position><Width>78</Width></Column1><Column2 ID=""FechaAlbaran""><Caption>Fecha Albaran</Caption><DataMember>FechaAlbaran</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaAlbaran</Key><Position>2</Position><Width>91</Width></Column2><Column3 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>3</Position><Width>76</Width></Column3><Column4 ID=""DescArticulo""><Caption>Desc. Artículo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>4</Position><Width>291</Width></Column4><Column5 ID=""QServida""><Caption>Cantidad</Caption><DataMember>QServida</DataMember><Key>QServida</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>71</Width></Column5><Column6 ID=""PVP""><Caption>P.V.P.</Caption><DataMember>PVP</DataMember><Key>PVP</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>70</Width></Column6><Column7 ID=""Dto1""><Caption>Dto.1</Caption><DataMember>Dto1</DataMember><Key>Dto1</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column7><Column8 ID=""ImpTotal""><Caption>Imp. Total</Caption><DataMember>ImpTotal</DataMember><Key>ImpTotal</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>139</Width></Column8><Column9 ID=""Estado""><Caption>Estado</Caption><DataMember>Estado</DataMember><Key>Estado</Key><Position>9</Position></Column9><Column10 ID=""IDFormaPago""><Caption>IDFormaPago</Caption><DataMember>IDFormaPago</DataMember><Key>IDFormaPago</Key><Position>10</Position><Visible>False</Visible></Column10><Column11 ID=""DescFormaPago""><Caption>DescFormaPago</Caption><DataMember>DescFormaPago</DataMember><Key>DescFormaPago</Key><Position>11</Position><Visible>False</Visible></Column11><Column12 ID=""IDCentroGestion""><Caption>IDCentroGestion</Caption><DataMember>IDCentroGestion</DataMember><Key>IDCentroGestion</Key><Position>12</Position><Visible>False</Visible></Column12><Column13 ID=""IDCliente""><Caption>IDCliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>13</Position><Visible>False</Visible></Column13><Column14 ID=""ImportePVP""><Caption>ImportePVP</Caption><DataMember>ImportePVP</DataMember><Key>ImportePVP</Key><Position>14</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column14><Column15 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>15</Position><Visible>False</Visible></Column15><Column16 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>16</Position><Visible>False</Visible></Column16><Column17 ID=""IDBancoPropio""><Caption>IDBancoPropio</Caption><DataMember>IDBancoPropio</DataMember><Key>IDBancoPropio</Key><Position>17</Position><Visible>False</Visible></Column17><Column18 ID=""ImpTotalA""><Caption>ImpTotalA</Caption><DataMember>ImpTotalA</DataMember><Key>ImpTotalA</Key><Position>18</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column18><Column19 ID=""ImpTotalB""><Caption>ImpTotalB</Caption><DataMember>ImpTotalB</DataMember><Key>ImpTotalB</Key><Position>19</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column19></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.GridVentasTarjeta.DesignTimeLayout = GridVentasTarjeta_Layout_0
    Me.GridVentasTarjeta.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridVentasTarjeta.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridVentasTarjeta.EntityName = "AlbaranVentaCabecera"
    Me.GridVentasTarjeta.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridVentasTarjeta.KeyField = "IDAlbaran"
    Me.GridVentasTarjeta.Location = New System.Drawing.Point(0, 0)
    Me.GridVentasTarjeta.Name = "GridVentasTarjeta"
    Me.GridVentasTarjeta.PrimaryDataFields = Nothing
    Me.GridVentasTarjeta.SecondaryDataFields = Nothing
    Me.GridVentasTarjeta.Size = New System.Drawing.Size(686, 282)
    Me.GridVentasTarjeta.TabIndex = 0
    Me.GridVentasTarjeta.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridVentasTarjeta.ViewName = "vFrmMntoTPVGestionCajaVentas"
    '
    'TbOtrasVentas
    '
    Me.TbOtrasVentas.Controls.Add(Me.GridOtrasVentas)
    Me.TbOtrasVentas.Key = "TbOtrasVentas"
    Me.TbOtrasVentas.Location = New System.Drawing.Point(1, 22)
    Me.TbOtrasVentas.Name = "TbOtrasVentas"
    Me.TbOtrasVentas.Size = New System.Drawing.Size(686, 282)
    Me.TbOtrasVentas.TabIndex = 7
    Me.TbOtrasVentas.Text = "Otras Ventas"
    '
    'GridOtrasVentas
    '
    Me.GridOtrasVentas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridOtrasVentas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridOtrasVentas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridOtrasVentas_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAlbaran""><Caption>IDAlbaran</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""NAlbaran""><Caption>Albaran</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</Key><Position>1</Position><Width>78</Width></Column1><Column2 ID=""FechaAlbaran""><Caption>Fecha Albaran</Caption><DataMember>FechaAlbaran</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaAlbaran</Key><Position>2</Position><Width>91</Width></Column2><Column3 ID=""IDArticulo""><Caption>Articulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>3</Position><Width>76</Width></Column3><Column4 ID=""DescArticulo""><Caption>Desc. Articulo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>4</Position><Width>291</Width></Column4><Column5 ID=""QServida""><Caption>Cantidad</Caption><DataMember>QServida</DataMember><Key>QServida</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>71</Width></Column5><Column6 ID=""PVP""><Caption>P.V.P.</Caption><DataMember>PVP</DataMember><Key>PVP</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>70</Width></Column6><Column7 ID=""Dto1""><Caption>Dto.1</Caption><DataMember>Dto1</DataMember><Key>Dto1</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column7><Column8 ID=""ImpTotal""><Caption>Imp. Total</Caption><DataMember>ImpTotal</DataMember><Key>ImpTotal</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>139</Width></Column8><Column9 ID=""Estado""><Caption>Estado</Caption><DataMember>Estado</DataMember><Key>Estado</Key><Position>9</Position></Column9><Column10 ID=""IDFormaPago""><Caption>IDFormaPago</Caption><DataMember>IDFormaPago</DataMember><Key>IDFormaPago</Key><Position>10</Position><Visible>False</Visible></Column10><Column11 ID=""DescFormaPago""><Caption>DescFormaPago</Caption><DataMember>DescFormaPago</DataMember><Key>DescFormaPago</Key><Position>11</Position><Visible>False</Visible></Column11><Column12 ID=""IDCentroGestion""><Caption>IDCentroGestion</Caption><DataMember>IDCentroGestion</DataMember><Key>IDCentroGestion</Key><Position>12</Position><Visible>False</Visible></Column12><Column13 ID=""IDCliente""><Caption>IDCliente</Caption><DataMember>IDCliente</DataMember><Key>IDCliente</Key><Position>13</Position><Visible>False</Visible></Column13><Column14 ID=""ImportePVP""><Caption>ImportePVP</Caption><DataMember>ImportePVP</DataMember><Key>ImportePVP</Key><Position>14</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column14><Column15 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>15</Position><Visible>False</Visible></Column15><Column16 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>16</Position><Visible>False</Visible></Column16><Column17 ID=""IDBancoPropio""><Caption>IDBancoPropio</Caption><DataMember>IDBancoPropio</DataMember><Key>IDBancoPropio</Key><Position>17</Position><Visible>False</Visible></Column17><Column18 ID=""ImpTotalA""><Caption>ImpTotalA</Caption><DataMember>ImpTotalA</DataMember><Key>ImpTotalA</Key><Position>18</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column18><Column19 ID=""ImpTotalB""><Caption>ImpTotalB</Caption><DataMember>ImpTotalB</DataMember><Key>ImpTotalB</Key><Position>19</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column19></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.GridOtrasVentas.DesignTimeLayout = GridOtrasVentas_Layout_0
    Me.GridOtrasVentas.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridOtrasVentas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridOtrasVentas.EntityName = "AlbaranVentaCabecera"
    Me.GridOtrasVentas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GridOtrasVentas.KeyField = "IDAlbaran"
    Me.GridOtrasVentas.Location = New System.Drawing.Point(0, 0)
    Me.GridOtrasVentas.Name = "GridOtrasVentas"
    Me.GridOtrasVentas.PrimaryDataFields = Nothing
    Me.GridOtrasVentas.SecondaryDataFields = Nothing
    Me.GridOtrasVentas.Size = New System.Drawing.Size(686, 282)
    Me.GridOtrasVentas.TabIndex = 0
    Me.GridOtrasVentas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridOtrasVentas.ViewName = "vFrmMntoTPVGestionCajaVentas"
    '
    'TbMovimientos
    '
    Me.TbMovimientos.Controls.Add(Me.GridMovimientos)
    Me.TbMovimientos.Key = "TbMovimientosManuales"
    Me.TbMovimientos.Location = New System.Drawing.Point(1, 22)
    Me.TbMovimientos.Name = "TbMovimientos"
    Me.TbMovimientos.Size = New System.Drawing.Size(686, 282)
    Me.TbMovimientos.TabIndex = 4
    Me.TbMovimientos.Text = "Movimientos Caja"
    Me.TbMovimientos.Visible = False
    '
    'GridMovimientos
    '
    Me.GridMovimientos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridMovimientos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridMovimientos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridMovimientos_Layout_0.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage", CType(resources.GetObject("resource"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage", CType(resources.GetObject("resource1"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage", CType(resources.GetObject("resource2"), System.Drawing.Bitmap)), New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column9.ButtonImage", CType(resources.GetObject("resource3"), System.Drawing.Bitmap))})
    GridMovimientos_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDDiarioCaja""><Caption>IDDiarioCaja</Caption><DataMember>IDDiarioCaja</DataMember><Key>IDDiarioCaja</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""IDOperario""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Column1.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Operario</Caption><DataMember>IDOperario</DataMember><Key>IDOperario</Key><MaxLength>10</MaxLength><Position>1</Position><Width>143</Width></Column1><Column2 ID=""DescOperario""><Caption>Desc. Operario</Caption><DataMember>DescOperario</DataMember><EditType>NoEdit</EditType><Key>DescOperario</Key><Position>2</Position><Width>137</Width></Column2><Column3 ID=""FechaApunte""><Caption>Fecha Apunte</Caption><DataMember>FechaApunte</DataMember><EditTarget>Text</EditTarget><EditType>CalendarCombo</EditType><FormatString>dd/MM/yy</FormatString><Key>FechaApunte</Key><Position>3</Position><Width>88</Width></Column3><Column4 ID=""IDBancoPropio""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Column4.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Banco Propio</Caption><DataMember>IDBancoPropio</DataMember><Key>IDBancoPropio</Key><MaxLength>10</MaxLength><Position>4</Position><Width>86</Width></Column4><Column5 ID=""DescBancoPropio""><Caption>Desc. Banco Propio</Caption><DataMember>DescBancoPropio</DataMember><EditType>NoEdit</EditType><Key>DescBancoPropio</Key><Position>5</Position><Width>171</Width></Column5><Column6 ID=""IDtipoMovimiento""><Caption>Tipo Movimiento</Caption><DataMember>IDtipoMovimiento</DataMember><EditType>DropDownList</EditType><Key>IDtipoMovimiento</Key><Position>6</Position><Width>144</Width></Column6><Column7 ID=""IDArticulo""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Column7.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><MaxLength>25</MaxLength><Position>7</Position><Width>73</Width></Column7><Column8 ID=""DescApunte""><Caption>Desc. Apunte</Caption><DataMember>DescApunte</DataMember><Key>DescApunte</Key><MaxLength>300</MaxLength><Position>8</Position><Width>183</Width></Column8><Column9 ID=""IDCContable""><ButtonImage Reference=""GridEXLayoutData.RootTable.Columns.Column9.ButtonImage"" /><ButtonStyle>Image</ButtonStyle><Caption>C. Contable</Caption><DataMember>IDCContable</DataMember><Key>IDCContable</Key><MaxLength>10</MaxLength><Position>9</Position><Width>179</Width></Column9><Column10 ID=""GeneraFactura""><Caption>Genera Factura</Caption><ColumnType>CheckBox</ColumnType><DataMember>GeneraFactura</DataMember><EditType>CheckBox</EditType><Key>GeneraFactura</Key><Position>10</Position></Column10><Column11 ID=""Contabilizado""><Caption>Contabilizado</Caption><ColumnType>CheckBox</ColumnType><DataMember>Contabilizado</DataMember><EditType>CheckBox</EditType><Key>Contabilizado</Key><Position>11</Position><Width>86</Width></Column11><Column12 ID=""ImporteA""><Caption>Importe</Caption><DataMember>ImporteA</DataMember><EditTarget>Text</EditTarget><FormatString>#,0.0#######</FormatString><Key>ImporteA</Key><MaxLength>15</MaxLength><Position>12</Position><TextAlignment>Far</TextAlignment><Width>188</Width></Column12></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.GridMovimientos.DesignTimeLayout = GridMovimientos_Layout_0
    Me.GridMovimientos.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridMovimientos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridMovimientos.EntityName = "ControlCaja"
    Me.GridMovimientos.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridMovimientos.Location = New System.Drawing.Point(0, 0)
    Me.GridMovimientos.Name = "GridMovimientos"
    Me.GridMovimientos.PrimaryDataFields = Nothing
    Me.GridMovimientos.RequeryManually = True
    Me.GridMovimientos.SecondaryDataFields = Nothing
    Me.GridMovimientos.Size = New System.Drawing.Size(686, 282)
    Me.GridMovimientos.TabIndex = 10
    Me.GridMovimientos.Tag = "IdRec=5878:11097:5301:11300:11301:11302:6957:4564:5885:5165:5861:5288:5862:5863:5847:5865:5840:5866:5841:5319:;"
    Me.GridMovimientos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridMovimientos.ViewName = "vControlCajaMovimientos"
    '
    'TbCompras
    '
    Me.TbCompras.Controls.Add(Me.GridComprasEfectivo)
    Me.TbCompras.Key = "TbCompras"
    Me.TbCompras.Location = New System.Drawing.Point(1, 22)
    Me.TbCompras.Name = "TbCompras"
    Me.TbCompras.Size = New System.Drawing.Size(686, 282)
    Me.TbCompras.TabIndex = 0
    Me.TbCompras.Text = "Compras Factura"
    '
    'GridComprasEfectivo
    '
    Me.GridComprasEfectivo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridComprasEfectivo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GridComprasEfectivo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GridComprasEfectivo_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDFactura""><Caption>IDFactura</Caption><DataMember>IDFactura</DataMember><Key>IDFactura</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""NFactura""><Caption>Factura</Caption><DataMember>NFactura</DataMember><Key>NFactura</Key><Position>1</Position><Width>78</Width></Column1><Column2 ID=""FechaAlbaran""><Caption>Fecha Factura</Caption><DataMember>FechaAlbaran</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaAlbaran</Key><Position>2</Position><Width>91</Width></Column2><Column3 ID=""IDArticulo""><Caption>Articulo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>3</Position><Width>76</Width></Column3><Column4 ID=""DescArticulo""><Caption>Desc. Articulo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>4</Position><Width>291</Width></Column4><Column5 ID=""Cantidad""><Caption>Cantidad</Caption><DataMember>Cantidad</DataMember><Key>Cantidad</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>71</Width></Column5><Column6 ID=""Precio""><Caption>P.V.P.</Caption><DataMember>Precio</DataMember><Key>Precio</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>70</Width></Column6><Column7 ID=""Dto1""><Caption>Dto.1</Caption><DataMember>Dto1</DataMember><Key>Dto1</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column7><Column8 ID=""ImpTotal""><Caption>Imp. Total</Caption><DataMember>ImpTotal</DataMember><Key>ImpTotal</Key><Position>8</Position><TextAlignment>Far</TextAlignment><Width>139</Width></Column8><Column9 ID=""Estado""><Caption>Estado</Caption><DataMember>Estado</DataMember><Key>Estado</Key><Position>9</Position></Column9><Column10 ID=""IDFormaPago""><Caption>IDFormaPago</Caption><DataMember>IDFormaPago</DataMember><Key>IDFormaPago</Key><Position>10</Position><Visible>False</Visible></Column10><Column11 ID=""DescFormaPago""><Caption>DescFormaPago</Caption><DataMember>DescFormaPago</DataMember><Key>DescFormaPago</Key><Position>11</Position><Visible>False</Visible></Column11><Column12 ID=""IDCentroGestion""><Caption>IDCentroGestion</Caption><DataMember>IDCentroGestion</DataMember><Key>IDCentroGestion</Key><Position>12</Position><Visible>False</Visible></Column12><Column13 ID=""Importe""><Caption>Importe</Caption><DataMember>Importe</DataMember><Key>Importe</Key><Position>13</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column13><Column14 ID=""IDTipo""><Caption>IDTipo</Caption><DataMember>IDTipo</DataMember><Key>IDTipo</Key><Position>14</Position><Visible>False</Visible></Column14><Column15 ID=""IDFamilia""><Caption>IDFamilia</Caption><DataMember>IDFamilia</DataMember><Key>IDFamilia</Key><Position>15</Position><Visible>False</Visible></Column15></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.GridComprasEfectivo.DesignTimeLayout = GridComprasEfectivo_Layout_0
    Me.GridComprasEfectivo.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GridComprasEfectivo.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
    Me.GridComprasEfectivo.EntityName = "FacturaCompraCabecera"
    Me.GridComprasEfectivo.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.GridComprasEfectivo.Location = New System.Drawing.Point(0, 0)
    Me.GridComprasEfectivo.Name = "GridComprasEfectivo"
    Me.GridComprasEfectivo.PrimaryDataFields = Nothing
    Me.GridComprasEfectivo.SecondaryDataFields = Nothing
    Me.GridComprasEfectivo.Size = New System.Drawing.Size(686, 282)
    Me.GridComprasEfectivo.TabIndex = 14
    Me.GridComprasEfectivo.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GridComprasEfectivo.ViewName = "vfrmMntoTPVGestionCajaCompras"
    '
    'TbAlbAparcados
    '
    Me.TbAlbAparcados.Controls.Add(Me.GrdAlbAparcados)
    Me.TbAlbAparcados.Key = "TbAlbAparcados"
    Me.TbAlbAparcados.Location = New System.Drawing.Point(1, 22)
    Me.TbAlbAparcados.Name = "TbAlbAparcados"
    Me.TbAlbAparcados.Size = New System.Drawing.Size(686, 282)
    Me.TbAlbAparcados.TabIndex = 8
    Me.TbAlbAparcados.Text = "Albaranes Aparcados"
    '
    'GrdAlbAparcados
    '
    Me.GrdAlbAparcados.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
    Me.GrdAlbAparcados.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    GrdAlbAparcados_Layout_0.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDVendedor""><Caption>Vendedor</Caption><DataMember>IDVendedor</DataMember><Key>IDVendedor</Key><Position>0</Position></Column0><Column1 ID=""DescVendedor""><Caption>Desc. Vendedor</Caption><DataMember>DescVendedor</DataMember><Key>DescVendedor</Key><Position>1</Position><Width>244</Width></Column1><Column2 ID=""IDAlbaran""><Caption>IDAlbaran</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""NAlbaran""><Caption>Ticket</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</Key><Position>3</Position><Width>65</Width></Column3><Column4 ID=""FechaAlbaran""><Caption>Fecha</Caption><DataMember>FechaAlbaran</DataMember><Key>FechaAlbaran</Key><Position>4</Position><Width>111</Width></Column4><Column5 ID=""ImpTotal""><Caption>Importe</Caption><DataMember>ImpTotal</DataMember><Key>ImpTotal</Key><Position>5</Position><Width>142</Width></Column5><Column6 ID=""IDCentroGestion""><Caption>IDCentroGestion</Caption><DataMember>IDCentroGestion</DataMember><Key>IDCentroGestion</Key><Position>6</Position><Visible>False</Visible></Column6><Column7 ID=""Aparcado""><Caption>Aparcado</Caption><DataMember>Aparcado</DataMember><Key>Aparcado</Key><Position>7</Position><Visible>False</Visible></Column7></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
    Me.GrdAlbAparcados.DesignTimeLayout = GrdAlbAparcados_Layout_0
    Me.GrdAlbAparcados.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GrdAlbAparcados.EntityName = "AlbaranVentaCabecera"
    Me.GrdAlbAparcados.Location = New System.Drawing.Point(0, 0)
    Me.GrdAlbAparcados.Name = "GrdAlbAparcados"
    Me.GrdAlbAparcados.PrimaryDataFields = Nothing
    Me.GrdAlbAparcados.SecondaryDataFields = Nothing
    Me.GrdAlbAparcados.Size = New System.Drawing.Size(686, 282)
    Me.GrdAlbAparcados.TabIndex = 0
    Me.GrdAlbAparcados.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.GrdAlbAparcados.ViewName = "vFrmTPVAlbAparcados"
    '
    'CIControlCaja
    '
    Me.AllowUpdate = True
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(696, 509)
    Me.EntityName = ""
    Me.Name = "CIControlCaja"
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    Me.FilterPanel.ResumeLayout(False)
    CType(Me.TabObras, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabObras.ResumeLayout(False)
    Me.TbResumenCaja.ResumeLayout(False)
    Me.FrmGastos.ResumeLayout(False)
    Me.FrmIngresos.ResumeLayout(False)
    Me.FrmResultadoCaja.ResumeLayout(False)
    Me.TbVentas.ResumeLayout(False)
    CType(Me.GridVentasEfectivo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TbVentasTarjeta.ResumeLayout(False)
    CType(Me.GridVentasTarjeta, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TbOtrasVentas.ResumeLayout(False)
    CType(Me.GridOtrasVentas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TbMovimientos.ResumeLayout(False)
    CType(Me.GridMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TbCompras.ResumeLayout(False)
    CType(Me.GridComprasEfectivo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TbAlbAparcados.ResumeLayout(False)
    CType(Me.GrdAlbAparcados, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

#End Region

End Class
