<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoSilicieTipoCliente
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoSilicieTipoCliente))
        Me.AdvIDTipoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDTipoCliente = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.lblIDTipoCliente)
        Me.FilterPanel.Controls.Add(Me.AdvIDTipoCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 448)
        Me.FilterPanel.Size = New System.Drawing.Size(882, 91)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(882, 448)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "TipoCliente"
        Me.Grid.KeyField = "IDTipoCliente"
        Me.Grid.Size = New System.Drawing.Size(882, 448)
        Me.Grid.ViewName = "frmBdgSilicieTipoCliente"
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
        Me.MainPanel.Size = New System.Drawing.Size(882, 539)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(882, 539)
        '
        'AdvIDTipoCliente
        '
        Me.AdvIDTipoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoCliente.EntityName = "TipoCliente"
        Me.AdvIDTipoCliente.Location = New System.Drawing.Point(146, 24)
        Me.AdvIDTipoCliente.Name = "AdvIDTipoCliente"
        Me.AdvIDTipoCliente.SecondaryDataFields = "IDTipoCliente"
        Me.AdvIDTipoCliente.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDTipoCliente.TabIndex = 0
        '
        'lblIDTipoCliente
        '
        Me.lblIDTipoCliente.Location = New System.Drawing.Point(19, 29)
        Me.lblIDTipoCliente.Name = "lblIDTipoCliente"
        Me.lblIDTipoCliente.Size = New System.Drawing.Size(75, 13)
        Me.lblIDTipoCliente.TabIndex = 1
        Me.lblIDTipoCliente.Text = "Tipo Cliente"
        '
        'BdgMntoSilicieTipoCliente
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 627)
        Me.EntityName = "TipoCliente"
        Me.KeyField = "IDTipoCliente"
        Me.Name = "BdgMntoSilicieTipoCliente"
        Me.Text = "Mantenimiento de Datos de SILICIE de Tipos de Cliente"
        Me.ViewName = "frmBdgSilicieTipoCliente"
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
    Public WithEvents lblIDTipoCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch

End Class
