Partial Class CIGenerarCompra
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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
    Friend WithEvents AdvContadorPC As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblContadorPC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkAgrupar As Cyrinex.Expertis.Engine.UI.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIGenerarCompra))
        Me.ChkAgrupar = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvContadorPC = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblContadorPC = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.AdvContadorPC)
        Me.FilterPanel.Controls.Add(Me.LblContadorPC)
        Me.FilterPanel.Controls.Add(Me.ChkAgrupar)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(712, 48)
        Me.FilterPanel.Text = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(712, 317)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdProveedor", "Proveedor", "IdProveedor")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDMarca"
        Me.Grid.Size = New System.Drawing.Size(712, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        '
        'CheckAll
        '
        Me.CheckAll.Icon = CType(resources.GetObject("CheckAll.Icon"), System.Drawing.Icon)
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Icon = CType(resources.GetObject("UncheckAll.Icon"), System.Drawing.Icon)
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Icon = CType(resources.GetObject("ExecuteQuery.Icon"), System.Drawing.Icon)
        Me.ExecuteQuery.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Icon = CType(resources.GetObject("ShowAllCheckedItems.Icon"), System.Drawing.Icon)
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Icon = CType(resources.GetObject("ClearFilter.Icon"), System.Drawing.Icon)
        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Icon = CType(resources.GetObject("Export.Icon"), System.Drawing.Icon)
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(345, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(712, 365)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(712, 365)
        '
        'ChkAgrupar
        '
        Me.ChkAgrupar.Location = New System.Drawing.Point(552, 16)
        Me.ChkAgrupar.Name = "ChkAgrupar"
        Me.ChkAgrupar.Size = New System.Drawing.Size(160, 23)
        Me.ChkAgrupar.TabIndex = 0
        Me.ChkAgrupar.Text = "Agrupar por Proveedor"
        '
        'AdvContadorPC
        '
        CType(Me.AdvContadorPC, Janus.Windows.GridEX.EditControls.EditBase).DisabledBackColor = System.Drawing.Color.White
        Me.AdvContadorPC.DisplayField = "IDContador"
        Me.AdvContadorPC.EntityName = "EntidadContador"
        Me.AdvContadorPC.Location = New System.Drawing.Point(433, 17)
        Me.AdvContadorPC.Name = "AdvContadorPC"
        Me.AdvContadorPC.SecondaryDataFields = "IDContador"
        Me.AdvContadorPC.Size = New System.Drawing.Size(93, 23)
        Me.AdvContadorPC.TabIndex = 6
        '
        'LblContadorPC
        '
        Me.LblContadorPC.Location = New System.Drawing.Point(347, 22)
        Me.LblContadorPC.Name = "LblContadorPC"
        Me.LblContadorPC.Size = New System.Drawing.Size(80, 13)
        Me.LblContadorPC.TabIndex = 5
        Me.LblContadorPC.Text = "Contador PC"
        Me.LblContadorPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIGenerarCompra
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(720, 453)
        Me.KeyField = "IDMarca"
        Me.Name = "CIGenerarCompra"
        Me.UseCheck = True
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
