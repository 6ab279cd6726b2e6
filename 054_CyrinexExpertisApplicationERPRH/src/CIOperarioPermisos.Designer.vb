<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIOperarioPermisos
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ulbDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents advOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIOperarioPermisos))
        Me.ulbDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advOperario = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.FilterPanel.Controls.Add(Me.ulbDescOperario)
        Me.FilterPanel.Controls.Add(Me.lblOperario)
        Me.FilterPanel.Controls.Add(Me.advOperario)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 342)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 56)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 342)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHOperario"
        Me.Grid.Size = New System.Drawing.Size(736, 342)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCIRHOperarioPermiso"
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
        Me.MainPanel.Size = New System.Drawing.Size(736, 398)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 398)
        '
        'ulbDescOperario
        '
        Me.TryDataBinding(Me.ulbDescOperario, New System.Windows.Forms.Binding("Text", Me.advOperario, "DescOperario", True))
        Me.ulbDescOperario.Location = New System.Drawing.Point(184, 26)
        Me.ulbDescOperario.Name = "ulbDescOperario"
        Me.ulbDescOperario.Size = New System.Drawing.Size(544, 23)
        Me.ulbDescOperario.TabIndex = 104
        '
        'lblOperario
        '
        Me.lblOperario.Location = New System.Drawing.Point(16, 31)
        Me.lblOperario.Name = "lblOperario"
        Me.lblOperario.Size = New System.Drawing.Size(57, 13)
        Me.lblOperario.TabIndex = 103
        Me.lblOperario.Tag = ""
        Me.lblOperario.Text = "Operario"
        '
        'advOperario
        '
        Me.advOperario.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescOperario", Me.ulbDescOperario)})
        Me.advOperario.DisabledBackColor = System.Drawing.Color.White
        Me.advOperario.EntityName = "RHOperario"
        Me.advOperario.Location = New System.Drawing.Point(80, 26)
        Me.advOperario.MaxLength = 25
        Me.advOperario.Name = "advOperario"
        Me.advOperario.PrimaryDataFields = "IdOperario"
        Me.advOperario.SecondaryDataFields = "IdOperario"
        Me.advOperario.Size = New System.Drawing.Size(96, 23)
        Me.advOperario.TabIndex = 102
        '
        'CIOperarioPermisos
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 486)
        Me.EntityName = "RHOperario"
        Me.Name = "CIOperarioPermisos"
        Me.Text = "CIOperarioPermisos"
        Me.ViewName = "vCIRHOperarioPermiso"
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
