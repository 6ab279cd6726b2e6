Option Compare Text

Partial Class MntoCierreOF

#Region "Windows Form Designer generated code "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    '
    ' The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    '
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPorcentaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstadoDif As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ntbPorcentaje As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents CmbEstadoDif As Cyrinex.Expertis.Engine.UI.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCierreOF))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ClbFechaCierre = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaCierre = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbPorcentaje = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPorcentaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstadoDif = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstadoDif = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbEstadoDif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaCierre)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCierre)
        Me.FilterPanel.Controls.Add(Me.LblPorcentaje)
        Me.FilterPanel.Controls.Add(Me.ntbPorcentaje)
        Me.FilterPanel.Controls.Add(Me.LblEstadoDif)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoDif)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 325)
        Me.FilterPanel.Size = New System.Drawing.Size(728, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(728, 325)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "OrdenFabricacion"
        Me.Grid.KeyField = "IDOrden"
        Me.Grid.Size = New System.Drawing.Size(728, 325)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vfrmCierreOF"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(728, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(728, 421)
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.LblIDArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(85, 21)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(80, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(168, 21)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(264, 21)
        Me.LblIDArticulo.TabIndex = 1
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(18, 21)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 0
        Me.LblArticulo.Text = "Artículo"
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(168, 45)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaDesde.TabIndex = 1
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(18, 45)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(146, 13)
        Me.LblFechaDesde.TabIndex = 2
        Me.LblFechaDesde.Text = "Fecha Fin Teórica Desde"
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(168, 69)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaHasta.TabIndex = 2
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(18, 69)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(142, 13)
        Me.LblFechaHasta.TabIndex = 3
        Me.LblFechaHasta.Text = "Fecha Fin Teórica Hasta"
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.DisplayField = "NOrden"
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(392, 45)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.PrimaryDataFields = "IDOrden"
        Me.AdvOrdenDesde.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(96, 23)
        Me.AdvOrdenDesde.TabIndex = 3
        Me.AdvOrdenDesde.ViewName = "tbOrdenFabricacion"
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(392, 69)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.PrimaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(96, 23)
        Me.AdvOrdenHasta.TabIndex = 4
        Me.AdvOrdenHasta.ViewName = "tbOrdenFabricacion"
        '
        'ClbFechaCierre
        '
        Me.ClbFechaCierre.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCierre.Location = New System.Drawing.Point(624, 45)
        Me.ClbFechaCierre.Name = "ClbFechaCierre"
        Me.ClbFechaCierre.Size = New System.Drawing.Size(85, 21)
        Me.ClbFechaCierre.TabIndex = 6
        '
        'LblFechaCierre
        '
        Me.LblFechaCierre.Location = New System.Drawing.Point(528, 45)
        Me.LblFechaCierre.Name = "LblFechaCierre"
        Me.LblFechaCierre.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaCierre.TabIndex = 6
        Me.LblFechaCierre.Text = "Fecha Cierre"
        '
        'ntbPorcentaje
        '
        Me.ntbPorcentaje.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPorcentaje.Location = New System.Drawing.Point(624, 69)
        Me.ntbPorcentaje.Name = "ntbPorcentaje"
        Me.ntbPorcentaje.Size = New System.Drawing.Size(85, 21)
        Me.ntbPorcentaje.TabIndex = 7
        '
        'LblPorcentaje
        '
        Me.LblPorcentaje.Location = New System.Drawing.Point(528, 69)
        Me.LblPorcentaje.Name = "LblPorcentaje"
        Me.LblPorcentaje.Size = New System.Drawing.Size(90, 13)
        Me.LblPorcentaje.TabIndex = 7
        Me.LblPorcentaje.Text = "Porcentaje >="
        '
        'CmbEstadoDif
        '
        GridEXLayout2.LayoutString = resources.GetString("CmbEstadoDif_DesignTimeLayout.LayoutString")
        Me.CmbEstadoDif.DesignTimeLayout = GridEXLayout2
        Me.CmbEstadoDif.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoDif.Location = New System.Drawing.Point(624, 21)
        Me.CmbEstadoDif.Name = "CmbEstadoDif"
        Me.CmbEstadoDif.SelectedIndex = -1
        Me.CmbEstadoDif.SelectedItem = Nothing
        Me.CmbEstadoDif.Size = New System.Drawing.Size(85, 21)
        Me.CmbEstadoDif.TabIndex = 5
        '
        'LblEstadoDif
        '
        Me.LblEstadoDif.Location = New System.Drawing.Point(528, 21)
        Me.LblEstadoDif.Name = "LblEstadoDif"
        Me.LblEstadoDif.Size = New System.Drawing.Size(67, 13)
        Me.LblEstadoDif.TabIndex = 8
        Me.LblEstadoDif.Text = "Estado <>"
        '
        'LblOrdenDesde
        '
        Me.LblOrdenDesde.Location = New System.Drawing.Point(304, 48)
        Me.LblOrdenDesde.Name = "LblOrdenDesde"
        Me.LblOrdenDesde.Size = New System.Drawing.Size(82, 13)
        Me.LblOrdenDesde.TabIndex = 9
        Me.LblOrdenDesde.Text = "Orden Desde"
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(304, 72)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(78, 13)
        Me.LblOrdenHasta.TabIndex = 10
        Me.LblOrdenHasta.Text = "Orden Hasta"
        '
        'MntoCierreOF
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 509)
        Me.EntityName = "OrdenFabricacion"
        Me.KeyField = "IDOrden"
        Me.Name = "MntoCierreOF"
        Me.UseCheck = True
        Me.ViewName = "vfrmCierreOF"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbEstadoDif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
