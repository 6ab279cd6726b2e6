<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIActMasiva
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
    Friend WithEvents lblcFwINuevoValor As Cyrinex.Expertis.Engine.UI.UnderLineLabel

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdvNuevoDemerito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents CmbCorrecto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvCriterio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbDiferenciaDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbDiferenciaHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblNuevoValor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferenciaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferenciaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCorrecto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCriterio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbCorrecto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActMasiva))
        Me.AdvNuevoDemerito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNuevoValor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwINuevoValor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblDiferenciaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferenciaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbCorrecto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCorrecto = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCriterio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCriterio = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbDiferenciaDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbDiferenciaHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbCorrecto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbDiferenciaHasta)
        Me.FilterPanel.Controls.Add(Me.NtbDiferenciaDesde)
        Me.FilterPanel.Controls.Add(Me.LblNuevoValor)
        Me.FilterPanel.Controls.Add(Me.lblcFwINuevoValor)
        Me.FilterPanel.Controls.Add(Me.AdvNuevoDemerito)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaHasta)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblCorrecto)
        Me.FilterPanel.Controls.Add(Me.CmbCorrecto)
        Me.FilterPanel.Controls.Add(Me.LblCriterio)
        Me.FilterPanel.Controls.Add(Me.AdvCriterio)
        Me.FilterPanel.Controls.Add(Me.LblProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 333)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 333)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ArticuloProveedor"
        Me.Grid.KeyField = "IDProveedor"
        Me.Grid.Size = New System.Drawing.Size(688, 333)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VfrmCIActualizacionMasivaDemeritos"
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
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 429)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 429)
        '
        'AdvNuevoDemerito
        '
        Me.AdvNuevoDemerito.DisabledBackColor = System.Drawing.Color.White
        Me.AdvNuevoDemerito.DisplayField = "IDDemerito"
        Me.AdvNuevoDemerito.EntityName = "Demerito"
        Me.AdvNuevoDemerito.Location = New System.Drawing.Point(120, 64)
        Me.AdvNuevoDemerito.Name = "AdvNuevoDemerito"
        Me.AdvNuevoDemerito.PrimaryDataFields = "IDDemerito"
        Me.AdvNuevoDemerito.SecondaryDataFields = "IDDemerito"
        Me.AdvNuevoDemerito.Size = New System.Drawing.Size(112, 23)
        Me.AdvNuevoDemerito.TabIndex = 2
        Me.AdvNuevoDemerito.ViewName = "tbMaestroDemerito"
        '
        'LblNuevoValor
        '
        Me.LblNuevoValor.Location = New System.Drawing.Point(8, 64)
        Me.LblNuevoValor.Name = "LblNuevoValor"
        Me.LblNuevoValor.Size = New System.Drawing.Size(100, 13)
        Me.LblNuevoValor.TabIndex = 0
        Me.LblNuevoValor.Text = "Nuevo Demerito"
        Me.LblNuevoValor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcFwINuevoValor
        '
        Me.lblcFwINuevoValor.Location = New System.Drawing.Point(560, 70)
        Me.lblcFwINuevoValor.Name = "lblcFwINuevoValor"
        Me.lblcFwINuevoValor.Size = New System.Drawing.Size(1, 21)
        Me.lblcFwINuevoValor.TabIndex = 1
        '
        'LblDiferenciaHasta
        '
        Me.LblDiferenciaHasta.Location = New System.Drawing.Point(568, 40)
        Me.LblDiferenciaHasta.Name = "LblDiferenciaHasta"
        Me.LblDiferenciaHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblDiferenciaHasta.TabIndex = 10
        Me.LblDiferenciaHasta.Text = "-"
        Me.LblDiferenciaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDiferenciaDesde
        '
        Me.LblDiferenciaDesde.Location = New System.Drawing.Point(368, 40)
        Me.LblDiferenciaDesde.Name = "LblDiferenciaDesde"
        Me.LblDiferenciaDesde.Size = New System.Drawing.Size(78, 13)
        Me.LblDiferenciaDesde.TabIndex = 11
        Me.LblDiferenciaDesde.Text = "Diferencia >"
        Me.LblDiferenciaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(584, 16)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaHasta.TabIndex = 4
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(568, 16)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaHasta.TabIndex = 12
        Me.LblFechaHasta.Text = "-"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(464, 16)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(96, 21)
        Me.ClbFechaDesde.TabIndex = 3
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(368, 16)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 13
        Me.LblFechaDesde.Text = "Fecha Desde"
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbCorrecto
        '
        CmbCorrecto_DesignTimeLayout.LayoutString = resources.GetString("CmbCorrecto_DesignTimeLayout.LayoutString")
        Me.CmbCorrecto.DesignTimeLayout = CmbCorrecto_DesignTimeLayout
        Me.CmbCorrecto.DisabledBackColor = System.Drawing.Color.White
        Me.CmbCorrecto.DisplayMember = "Text"
        Me.CmbCorrecto.Location = New System.Drawing.Point(464, 64)
        Me.CmbCorrecto.Name = "CmbCorrecto"
        Me.CmbCorrecto.SelectedIndex = -1
        Me.CmbCorrecto.SelectedItem = Nothing
        Me.CmbCorrecto.Size = New System.Drawing.Size(96, 21)
        Me.CmbCorrecto.TabIndex = 7
        Me.CmbCorrecto.ValueMember = "Value"
        '
        'LblCorrecto
        '
        Me.LblCorrecto.Location = New System.Drawing.Point(368, 64)
        Me.LblCorrecto.Name = "LblCorrecto"
        Me.LblCorrecto.Size = New System.Drawing.Size(57, 13)
        Me.LblCorrecto.TabIndex = 14
        Me.LblCorrecto.Text = "Correcto"
        Me.LblCorrecto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCriterio
        '
        Me.AdvCriterio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCriterio.DisplayField = "IDCriterio"
        Me.AdvCriterio.EntityName = "CriterioValoracion"
        Me.AdvCriterio.Location = New System.Drawing.Point(120, 40)
        Me.AdvCriterio.Name = "AdvCriterio"
        Me.AdvCriterio.PrimaryDataFields = "IDCriterio"
        Me.AdvCriterio.SecondaryDataFields = "IDCriterio"
        Me.AdvCriterio.Size = New System.Drawing.Size(112, 23)
        Me.AdvCriterio.TabIndex = 1
        Me.AdvCriterio.ViewName = "tbMaestroCriterioValoracion"
        '
        'LblCriterio
        '
        Me.LblCriterio.Location = New System.Drawing.Point(8, 40)
        Me.LblCriterio.Name = "LblCriterio"
        Me.LblCriterio.Size = New System.Drawing.Size(50, 13)
        Me.LblCriterio.TabIndex = 15
        Me.LblCriterio.Text = "Criterio"
        Me.LblCriterio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvProveedor
        '
        Me.AdvProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvProveedor.DisplayField = "IDProveedor"
        Me.AdvProveedor.EntityName = "Proveedor"
        Me.AdvProveedor.Location = New System.Drawing.Point(120, 16)
        Me.AdvProveedor.Name = "AdvProveedor"
        Me.AdvProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvProveedor.Size = New System.Drawing.Size(112, 23)
        Me.AdvProveedor.TabIndex = 0
        Me.AdvProveedor.ViewName = "tbMaestroProveedor"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 16)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 17
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbDiferenciaDesde
        '
        Me.NtbDiferenciaDesde.DecimalDigits = 0
        Me.NtbDiferenciaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferenciaDesde.Location = New System.Drawing.Point(464, 40)
        Me.NtbDiferenciaDesde.Name = "NtbDiferenciaDesde"
        Me.NtbDiferenciaDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroValue
        Me.NtbDiferenciaDesde.Size = New System.Drawing.Size(96, 21)
        Me.NtbDiferenciaDesde.TabIndex = 5
        '
        'NtbDiferenciaHasta
        '
        Me.NtbDiferenciaHasta.DecimalDigits = 0
        Me.NtbDiferenciaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDiferenciaHasta.Location = New System.Drawing.Point(584, 40)
        Me.NtbDiferenciaHasta.Name = "NtbDiferenciaHasta"
        Me.NtbDiferenciaHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroValue
        Me.NtbDiferenciaHasta.Size = New System.Drawing.Size(96, 21)
        Me.NtbDiferenciaHasta.TabIndex = 6
        '
        'CIActMasiva
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 517)
        Me.EntityName = "ArticuloProveedor"
        Me.KeyField = "IDProveedor"
        Me.Name = "CIActMasiva"
        Me.ViewName = "VfrmCIActualizacionMasivaDemeritos"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbCorrecto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
