Partial Class CICosteRealOF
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

    Friend WithEvents LblQFabricada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntbQFabricada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents UlblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LblOrdenDesde As Cyrinex.Expertis.Engine.UI.Label

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout1_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICosteRealOF))
        Me.ntbQFabricada = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblQFabricada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.UlblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.ntbQFabricada)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.UlblDescArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblQFabricada)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 333)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 88)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 333)
        '
        'Grid
        '
        GridEXLayout1_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridEXLayout1_Reference_0})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "OrdenFabricacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(688, 333)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCICosteRealOF"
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'ntbQFabricada
        '
        Me.ntbQFabricada.DisabledBackColor = System.Drawing.Color.White
        Me.ntbQFabricada.Location = New System.Drawing.Point(592, 56)
        Me.ntbQFabricada.Name = "ntbQFabricada"
        Me.ntbQFabricada.Size = New System.Drawing.Size(88, 21)
        Me.ntbQFabricada.TabIndex = 5
        '
        'LblQFabricada
        '
        Me.LblQFabricada.Location = New System.Drawing.Point(505, 60)
        Me.LblQFabricada.Name = "LblQFabricada"
        Me.LblQFabricada.Size = New System.Drawing.Size(80, 13)
        Me.LblQFabricada.TabIndex = 0
        Me.LblQFabricada.Text = "Fabricadas >"
        Me.LblQFabricada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(112, 24)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.PrimaryDataFields = "NOrden"
        Me.AdvOrdenDesde.SecondaryDataFields = "NOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(96, 23)
        Me.AdvOrdenDesde.TabIndex = 0
        Me.AdvOrdenDesde.ViewName = "tbOrdenFabricacion"
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(256, 24)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.PrimaryDataFields = "NOrden"
        Me.AdvOrdenHasta.SecondaryDataFields = "NOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(96, 23)
        Me.AdvOrdenHasta.TabIndex = 1
        Me.AdvOrdenHasta.ViewName = "tbOrdenFabricacion"
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(216, 24)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(39, 13)
        Me.LblOrdenHasta.TabIndex = 8
        Me.LblOrdenHasta.Text = "Hasta"
        Me.LblOrdenHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(456, 24)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaDesde.TabIndex = 3
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(376, 24)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 10
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(592, 24)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaHasta.TabIndex = 4
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(552, 24)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(39, 13)
        Me.LblFechaHasta.TabIndex = 11
        Me.LblFechaHasta.Text = "Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.UlblDescArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(112, 56)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(96, 23)
        Me.AdvArticulo.TabIndex = 2
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 56)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 12
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UlblDescArticulo
        '
        Me.UlblDescArticulo.Location = New System.Drawing.Point(216, 56)
        Me.UlblDescArticulo.Name = "UlblDescArticulo"
        Me.UlblDescArticulo.Size = New System.Drawing.Size(264, 21)
        Me.UlblDescArticulo.TabIndex = 13
        Me.UlblDescArticulo.UseMnemonic = False
        '
        'LblOrdenDesde
        '
        Me.LblOrdenDesde.Location = New System.Drawing.Point(8, 24)
        Me.LblOrdenDesde.Name = "LblOrdenDesde"
        Me.LblOrdenDesde.Size = New System.Drawing.Size(82, 13)
        Me.LblOrdenDesde.TabIndex = 14
        Me.LblOrdenDesde.Text = "Orden Desde"
        Me.LblOrdenDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "gear_run.ico")
        Me.ImageList1.Images.SetKeyName(1, "cubes.ico")
        '
        'CICosteRealOF
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "OrdenFabricacion"
        Me.Name = "CICosteRealOF"
        Me.ViewName = "vCtlCICosteRealOF"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
