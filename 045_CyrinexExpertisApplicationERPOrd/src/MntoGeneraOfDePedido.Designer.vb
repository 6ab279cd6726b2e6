Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoGeneraOfDePedido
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
    Friend WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvPedido As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblDisponible As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbDisponible As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPrioridad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbPrioridad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Requerido por el Diseñador
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbPrioridad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoGeneraOfDePedido))
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.NtbDisponible = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblDisponible = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPrioridad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbPrioridad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbPrioridad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.CmbPrioridad)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblPrioridad)
        Me.FilterPanel.Controls.Add(Me.LblDisponible)
        Me.FilterPanel.Controls.Add(Me.LblPedido)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Controls.Add(Me.NtbDisponible)
        Me.FilterPanel.Controls.Add(Me.ULblArticulo)
        Me.FilterPanel.Controls.Add(Me.ULblCliente)
        Me.FilterPanel.Controls.Add(Me.AdvPedido)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 317)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 1
        Me.Grid.KeyField = "IDMarca"
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(688, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Checked = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 24)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 0
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 48)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 1
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPedido
        '
        Me.LblPedido.Location = New System.Drawing.Point(8, 72)
        Me.LblPedido.Name = "LblPedido"
        Me.LblPedido.Size = New System.Drawing.Size(45, 13)
        Me.LblPedido.TabIndex = 2
        Me.LblPedido.Text = "Pedido"
        Me.LblPedido.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.ULblCliente)})
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(64, 24)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(104, 23)
        Me.AdvCliente.TabIndex = 0
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'ULblCliente
        '
        Me.ULblCliente.Location = New System.Drawing.Point(176, 24)
        Me.ULblCliente.Name = "ULblCliente"
        Me.ULblCliente.Size = New System.Drawing.Size(304, 23)
        Me.ULblCliente.TabIndex = 6
        Me.ULblCliente.UseMnemonic = False
        '
        'AdvArticulo
        '
        Me.AdvArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblArticulo)})
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(64, 48)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvArticulo.TabIndex = 1
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'ULblArticulo
        '
        Me.ULblArticulo.Location = New System.Drawing.Point(176, 48)
        Me.ULblArticulo.Name = "ULblArticulo"
        Me.ULblArticulo.Size = New System.Drawing.Size(304, 23)
        Me.ULblArticulo.TabIndex = 7
        Me.ULblArticulo.UseMnemonic = False
        '
        'AdvPedido
        '
        Me.AdvPedido.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPedido.DisplayField = "NPedido"
        Me.AdvPedido.EntityName = "PedidoVentaCabecera"
        Me.AdvPedido.Location = New System.Drawing.Point(64, 72)
        Me.AdvPedido.Name = "AdvPedido"
        Me.AdvPedido.PrimaryDataFields = "NPedido"
        Me.AdvPedido.SecondaryDataFields = "NPedido"
        Me.AdvPedido.Size = New System.Drawing.Size(104, 23)
        Me.AdvPedido.TabIndex = 2
        Me.AdvPedido.ViewName = "tbPedidoVentaCabecera"
        '
        'NtbDisponible
        '
        Me.NtbDisponible.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDisponible.Location = New System.Drawing.Point(416, 80)
        Me.NtbDisponible.Name = "NtbDisponible"
        Me.NtbDisponible.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroValue
        Me.NtbDisponible.Size = New System.Drawing.Size(80, 21)
        Me.NtbDisponible.TabIndex = 3
        '
        'LblDisponible
        '
        Me.LblDisponible.Location = New System.Drawing.Point(336, 80)
        Me.LblDisponible.Name = "LblDisponible"
        Me.LblDisponible.Size = New System.Drawing.Size(79, 13)
        Me.LblDisponible.TabIndex = 10
        Me.LblDisponible.Text = "Disponible <"
        Me.LblDisponible.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPrioridad
        '
        Me.LblPrioridad.Location = New System.Drawing.Point(504, 24)
        Me.LblPrioridad.Name = "LblPrioridad"
        Me.LblPrioridad.Size = New System.Drawing.Size(58, 13)
        Me.LblPrioridad.TabIndex = 11
        Me.LblPrioridad.Text = "Prioridad"
        Me.LblPrioridad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(504, 48)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 12
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(504, 72)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 13
        Me.LblFechaHasta.Text = "Fecha Hasta"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPrioridad
        '
        CmbPrioridad_DesignTimeLayout.LayoutString = resources.GetString("CmbPrioridad_DesignTimeLayout.LayoutString")
        Me.CmbPrioridad.DesignTimeLayout = CmbPrioridad_DesignTimeLayout
        Me.CmbPrioridad.DisabledBackColor = System.Drawing.Color.White
        Me.CmbPrioridad.Location = New System.Drawing.Point(592, 24)
        Me.CmbPrioridad.Name = "CmbPrioridad"
        Me.CmbPrioridad.SelectedIndex = -1
        Me.CmbPrioridad.SelectedItem = Nothing
        Me.CmbPrioridad.Size = New System.Drawing.Size(88, 21)
        Me.CmbPrioridad.TabIndex = 4
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(592, 48)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaDesde.TabIndex = 5
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(592, 72)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaHasta.TabIndex = 6
        '
        'MntoGeneraOfDePedido
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = "IDMarca"
        Me.Name = "MntoGeneraOfDePedido"
        Me.UseCheck = True
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbPrioridad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
