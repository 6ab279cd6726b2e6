Partial Class CIIncidenciasProveedor
  Inherits Cyrinex.Expertis.Engine.UI.CIMnto

  Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
  Friend WithEvents CmbCerrado As Cyrinex.Expertis.Engine.UI.ComboBox
  Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents AdvProblema As Cyrinex.Expertis.Engine.UI.AdvSearch
  Friend WithEvents LblFechaCierreHasta As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblFechaCierreDesde As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblCerrado As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents LblProblema As Cyrinex.Expertis.Engine.UI.Label
  Friend WithEvents ULblProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
  Friend WithEvents ULblProblema As Cyrinex.Expertis.Engine.UI.UnderLineLabel
  Friend WithEvents ULblArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel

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

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIncidenciasProveedor))
    Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaCierreHasta = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaCierreDesde = New Cyrinex.Expertis.Engine.UI.Label
    Me.CmbCerrado = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.LblCerrado = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.ULblArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.ULblProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvProblema = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.ULblProblema = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblProblema = New Cyrinex.Expertis.Engine.UI.Label
    Me.FilterPanel.SuspendLayout()
    Me.CIMntoGridPanel.suspendlayout()
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.MainPanelCIMntoContainer.SuspendLayout()
    CType(Me.CmbCerrado, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'FilterPanel
    '
    Me.FilterPanel.Controls.Add(Me.LblFechaCierreHasta)
    Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
    Me.FilterPanel.Controls.Add(Me.LblFechaCierreDesde)
    Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
    Me.FilterPanel.Controls.Add(Me.LblCerrado)
    Me.FilterPanel.Controls.Add(Me.CmbCerrado)
    Me.FilterPanel.Controls.Add(Me.LblArticulo)
    Me.FilterPanel.Controls.Add(Me.ULblArticulo)
    Me.FilterPanel.Controls.Add(Me.AdvArticulo)
    Me.FilterPanel.Controls.Add(Me.LblProveedor)
    Me.FilterPanel.Controls.Add(Me.ULblProveedor)
    Me.FilterPanel.Controls.Add(Me.AdvProveedor)
    Me.FilterPanel.Controls.Add(Me.LblProblema)
    Me.FilterPanel.Controls.Add(Me.ULblProblema)
    Me.FilterPanel.Controls.Add(Me.AdvProblema)
    Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
    Me.FilterPanel.Size = New System.Drawing.Size(696, 104)
    '
    'CIMntoGridPanel
    '
    Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 317)
    '
    'Grid
    '
    GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
    Me.Grid.DesignTimeLayout = GridEXLayout1
    Me.Grid.EntityName = "IncidenciaProveedor"
    Me.Grid.KeyField = "IDIncidencia"
    Me.Grid.Size = New System.Drawing.Size(696, 317)
    Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
    Me.Grid.ViewName = "VfrmCIIncidenciasProveedor"
    '
    'CheckAll
    '
    Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'UncheckAll
    '
    Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'ShowAllCheckedItems
    '
    Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
    Me.Toolbar.Size = New System.Drawing.Size(245, 28)
    '
    'Menubar
    '
    Me.Menubar.Location = New System.Drawing.Point(0, 28)
    '
    'MainPanel
    '
    Me.MainPanel.Size = New System.Drawing.Size(696, 421)
    '
    'ExecuteActions
    '
    Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'MainPanelCIMntoContainer
    '
    Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(696, 421)
    '
    'ClbFechaHasta
    '
    Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaHasta.Location = New System.Drawing.Point(584, 48)
    Me.ClbFechaHasta.Name = "ClbFechaHasta"
    Me.ClbFechaHasta.Size = New System.Drawing.Size(104, 21)
    Me.ClbFechaHasta.TabIndex = 4
    '
    'LblFechaCierreHasta
    '
    Me.LblFechaCierreHasta.Location = New System.Drawing.Point(464, 48)
    Me.LblFechaCierreHasta.Name = "LblFechaCierreHasta"
    Me.LblFechaCierreHasta.Size = New System.Drawing.Size(116, 13)
    Me.LblFechaCierreHasta.TabIndex = 0
    Me.LblFechaCierreHasta.Text = "Fecha Cierre Hasta"
    Me.LblFechaCierreHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'ClbFechaDesde
    '
    Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaDesde.Location = New System.Drawing.Point(584, 24)
    Me.ClbFechaDesde.Name = "ClbFechaDesde"
    Me.ClbFechaDesde.Size = New System.Drawing.Size(104, 21)
    Me.ClbFechaDesde.TabIndex = 3
    '
    'LblFechaCierreDesde
    '
    Me.LblFechaCierreDesde.Location = New System.Drawing.Point(464, 24)
    Me.LblFechaCierreDesde.Name = "LblFechaCierreDesde"
    Me.LblFechaCierreDesde.Size = New System.Drawing.Size(120, 13)
    Me.LblFechaCierreDesde.TabIndex = 5
    Me.LblFechaCierreDesde.Text = "Fecha Cierre Desde"
    Me.LblFechaCierreDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'CmbCerrado
    '
    GridEXLayout2.LayoutString = resources.GetString("CmbCerrado_DesignTimeLayout.LayoutString")
    Me.CmbCerrado.DesignTimeLayout = GridEXLayout2
    Me.CmbCerrado.DisabledBackColor = System.Drawing.Color.White
    Me.CmbCerrado.DisplayMember = "Text"
    Me.CmbCerrado.Location = New System.Drawing.Point(584, 72)
    Me.CmbCerrado.Name = "CmbCerrado"
    Me.CmbCerrado.SelectedIndex = -1
    Me.CmbCerrado.SelectedItem = Nothing
    Me.CmbCerrado.Size = New System.Drawing.Size(104, 21)
    Me.CmbCerrado.TabIndex = 5
    Me.CmbCerrado.ValueMember = "Value"
    '
    'LblCerrado
    '
    Me.LblCerrado.Location = New System.Drawing.Point(464, 72)
    Me.LblCerrado.Name = "LblCerrado"
    Me.LblCerrado.Size = New System.Drawing.Size(54, 13)
    Me.LblCerrado.TabIndex = 6
    Me.LblCerrado.Text = "Cerrado"
    Me.LblCerrado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvArticulo
    '
    Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblArticulo)})
    Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
    Me.AdvArticulo.DisplayField = "IDArticulo"
    Me.AdvArticulo.EntityName = "Articulo"
    Me.AdvArticulo.Location = New System.Drawing.Point(88, 72)
    Me.AdvArticulo.Name = "AdvArticulo"
    Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
    Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
    Me.AdvArticulo.Size = New System.Drawing.Size(104, 23)
    Me.AdvArticulo.TabIndex = 2
    '
    'ULblArticulo
    '
    Me.ULblArticulo.Location = New System.Drawing.Point(200, 70)
    Me.ULblArticulo.Name = "ULblArticulo"
    Me.ULblArticulo.Size = New System.Drawing.Size(258, 21)
    Me.ULblArticulo.TabIndex = 8
    '
    'LblArticulo
    '
    Me.LblArticulo.Location = New System.Drawing.Point(8, 72)
    Me.LblArticulo.Name = "LblArticulo"
    Me.LblArticulo.Size = New System.Drawing.Size(72, 13)
    Me.LblArticulo.TabIndex = 7
    Me.LblArticulo.Text = "Ref.Interna"
    Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvProveedor
    '
    Me.AdvProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.ULblProveedor)})
    Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
    Me.AdvProveedor.DisplayField = "IDProveedor"
    Me.AdvProveedor.EntityName = "Proveedor"
    Me.AdvProveedor.Location = New System.Drawing.Point(88, 48)
    Me.AdvProveedor.Name = "AdvProveedor"
    Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
    Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
    Me.AdvProveedor.Size = New System.Drawing.Size(104, 23)
    Me.AdvProveedor.TabIndex = 1
    '
    'ULblProveedor
    '
    Me.ULblProveedor.Location = New System.Drawing.Point(200, 45)
    Me.ULblProveedor.Name = "ULblProveedor"
    Me.ULblProveedor.Size = New System.Drawing.Size(260, 21)
    Me.ULblProveedor.TabIndex = 10
    '
    'LblProveedor
    '
    Me.LblProveedor.Location = New System.Drawing.Point(8, 48)
    Me.LblProveedor.Name = "LblProveedor"
    Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
    Me.LblProveedor.TabIndex = 9
    Me.LblProveedor.Text = "Proveedor"
    Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'AdvProblema
    '
    Me.AdvProblema.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescIncidencia", Me.ULblProblema)})
    Me.AdvProblema.DisabledBackColor = System.Drawing.Color.White
    Me.AdvProblema.DisplayField = "IDIncidencia"
    Me.AdvProblema.EntityName = "IncidenciaProveedor"
    Me.AdvProblema.Location = New System.Drawing.Point(88, 24)
    Me.AdvProblema.Name = "AdvProblema"
    Me.AdvProblema.PrimaryDataFields = "IDIncidencia"
    Me.AdvProblema.SecondaryDataFields = "IDIncidencia"
    Me.AdvProblema.Size = New System.Drawing.Size(104, 23)
    Me.AdvProblema.TabIndex = 0
    '
    'ULblProblema
    '
    Me.ULblProblema.Location = New System.Drawing.Point(200, 16)
    Me.ULblProblema.Name = "ULblProblema"
    Me.ULblProblema.Size = New System.Drawing.Size(258, 21)
    Me.ULblProblema.TabIndex = 12
    '
    'LblProblema
    '
    Me.LblProblema.Location = New System.Drawing.Point(8, 24)
    Me.LblProblema.Name = "LblProblema"
    Me.LblProblema.Size = New System.Drawing.Size(61, 13)
    Me.LblProblema.TabIndex = 11
    Me.LblProblema.Text = "Problema"
    Me.LblProblema.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'CIIncidenciasProveedor
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(704, 509)
    Me.EntityName = "IncidenciaProveedor"
    Me.KeyField = "IDIncidencia"
    Me.Name = "CIIncidenciasProveedor"
    Me.ViewName = "VfrmCIIncidenciasProveedor"
    Me.FilterPanel.ResumeLayout(False)
    Me.FilterPanel.PerformLayout()
    Me.CIMntoGridPanel.ResumeLayout(False)
    CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.MainPanelCIMntoContainer.ResumeLayout(False)
    CType(Me.CmbCerrado, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
