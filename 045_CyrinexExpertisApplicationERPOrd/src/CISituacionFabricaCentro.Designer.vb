<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CISituacionFabricaCentro
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblActiva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblIdArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCreacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCentro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbActiva As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ClbFechaCreacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbActiva_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISituacionFabricaCentro))
        Dim CmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.AdvCentro = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblCentro = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbActiva = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblActiva = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblIdArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblIdArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblPendiente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaCreacion = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaCreacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblNOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblNOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbActiva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LblCentro)
        Me.FilterPanel.Controls.Add(Me.LblActiva)
        Me.FilterPanel.Controls.Add(Me.LblEstado)
        Me.FilterPanel.Controls.Add(Me.LblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.LblPendiente)
        Me.FilterPanel.Controls.Add(Me.LblFechaCreacion)
        Me.FilterPanel.Controls.Add(Me.LblNOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblNOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvCentro)
        Me.FilterPanel.Controls.Add(Me.CmbActiva)
        Me.FilterPanel.Controls.Add(Me.CmbEstado)
        Me.FilterPanel.Controls.Add(Me.ULblIdArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.NtbPendiente)
        Me.FilterPanel.Controls.Add(Me.ClbFechaCreacion)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 309)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 112)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 309)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "OrdenRuta"
        Me.Grid.PrimaryDataFields = "IDOrden"
        Me.Grid.SecondaryDataFields = "IDOrden"
        Me.Grid.Size = New System.Drawing.Size(688, 309)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCISituacionFabricaCentro  "
        '
        'CIMnto
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'AdvCentro
        '
        Me.AdvCentro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentro.EntityName = "Centro"
        Me.AdvCentro.Location = New System.Drawing.Point(400, 48)
        Me.AdvCentro.Name = "AdvCentro"
        Me.AdvCentro.PrimaryDataFields = "IDCentro"
        Me.AdvCentro.SecondaryDataFields = "IDCentro"
        Me.AdvCentro.Size = New System.Drawing.Size(72, 23)
        Me.AdvCentro.TabIndex = 5
        Me.AdvCentro.ViewName = "tbMaestroCentro"
        '
        'LblCentro
        '
        Me.LblCentro.Location = New System.Drawing.Point(352, 50)
        Me.LblCentro.Name = "LblCentro"
        Me.LblCentro.Size = New System.Drawing.Size(46, 13)
        Me.LblCentro.TabIndex = 0
        Me.LblCentro.Text = "Centro"
        '
        'CmbActiva
        '
        Me.TryDataBinding(Me.CmbActiva, New System.Windows.Forms.Binding("Value", Me, "Activa", True))
        CmbActiva_DesignTimeLayout.LayoutString = resources.GetString("CmbActiva_DesignTimeLayout.LayoutString")
        Me.CmbActiva.DesignTimeLayout = CmbActiva_DesignTimeLayout
        Me.CmbActiva.DisabledBackColor = System.Drawing.Color.White
        Me.CmbActiva.Location = New System.Drawing.Point(588, 48)
        Me.CmbActiva.Name = "CmbActiva"
        Me.CmbActiva.SelectedIndex = -1
        Me.CmbActiva.SelectedItem = Nothing
        Me.CmbActiva.Size = New System.Drawing.Size(73, 21)
        Me.CmbActiva.TabIndex = 8
        '
        'LblActiva
        '
        Me.LblActiva.Location = New System.Drawing.Point(544, 50)
        Me.LblActiva.Name = "LblActiva"
        Me.LblActiva.Size = New System.Drawing.Size(42, 13)
        Me.LblActiva.TabIndex = 6
        Me.LblActiva.Text = "Activa"
        '
        'CmbEstado
        '
        Me.TryDataBinding(Me.CmbEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        CmbEstado_DesignTimeLayout.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = CmbEstado_DesignTimeLayout
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.Location = New System.Drawing.Point(588, 18)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(73, 21)
        Me.CmbEstado.TabIndex = 7
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(544, 20)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 9
        Me.LblEstado.Text = "Estado"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblIdArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(72, 18)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(87, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'ULblIdArticulo
        '
        Me.ULblIdArticulo.Location = New System.Drawing.Point(168, 18)
        Me.ULblIdArticulo.Name = "ULblIdArticulo"
        Me.ULblIdArticulo.Size = New System.Drawing.Size(336, 21)
        Me.ULblIdArticulo.TabIndex = 11
        '
        'LblIdArticulo
        '
        Me.LblIdArticulo.Location = New System.Drawing.Point(9, 20)
        Me.LblIdArticulo.Name = "LblIdArticulo"
        Me.LblIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIdArticulo.TabIndex = 10
        Me.LblIdArticulo.Text = "Artículo"
        '
        'NtbPendiente
        '
        Me.NtbPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPendiente.Location = New System.Drawing.Point(588, 80)
        Me.NtbPendiente.Name = "NtbPendiente"
        Me.NtbPendiente.Size = New System.Drawing.Size(72, 21)
        Me.NtbPendiente.TabIndex = 9
        '
        'LblPendiente
        '
        Me.LblPendiente.Location = New System.Drawing.Point(512, 82)
        Me.LblPendiente.Name = "LblPendiente"
        Me.LblPendiente.Size = New System.Drawing.Size(76, 13)
        Me.LblPendiente.TabIndex = 12
        Me.LblPendiente.Text = "Pendiente >"
        '
        'ClbFechaCreacion
        '
        Me.ClbFechaCreacion.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCreacion.Location = New System.Drawing.Point(400, 80)
        Me.ClbFechaCreacion.Name = "ClbFechaCreacion"
        Me.ClbFechaCreacion.Size = New System.Drawing.Size(73, 21)
        Me.ClbFechaCreacion.TabIndex = 6
        '
        'LblFechaCreacion
        '
        Me.LblFechaCreacion.Location = New System.Drawing.Point(331, 82)
        Me.LblFechaCreacion.Name = "LblFechaCreacion"
        Me.LblFechaCreacion.Size = New System.Drawing.Size(66, 13)
        Me.LblFechaCreacion.TabIndex = 13
        Me.LblFechaCreacion.Text = "F.Creación"
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(208, 48)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.PrimaryDataFields = "NOrden"
        Me.AdvOrdenHasta.SecondaryDataFields = "NOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(87, 23)
        Me.AdvOrdenHasta.TabIndex = 2
        Me.AdvOrdenHasta.ViewName = "tbOrdenFabricacion"
        '
        'LblNOrdenHasta
        '
        Me.LblNOrdenHasta.Location = New System.Drawing.Point(184, 50)
        Me.LblNOrdenHasta.Name = "LblNOrdenHasta"
        Me.LblNOrdenHasta.Size = New System.Drawing.Size(20, 13)
        Me.LblNOrdenHasta.TabIndex = 14
        Me.LblNOrdenHasta.Text = "H-"
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(72, 48)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.PrimaryDataFields = "NOrden"
        Me.AdvOrdenDesde.SecondaryDataFields = "NOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(87, 23)
        Me.AdvOrdenDesde.TabIndex = 1
        Me.AdvOrdenDesde.ViewName = "tbOrdenFabricacion"
        '
        'LblNOrdenDesde
        '
        Me.LblNOrdenDesde.Location = New System.Drawing.Point(9, 50)
        Me.LblNOrdenDesde.Name = "LblNOrdenDesde"
        Me.LblNOrdenDesde.Size = New System.Drawing.Size(60, 13)
        Me.LblNOrdenDesde.TabIndex = 16
        Me.LblNOrdenDesde.Text = "Orden D-"
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(208, 80)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(87, 21)
        Me.ClbFechaHasta.TabIndex = 4
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(184, 82)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(20, 13)
        Me.LblFechaHasta.TabIndex = 18
        Me.LblFechaHasta.Text = "H-"
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(72, 80)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(87, 21)
        Me.ClbFechaDesde.TabIndex = 3
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(9, 82)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(58, 13)
        Me.LblFechaDesde.TabIndex = 19
        Me.LblFechaDesde.Text = "Fecha D-"
        '
        'CISituacionFabricaCentro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "OrdenRuta"
        Me.Name = "CISituacionFabricaCentro"
        Me.ViewName = "vCtlCISituacionFabricaCentro  "
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbActiva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
