Partial Class CISituacionFabrica
  Inherits Cyrinex.Expertis.Engine.UI.CIMnto

  'Requerido por el Diseñador de Windows Forms
  Private components As System.ComponentModel.IContainer

  'Descartar los recursos que se estén utilizando
  Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  Public WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblNOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblNOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblFechaCreacion As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblPendiente As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblIdAlmacen As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblIDCliente As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents ULblIDCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
  Public WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblActiva As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents LblPedido As Cyrinex.Expertis.Engine.UI.Label
  Public WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
  Public WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
  Public WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents NtbPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
  Public WithEvents AdvAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents CmbActiva As Cyrinex.Expertis.Engine.UI.ComboBox
  Public WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents AdvPedido As Cyrinex.Expertis.Engine.UI.AdvSearch
  Public WithEvents ClbFechaCreacion As Cyrinex.Expertis.Engine.UI.CalendarBox
  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms. 
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Protected Overridable Sub InitializeComponent()
    Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayoutData1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
    Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISituacionFabrica))
    Dim CmbActiva_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblNOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblNOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblFechaCreacion = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblPendiente = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.ULblIDCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblIDCliente = New Cyrinex.Expertis.Engine.UI.Label
    Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
    Me.CmbActiva = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.LblActiva = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.LblPedido = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaCreacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.FilterPanel.SuspendLayout()
    Me.CIMntoGridPanel.suspendlayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CmbActiva, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.ClbFechaCreacion)
    Me.FilterPanel.Controls.Add(Me.LblPedido)
    Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
    Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
    Me.FilterPanel.Controls.Add(Me.LblNOrdenDesde)
    Me.FilterPanel.Controls.Add(Me.LblNOrdenHasta)
    Me.FilterPanel.Controls.Add(Me.LblFechaCreacion)
    Me.FilterPanel.Controls.Add(Me.LblPendiente)
    Me.FilterPanel.Controls.Add(Me.LblIdAlmacen)
    Me.FilterPanel.Controls.Add(Me.LblIdArticulo)
    Me.FilterPanel.Controls.Add(Me.LblIDCliente)
    Me.FilterPanel.Controls.Add(Me.LblEstado)
    Me.FilterPanel.Controls.Add(Me.LblActiva)
    Me.FilterPanel.Controls.Add(Me.LblCentroGestion)
    Me.FilterPanel.Controls.Add(Me.AdvPedido)
    Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
    Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
    Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
    Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
    Me.FilterPanel.Controls.Add(Me.NtbPendiente)
    Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
    Me.FilterPanel.Controls.Add(Me.AdvArticulo)
    Me.FilterPanel.Controls.Add(Me.ULblIDCliente)
    Me.FilterPanel.Controls.Add(Me.AdvCliente)
    Me.FilterPanel.Controls.Add(Me.CmbEstado)
    Me.FilterPanel.Controls.Add(Me.CmbActiva)
    Me.FilterPanel.Controls.Add(Me.AdvCentroGestion)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 357)
    Me.FilterPanel.Size = New System.Drawing.Size(736, 120)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 357)
    '
    'Grid
    '
    Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
    Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NumberofCopies", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Unknown, "")})
    GridEXLayoutData1.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
    Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayoutData1})
    Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
    Me.Grid.EntityName = "OrdenFabricacion"
    Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
    Me.Grid.FrozenColumns = 2
    Me.Grid.KeyField = "Idorden"
    Me.Grid.PrimaryDataFields = ""
    Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Master
    Me.Grid.Size = New System.Drawing.Size(736, 357)
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.RowUpdate
    Me.Grid.UseCheck = True
    Me.Grid.ViewName = "vCtlCISituacionFabrica"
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
    Me.Toolbar.Size = New System.Drawing.Size(391, 28)
    '
    'Menubar
    '
    Me.Menubar.Location = New System.Drawing.Point(0, 28)
    '
    'MainPanel
    '
    Me.MainPanel.Size = New System.Drawing.Size(736, 477)
    '
    'ExecuteActions
    '
    Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 477)
    '
    'ClbFechaDesde
    '
    Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaDesde.Location = New System.Drawing.Point(72, 88)
    Me.ClbFechaDesde.Name = "ClbFechaDesde"
    Me.ClbFechaDesde.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaDesde.TabIndex = 4
    '
    'LblFechaDesde
    '
    Me.LblFechaDesde.Location = New System.Drawing.Point(8, 88)
    Me.LblFechaDesde.Name = "LblFechaDesde"
    Me.LblFechaDesde.Size = New System.Drawing.Size(58, 13)
    Me.LblFechaDesde.TabIndex = 0
    Me.LblFechaDesde.Text = "Fecha D-"
    '
    'ClbFechaHasta
    '
    Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaHasta.Location = New System.Drawing.Point(192, 88)
    Me.ClbFechaHasta.Name = "ClbFechaHasta"
    Me.ClbFechaHasta.Size = New System.Drawing.Size(88, 21)
    Me.ClbFechaHasta.TabIndex = 5
    '
    'LblFechaHasta
    '
    Me.LblFechaHasta.Location = New System.Drawing.Point(168, 88)
    Me.LblFechaHasta.Name = "LblFechaHasta"
    Me.LblFechaHasta.Size = New System.Drawing.Size(20, 13)
    Me.LblFechaHasta.TabIndex = 5
    Me.LblFechaHasta.Text = "H-"
    '
    'AdvOrdenDesde
    '
    Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
    Me.AdvOrdenDesde.DisplayField = "NOrden"
    Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
    Me.AdvOrdenDesde.Location = New System.Drawing.Point(72, 56)
    Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
    Me.AdvOrdenDesde.SecondaryDataFields = "IDOrden"
    Me.AdvOrdenDesde.Size = New System.Drawing.Size(87, 23)
    Me.AdvOrdenDesde.TabIndex = 2
    '
    'LblNOrdenDesde
    '
    Me.LblNOrdenDesde.Location = New System.Drawing.Point(8, 56)
    Me.LblNOrdenDesde.Name = "LblNOrdenDesde"
    Me.LblNOrdenDesde.Size = New System.Drawing.Size(60, 13)
    Me.LblNOrdenDesde.TabIndex = 6
    Me.LblNOrdenDesde.Text = "Orden D-"
    '
    'AdvOrdenHasta
    '
    Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
    Me.AdvOrdenHasta.DisplayField = "NOrden"
    Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
    Me.AdvOrdenHasta.Location = New System.Drawing.Point(192, 56)
    Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
    Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
    Me.AdvOrdenHasta.Size = New System.Drawing.Size(87, 23)
    Me.AdvOrdenHasta.TabIndex = 3
    '
    'LblNOrdenHasta
    '
    Me.LblNOrdenHasta.Location = New System.Drawing.Point(168, 56)
    Me.LblNOrdenHasta.Name = "LblNOrdenHasta"
    Me.LblNOrdenHasta.Size = New System.Drawing.Size(20, 13)
    Me.LblNOrdenHasta.TabIndex = 8
    Me.LblNOrdenHasta.Text = "H-"
    '
    'LblFechaCreacion
    '
    Me.LblFechaCreacion.Location = New System.Drawing.Point(584, 88)
    Me.LblFechaCreacion.Name = "LblFechaCreacion"
    Me.LblFechaCreacion.Size = New System.Drawing.Size(66, 13)
    Me.LblFechaCreacion.TabIndex = 10
    Me.LblFechaCreacion.Text = "F.Creación"
    '
    'NtbPendiente
    '
    Me.NtbPendiente.DisabledBackColor = System.Drawing.Color.White
    Me.NtbPendiente.Location = New System.Drawing.Point(509, 88)
    Me.NtbPendiente.Name = "NtbPendiente"
    Me.NtbPendiente.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.KeepNull
    Me.NtbPendiente.Size = New System.Drawing.Size(72, 21)
    Me.NtbPendiente.TabIndex = 11
    '
    'LblPendiente
    '
    Me.LblPendiente.Location = New System.Drawing.Point(429, 90)
    Me.LblPendiente.Name = "LblPendiente"
    Me.LblPendiente.Size = New System.Drawing.Size(76, 13)
    Me.LblPendiente.TabIndex = 13
    Me.LblPendiente.Text = "Pendiente >"
    '
    'AdvAlmacen
    '
    Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
    Me.AdvAlmacen.EntityName = "Almacen"
    Me.AdvAlmacen.Location = New System.Drawing.Point(346, 88)
    Me.AdvAlmacen.Name = "AdvAlmacen"
    Me.AdvAlmacen.PrimaryDataFields = "IDAlmacen"
    Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
    Me.AdvAlmacen.Size = New System.Drawing.Size(75, 23)
    Me.AdvAlmacen.TabIndex = 7
    Me.AdvAlmacen.ViewName = "tbMaestroAlmacen"
    '
    'LblIdAlmacen
    '
    Me.LblIdAlmacen.Location = New System.Drawing.Point(290, 88)
    Me.LblIdAlmacen.Name = "LblIdAlmacen"
    Me.LblIdAlmacen.Size = New System.Drawing.Size(56, 13)
    Me.LblIdAlmacen.TabIndex = 14
    Me.LblIdAlmacen.Text = "Almacen"
    '
    'AdvArticulo
    '
    Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
    Me.AdvArticulo.EntityName = "Articulo"
    Me.AdvArticulo.Location = New System.Drawing.Point(72, 24)
    Me.AdvArticulo.Name = "AdvArticulo"
    Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
    Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
    Me.AdvArticulo.Size = New System.Drawing.Size(87, 23)
    Me.AdvArticulo.TabIndex = 0
    Me.AdvArticulo.ViewName = "tbMaestroArticulo"
    '
    'LblIdArticulo
    '
    Me.LblIdArticulo.Location = New System.Drawing.Point(8, 26)
    Me.LblIdArticulo.Name = "LblIdArticulo"
    Me.LblIdArticulo.Size = New System.Drawing.Size(50, 13)
    Me.LblIdArticulo.TabIndex = 16
    Me.LblIdArticulo.Text = "Artículo"
    '
    'AdvCliente
    '
    Me.AdvCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ULblIDCliente)})
    Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
    Me.AdvCliente.EntityName = "Cliente"
    Me.AdvCliente.Location = New System.Drawing.Point(224, 24)
    Me.AdvCliente.Name = "AdvCliente"
    Me.AdvCliente.PrimaryDataFields = "IDCliente"
    Me.AdvCliente.SecondaryDataFields = "IDCliente"
    Me.AdvCliente.Size = New System.Drawing.Size(87, 23)
    Me.AdvCliente.TabIndex = 1
    Me.AdvCliente.ViewName = "tbMaestroCliente"
    '
    'ULblIDCliente
    '
    Me.ULblIDCliente.Location = New System.Drawing.Point(320, 24)
    Me.ULblIDCliente.Name = "ULblIDCliente"
    Me.ULblIDCliente.Size = New System.Drawing.Size(280, 21)
    Me.ULblIDCliente.TabIndex = 19
    '
    'LblIDCliente
    '
    Me.LblIDCliente.Location = New System.Drawing.Point(168, 26)
    Me.LblIDCliente.Name = "LblIDCliente"
    Me.LblIDCliente.Size = New System.Drawing.Size(47, 13)
    Me.LblIDCliente.TabIndex = 18
    Me.LblIDCliente.Text = "Cliente"
    '
    'CmbEstado
    '
    CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
    Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
    Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
    Me.CmbEstado.Location = New System.Drawing.Point(656, 24)
    Me.CmbEstado.Name = "CmbEstado"
    Me.CmbEstado.SelectedIndex = -1
    Me.CmbEstado.SelectedItem = Nothing
    Me.CmbEstado.Size = New System.Drawing.Size(73, 21)
    Me.CmbEstado.TabIndex = 9
    '
    'LblEstado
    '
    Me.LblEstado.Location = New System.Drawing.Point(606, 26)
    Me.LblEstado.Name = "LblEstado"
    Me.LblEstado.Size = New System.Drawing.Size(45, 13)
    Me.LblEstado.TabIndex = 22
    Me.LblEstado.Text = "Estado"
    '
    'CmbActiva
    '
    CmbActiva_DesignTimeLayout.LayoutString = resources.GetString("CmbActiva_DesignTimeLayout.LayoutString")
    Me.CmbActiva.DesignTimeLayout = CmbActiva_DesignTimeLayout
    Me.CmbActiva.DisabledBackColor = System.Drawing.Color.White
    Me.CmbActiva.Location = New System.Drawing.Point(656, 56)
    Me.CmbActiva.Name = "CmbActiva"
    Me.CmbActiva.SelectedIndex = -1
    Me.CmbActiva.SelectedItem = Nothing
    Me.CmbActiva.Size = New System.Drawing.Size(73, 21)
    Me.CmbActiva.TabIndex = 10
    '
    'LblActiva
    '
    Me.LblActiva.Location = New System.Drawing.Point(606, 58)
    Me.LblActiva.Name = "LblActiva"
    Me.LblActiva.Size = New System.Drawing.Size(42, 13)
    Me.LblActiva.TabIndex = 23
    Me.LblActiva.Text = "Activa"
    '
    'AdvCentroGestion
    '
    Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
    Me.AdvCentroGestion.EntityName = "CentroGestion"
    Me.AdvCentroGestion.Location = New System.Drawing.Point(509, 56)
    Me.AdvCentroGestion.Name = "AdvCentroGestion"
    Me.AdvCentroGestion.PrimaryDataFields = "IDCentroGestion"
    Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
    Me.AdvCentroGestion.Size = New System.Drawing.Size(72, 23)
    Me.AdvCentroGestion.TabIndex = 8
    Me.AdvCentroGestion.ViewName = "tbMaestroCentroGestion"
    '
    'LblCentroGestion
    '
    Me.LblCentroGestion.Location = New System.Drawing.Point(429, 56)
    Me.LblCentroGestion.Name = "LblCentroGestion"
    Me.LblCentroGestion.Size = New System.Drawing.Size(63, 13)
    Me.LblCentroGestion.TabIndex = 24
    Me.LblCentroGestion.Text = "Centro G."
    '
    'AdvPedido
    '
    Me.AdvPedido.DisabledBackColor = System.Drawing.Color.White
    Me.AdvPedido.DisplayField = "NPedido"
    Me.AdvPedido.EntityName = "PedidoVentaCabecera"
    Me.AdvPedido.Location = New System.Drawing.Point(346, 56)
    Me.AdvPedido.Name = "AdvPedido"
    Me.AdvPedido.PrimaryDataFields = "IDPedido"
    Me.AdvPedido.SecondaryDataFields = "IDPedido"
    Me.AdvPedido.Size = New System.Drawing.Size(75, 23)
    Me.AdvPedido.TabIndex = 6
    Me.AdvPedido.ViewName = "tbPedidoVentaCabecera"
    '
    'LblPedido
    '
    Me.LblPedido.Location = New System.Drawing.Point(290, 56)
    Me.LblPedido.Name = "LblPedido"
    Me.LblPedido.Size = New System.Drawing.Size(45, 13)
    Me.LblPedido.TabIndex = 26
    Me.LblPedido.Text = "Pedido"
    '
    'ClbFechaCreacion
    '
    Me.ClbFechaCreacion.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaCreacion.Location = New System.Drawing.Point(656, 88)
    Me.ClbFechaCreacion.Name = "ClbFechaCreacion"
    Me.ClbFechaCreacion.Size = New System.Drawing.Size(72, 21)
    Me.ClbFechaCreacion.TabIndex = 12
    '
    'CISituacionFabrica
    '
    Me.AllowUpdate = True
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("NumberofCopies", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Unknown, "")})
    Me.ClientSize = New System.Drawing.Size(744, 565)
    Me.EntityName = "OrdenFabricacion"
    Me.KeyField = "Idorden"
    Me.Name = "CISituacionFabrica"
    Me.UseCheck = True
    Me.ViewName = "vCtlCISituacionFabrica"
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    Me.CIMntoGridPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CmbActiva, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
