Partial Class CITesoreriaPorBanco
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fwiAtrasos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PicTotales As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraTotales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblfwiSaldoA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSaldoA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiPaAtrasado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPaAtrasado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCoAtrasado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiPaPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPaPeriodo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCoPeriodo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiRemesas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiRemesas As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiPaTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiPaTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCoTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CITesoreriaPorBanco))
        Me.fwiAtrasos = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.PicTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraTotales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblfwiSaldoA = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiSaldoA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiPaAtrasado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPaAtrasado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiCoAtrasado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiPaPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPaPeriodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiCoPeriodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiRemesas = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiRemesas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiPaTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiPaTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiCoTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PicTotales.suspendlayout()
        Me.FraTotales.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.Toolbar.Size = New System.Drawing.Size(298, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Controls.Add(Me.PicTotales)
        Me.MainPanel.Controls.Add(Me.FilterPanel)
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'fwiAtrasos
        '
        Me.fwiAtrasos.Location = New System.Drawing.Point(433, 24)
        Me.fwiAtrasos.Name = "fwiAtrasos"
        Me.fwiAtrasos.Size = New System.Drawing.Size(160, 21)
        Me.fwiAtrasos.TabIndex = 2
        Me.fwiAtrasos.Text = "Incluir Atrasos"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(297, 24)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(79, 21)
        Me.fwiFechaHasta.TabIndex = 1
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(103, 24)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(79, 21)
        Me.fwiFechaDesde.TabIndex = 0
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(17, 24)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 3
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(217, 24)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 4
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'PicTotales
        '
        Me.PicTotales.Controls.Add(Me.FraTotales)
        Me.PicTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicTotales.Location = New System.Drawing.Point(0, 274)
        Me.PicTotales.Name = "PicTotales"
        Me.PicTotales.Size = New System.Drawing.Size(688, 91)
        Me.PicTotales.TabIndex = 6
        '
        'FraTotales
        '
        Me.FraTotales.Controls.Add(Me.lblfwiSaldoA)
        Me.FraTotales.Controls.Add(Me.fwiSaldoA)
        Me.FraTotales.Controls.Add(Me.lblfwiPaAtrasado)
        Me.FraTotales.Controls.Add(Me.fwiPaAtrasado)
        Me.FraTotales.Controls.Add(Me.fwiCoAtrasado)
        Me.FraTotales.Controls.Add(Me.lblfwiPaPeriodo)
        Me.FraTotales.Controls.Add(Me.fwiPaPeriodo)
        Me.FraTotales.Controls.Add(Me.fwiCoPeriodo)
        Me.FraTotales.Controls.Add(Me.lblfwiRemesas)
        Me.FraTotales.Controls.Add(Me.fwiRemesas)
        Me.FraTotales.Controls.Add(Me.lblfwiPaTotal)
        Me.FraTotales.Controls.Add(Me.fwiPaTotal)
        Me.FraTotales.Controls.Add(Me.fwiCoTotal)
        Me.FraTotales.Controls.Add(Me.lblfwiTotal)
        Me.FraTotales.Controls.Add(Me.fwiTotal)
        Me.FraTotales.Location = New System.Drawing.Point(0, 0)
        Me.FraTotales.Name = "FraTotales"
        Me.FraTotales.Size = New System.Drawing.Size(696, 90)
        Me.FraTotales.TabIndex = 36
        Me.FraTotales.TabStop = False
        Me.FraTotales.Text = "Totales"
        '
        'lblfwiSaldoA
        '
        Me.lblfwiSaldoA.Location = New System.Drawing.Point(98, 19)
        Me.lblfwiSaldoA.Name = "lblfwiSaldoA"
        Me.lblfwiSaldoA.Size = New System.Drawing.Size(51, 13)
        Me.lblfwiSaldoA.TabIndex = 36
        Me.lblfwiSaldoA.Tag = "IdRec=4833;"
        Me.lblfwiSaldoA.Text = "Saldo A"
        '
        'fwiSaldoA
        '
        Me.fwiSaldoA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSaldoA.Enabled = False
        Me.fwiSaldoA.Location = New System.Drawing.Point(98, 64)
        Me.fwiSaldoA.Name = "fwiSaldoA"
        Me.fwiSaldoA.ReadOnly = True
        Me.fwiSaldoA.Size = New System.Drawing.Size(88, 21)
        Me.fwiSaldoA.TabIndex = 45
        '
        'lblfwiPaAtrasado
        '
        Me.lblfwiPaAtrasado.Location = New System.Drawing.Point(198, 19)
        Me.lblfwiPaAtrasado.Name = "lblfwiPaAtrasado"
        Me.lblfwiPaAtrasado.Size = New System.Drawing.Size(107, 13)
        Me.lblfwiPaAtrasado.TabIndex = 46
        Me.lblfwiPaAtrasado.Tag = "IdRec=6512;"
        Me.lblfwiPaAtrasado.Text = "Pagos/Cobros At."
        '
        'fwiPaAtrasado
        '
        Me.fwiPaAtrasado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPaAtrasado.Location = New System.Drawing.Point(198, 41)
        Me.fwiPaAtrasado.Name = "fwiPaAtrasado"
        Me.fwiPaAtrasado.ReadOnly = True
        Me.fwiPaAtrasado.Size = New System.Drawing.Size(88, 21)
        Me.fwiPaAtrasado.TabIndex = 44
        '
        'fwiCoAtrasado
        '
        Me.fwiCoAtrasado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCoAtrasado.Location = New System.Drawing.Point(198, 64)
        Me.fwiCoAtrasado.Name = "fwiCoAtrasado"
        Me.fwiCoAtrasado.ReadOnly = True
        Me.fwiCoAtrasado.Size = New System.Drawing.Size(88, 21)
        Me.fwiCoAtrasado.TabIndex = 43
        '
        'lblfwiPaPeriodo
        '
        Me.lblfwiPaPeriodo.Location = New System.Drawing.Point(297, 19)
        Me.lblfwiPaPeriodo.Name = "lblfwiPaPeriodo"
        Me.lblfwiPaPeriodo.Size = New System.Drawing.Size(109, 13)
        Me.lblfwiPaPeriodo.TabIndex = 47
        Me.lblfwiPaPeriodo.Tag = "IdRec=6514;"
        Me.lblfwiPaPeriodo.Text = "Pagos/Cobros Pe."
        '
        'fwiPaPeriodo
        '
        Me.fwiPaPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPaPeriodo.Location = New System.Drawing.Point(297, 41)
        Me.fwiPaPeriodo.Name = "fwiPaPeriodo"
        Me.fwiPaPeriodo.ReadOnly = True
        Me.fwiPaPeriodo.Size = New System.Drawing.Size(88, 21)
        Me.fwiPaPeriodo.TabIndex = 42
        '
        'fwiCoPeriodo
        '
        Me.fwiCoPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCoPeriodo.Location = New System.Drawing.Point(297, 64)
        Me.fwiCoPeriodo.Name = "fwiCoPeriodo"
        Me.fwiCoPeriodo.ReadOnly = True
        Me.fwiCoPeriodo.Size = New System.Drawing.Size(88, 21)
        Me.fwiCoPeriodo.TabIndex = 41
        '
        'lblfwiRemesas
        '
        Me.lblfwiRemesas.Location = New System.Drawing.Point(399, 19)
        Me.lblfwiRemesas.Name = "lblfwiRemesas"
        Me.lblfwiRemesas.Size = New System.Drawing.Size(53, 13)
        Me.lblfwiRemesas.TabIndex = 48
        Me.lblfwiRemesas.Tag = "IdRec=4749;"
        Me.lblfwiRemesas.Text = "Remesa"
        '
        'fwiRemesas
        '
        Me.fwiRemesas.DisabledBackColor = System.Drawing.Color.White
        Me.fwiRemesas.Location = New System.Drawing.Point(399, 64)
        Me.fwiRemesas.Name = "fwiRemesas"
        Me.fwiRemesas.ReadOnly = True
        Me.fwiRemesas.Size = New System.Drawing.Size(88, 21)
        Me.fwiRemesas.TabIndex = 40
        '
        'lblfwiPaTotal
        '
        Me.lblfwiPaTotal.Location = New System.Drawing.Point(498, 19)
        Me.lblfwiPaTotal.Name = "lblfwiPaTotal"
        Me.lblfwiPaTotal.Size = New System.Drawing.Size(112, 13)
        Me.lblfwiPaTotal.TabIndex = 49
        Me.lblfwiPaTotal.Tag = "IdRec=6516;"
        Me.lblfwiPaTotal.Text = "Tot. Pagos/Cobros"
        '
        'fwiPaTotal
        '
        Me.fwiPaTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiPaTotal.Enabled = False
        Me.fwiPaTotal.Location = New System.Drawing.Point(498, 41)
        Me.fwiPaTotal.Name = "fwiPaTotal"
        Me.fwiPaTotal.ReadOnly = True
        Me.fwiPaTotal.Size = New System.Drawing.Size(88, 21)
        Me.fwiPaTotal.TabIndex = 39
        '
        'fwiCoTotal
        '
        Me.fwiCoTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCoTotal.Enabled = False
        Me.fwiCoTotal.Location = New System.Drawing.Point(498, 64)
        Me.fwiCoTotal.Name = "fwiCoTotal"
        Me.fwiCoTotal.ReadOnly = True
        Me.fwiCoTotal.Size = New System.Drawing.Size(88, 21)
        Me.fwiCoTotal.TabIndex = 38
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(598, 19)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(34, 13)
        Me.lblfwiTotal.TabIndex = 50
        Me.lblfwiTotal.Tag = "IdRec=4664;"
        Me.lblfwiTotal.Text = "Total"
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(598, 64)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.ReadOnly = True
        Me.fwiTotal.Size = New System.Drawing.Size(88, 21)
        Me.fwiTotal.TabIndex = 37
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiAtrasos)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FilterPanel.Location = New System.Drawing.Point(0, 365)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 56)
        Me.FilterPanel.TabIndex = 3
        Me.FilterPanel.TabStop = False
        Me.FilterPanel.Text = "Criterios de Selección"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowColumnDrag = False
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = Nothing
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(688, 274)
        Me.Grid.TabIndex = 0
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = Nothing
        '
        'CITesoreriaPorBanco
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.Name = "CITesoreriaPorBanco"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PicTotales.ResumeLayout(False)
        Me.FraTotales.ResumeLayout(False)
        Me.FraTotales.PerformLayout()
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
