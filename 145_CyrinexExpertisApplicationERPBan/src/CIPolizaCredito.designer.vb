Partial Class CIPolizaCredito
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblBancoPropio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulbDescBanco As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDBanco As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIPolizaCredito))
        Me.LblBancoPropio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDBanco = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulbDescBanco = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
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
        Me.FilterPanel.Controls.Add(Me.ulbDescBanco)
        Me.FilterPanel.Controls.Add(Me.AdvIDBanco)
        Me.FilterPanel.Controls.Add(Me.LblBancoPropio)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(680, 56)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(680, 293)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "PolizaCredito"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Size = New System.Drawing.Size(680, 293)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIPolizaCredito"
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
        Me.MainPanel.Size = New System.Drawing.Size(680, 349)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(680, 349)
        '
        'LblBancoPropio
        '
        Me.LblBancoPropio.Location = New System.Drawing.Point(8, 29)
        Me.LblBancoPropio.Name = "LblBancoPropio"
        Me.LblBancoPropio.Size = New System.Drawing.Size(82, 13)
        Me.LblBancoPropio.TabIndex = 0
        Me.LblBancoPropio.Text = "Banco Propio"
        Me.LblBancoPropio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDBanco
        '
        Me.AdvIDBanco.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescBancoPropio", Me.ulbDescBanco)})
        Me.AdvIDBanco.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDBanco.EntityName = "BancoPropio"
        Me.AdvIDBanco.Location = New System.Drawing.Point(96, 24)
        Me.AdvIDBanco.Name = "AdvIDBanco"
        Me.AdvIDBanco.SecondaryDataFields = "IDBancoPropio"
        Me.AdvIDBanco.Size = New System.Drawing.Size(120, 23)
        Me.AdvIDBanco.TabIndex = 1
        Me.TryDataBinding(Me.ulbDescBanco, New System.Windows.Forms.Binding("Text", Me.AdvIDBanco, "DescBancoPropio", True))
        '
        'ulbDescBanco
        '
        Me.ulbDescBanco.Location = New System.Drawing.Point(224, 24)
        Me.ulbDescBanco.Name = "ulbDescBanco"
        Me.ulbDescBanco.Size = New System.Drawing.Size(264, 23)
        Me.ulbDescBanco.TabIndex = 2
        Me.ulbDescBanco.UseMnemonic = False
        '
        'CIPolizaCredito
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(688, 437)
        Me.EntityName = "PolizaCredito"
        Me.Name = "CIPolizaCredito"
        Me.Text = "CIPolizaCredito"
        Me.ViewName = "vCIPolizaCredito"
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
