<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIAnalisisCont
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDiferenciaDesde As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblDiferenciaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferenciaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtDiferenciaHasta As Cyrinex.Expertis.Engine.UI.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIAnalisisCont))
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPreventivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPreventivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDiferenciaDesde = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDiferenciaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferenciaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDiferenciaHasta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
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
        Me.FilterPanel.Controls.Add(Me.TxtDiferenciaHasta)
        Me.FilterPanel.Controls.Add(Me.LblContador)
        Me.FilterPanel.Controls.Add(Me.LblActivo)
        Me.FilterPanel.Controls.Add(Me.LblPreventivo)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaDesde)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvContador)
        Me.FilterPanel.Controls.Add(Me.AdvActivo)
        Me.FilterPanel.Controls.Add(Me.AdvPreventivo)
        Me.FilterPanel.Controls.Add(Me.TxtDiferenciaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 221)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 221)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "PreventivoActivo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaActivo"
        Me.Grid.Size = New System.Drawing.Size(688, 221)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vPrevAnalisisPorContadores"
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 325)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 325)
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "PreventivoContador"
        Me.AdvContador.Location = New System.Drawing.Point(88, 72)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContadorPrev"
        Me.AdvContador.Size = New System.Drawing.Size(100, 23)
        Me.AdvContador.TabIndex = 2
        '
        'LblContador
        '
        Me.LblContador.Location = New System.Drawing.Point(8, 72)
        Me.LblContador.Name = "LblContador"
        Me.LblContador.Size = New System.Drawing.Size(60, 13)
        Me.LblContador.TabIndex = 0
        Me.LblContador.Text = "Contador"
        Me.LblContador.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvActivo
        '
        Me.AdvActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvActivo.EntityName = "Activo"
        Me.AdvActivo.Location = New System.Drawing.Point(88, 24)
        Me.AdvActivo.Name = "AdvActivo"
        Me.AdvActivo.SecondaryDataFields = "IDActivo"
        Me.AdvActivo.Size = New System.Drawing.Size(100, 23)
        Me.AdvActivo.TabIndex = 0
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(8, 24)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 4
        Me.LblActivo.Text = "Activo"
        Me.LblActivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvPreventivo
        '
        Me.AdvPreventivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPreventivo.EntityName = "PreventivoCabecera"
        Me.AdvPreventivo.Location = New System.Drawing.Point(88, 48)
        Me.AdvPreventivo.Name = "AdvPreventivo"
        Me.AdvPreventivo.SecondaryDataFields = "IDPreventivo"
        Me.AdvPreventivo.Size = New System.Drawing.Size(100, 23)
        Me.AdvPreventivo.TabIndex = 1
        '
        'LblPreventivo
        '
        Me.LblPreventivo.Location = New System.Drawing.Point(8, 48)
        Me.LblPreventivo.Name = "LblPreventivo"
        Me.LblPreventivo.Size = New System.Drawing.Size(68, 13)
        Me.LblPreventivo.TabIndex = 6
        Me.LblPreventivo.Text = "Preventivo"
        Me.LblPreventivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDiferenciaDesde
        '
        Me.TxtDiferenciaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDiferenciaDesde.Location = New System.Drawing.Point(568, 40)
        Me.TxtDiferenciaDesde.Name = "TxtDiferenciaDesde"
        Me.TxtDiferenciaDesde.Size = New System.Drawing.Size(100, 21)
        Me.TxtDiferenciaDesde.TabIndex = 3
        '
        'LblDiferenciaDesde
        '
        Me.LblDiferenciaDesde.Location = New System.Drawing.Point(480, 40)
        Me.LblDiferenciaDesde.Name = "LblDiferenciaDesde"
        Me.LblDiferenciaDesde.Size = New System.Drawing.Size(87, 13)
        Me.LblDiferenciaDesde.TabIndex = 8
        Me.LblDiferenciaDesde.Text = "Diferencia >="
        Me.LblDiferenciaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDiferenciaHasta
        '
        Me.LblDiferenciaHasta.Location = New System.Drawing.Point(480, 64)
        Me.LblDiferenciaHasta.Name = "LblDiferenciaHasta"
        Me.LblDiferenciaHasta.Size = New System.Drawing.Size(87, 13)
        Me.LblDiferenciaHasta.TabIndex = 9
        Me.LblDiferenciaHasta.Text = "Diferencia <="
        Me.LblDiferenciaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDiferenciaHasta
        '
        Me.TxtDiferenciaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDiferenciaHasta.Location = New System.Drawing.Point(568, 64)
        Me.TxtDiferenciaHasta.Name = "TxtDiferenciaHasta"
        Me.TxtDiferenciaHasta.Size = New System.Drawing.Size(100, 21)
        Me.TxtDiferenciaHasta.TabIndex = 4
        '
        'CIAnalisisCont
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 413)
        Me.EntityName = "PreventivoActivo"
        Me.KeyField = "IDLineaActivo"
        Me.Name = "CIAnalisisCont"
        Me.UseCheck = True
        Me.ViewName = "vPrevAnalisisPorContadores"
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
