Partial Class MntoOFsComponentes
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form sobrescribe a Dispose para limpiar la lista de componentes.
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
    Friend WithEvents lblFwiNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkAgrupar As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblQFabricar1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblQFabricar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvNOrden As Cyrinex.Expertis.Engine.UI.AdvSearch

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim gr As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoOFsComponentes))
        Me.lblFwiNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblQFabricar1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblQFabricar = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkAgrupar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvNOrden = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.FilterPanel.Controls.Add(Me.AdvNOrden)
        Me.FilterPanel.Controls.Add(Me.lblFwiNOrden)
        Me.FilterPanel.Controls.Add(Me.ChkAgrupar)
        Me.FilterPanel.Controls.Add(Me.LblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.LblQFabricar)
        Me.FilterPanel.Controls.Add(Me.lblQFabricar1)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FilterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 96)
        Me.FilterPanel.Text = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Location = New System.Drawing.Point(0, 96)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 261)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEX_DesignTimeLayout.LayoutString = gr.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.GroupByBoxVisible = True
        Me.Grid.KeyField = "IDEstrComp"
        Me.Grid.RequeryManually = True
        Me.Grid.Size = New System.Drawing.Size(768, 261)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.CheckAll.Icon = CType(gr.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.UncheckAll.Icon = CType(gr.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ExecuteQuery.Icon = CType(gr.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ShowAllCheckedItems.Icon = CType(gr.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ClearFilter.Icon = CType(gr.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Export.Icon = CType(gr.GetObject("Export.Icon"), System.Drawing.Icon)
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
        Me.MainPanel.Size = New System.Drawing.Size(768, 357)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ExecuteActions.Icon = CType(gr.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 357)
        '
        'lblFwiNOrden
        '
        Me.lblFwiNOrden.Location = New System.Drawing.Point(8, 16)
        Me.lblFwiNOrden.Name = "lblFwiNOrden"
        Me.lblFwiNOrden.Size = New System.Drawing.Size(42, 13)
        Me.lblFwiNOrden.TabIndex = 15
        Me.lblFwiNOrden.Text = "Orden"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 44)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(55, 13)
        Me.lblArticulo.TabIndex = 7
        Me.lblArticulo.Text = "Artículo:"
        '
        'lblQFabricar1
        '
        Me.lblQFabricar1.Location = New System.Drawing.Point(8, 70)
        Me.lblQFabricar1.Name = "lblQFabricar1"
        Me.lblQFabricar1.Size = New System.Drawing.Size(69, 13)
        Me.lblQFabricar1.TabIndex = 8
        Me.lblQFabricar1.Text = "A Fabricar:"
        '
        'LblQFabricar
        '
        Me.LblQFabricar.Location = New System.Drawing.Point(80, 70)
        Me.LblQFabricar.Name = "LblQFabricar"
        Me.LblQFabricar.Size = New System.Drawing.Size(0, 13)
        Me.LblQFabricar.TabIndex = 10
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(80, 44)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(0, 13)
        Me.LblIDArticulo.TabIndex = 12
        '
        'ChkAgrupar
        '
        Me.ChkAgrupar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkAgrupar.Checked = True
        Me.ChkAgrupar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAgrupar.Location = New System.Drawing.Point(280, 62)
        Me.ChkAgrupar.Name = "ChkAgrupar"
        Me.ChkAgrupar.Size = New System.Drawing.Size(136, 23)
        Me.ChkAgrupar.TabIndex = 13
        Me.ChkAgrupar.Text = "Agrupar por Nivel"
        '
        'AdvNOrden
        '
        CType(Me.AdvNOrden, Janus.Windows.GridEX.EditControls.EditBase).DisabledBackColor = System.Drawing.Color.White
        Me.AdvNOrden.DisplayField = "NOrden"
        Me.AdvNOrden.EntityName = "OrdenFabricacion"
        Me.AdvNOrden.Location = New System.Drawing.Point(80, 16)
        Me.AdvNOrden.Name = "AdvNOrden"
        Me.AdvNOrden.Size = New System.Drawing.Size(160, 23)
        Me.AdvNOrden.TabIndex = 16
        Me.AdvNOrden.ViewName = "tbOrdenFabricacion"
        '
        'MntoOFsComponentes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 445)
        Me.EntityName = ""
        Me.KeyField = "IDEstrComp"
        Me.Name = "MntoOFsComponentes"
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
        Me.ResumeLayout(False)

    End Sub

End Class
