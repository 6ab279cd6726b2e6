<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoAgriculturaCliente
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoAgriculturaCliente))
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.FilterPanel.Controls.Add(Me.lblTipoCliente)
        Me.FilterPanel.Controls.Add(Me.AdvTipoCliente)
        Me.FilterPanel.Controls.Add(Me.lblCliente)
        Me.FilterPanel.Controls.Add(Me.AdvIDCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 368)
        Me.FilterPanel.Size = New System.Drawing.Size(742, 89)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(742, 368)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Cliente"
        Me.Grid.KeyField = "IDCliente"
        Me.Grid.Size = New System.Drawing.Size(742, 368)
        Me.Grid.ViewName = "frmBdgAgriculturaCliente"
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
        Me.MainPanel.Size = New System.Drawing.Size(742, 457)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(742, 457)
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(15, 30)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 4
        Me.lblCliente.Text = "Cliente"
        '
        'AdvIDCliente
        '
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(96, 25)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(154, 23)
        Me.AdvIDCliente.TabIndex = 0
        '
        'lblTipoCliente
        '
        Me.lblTipoCliente.Location = New System.Drawing.Point(272, 30)
        Me.lblTipoCliente.Name = "lblTipoCliente"
        Me.lblTipoCliente.Size = New System.Drawing.Size(75, 13)
        Me.lblTipoCliente.TabIndex = 6
        Me.lblTipoCliente.Text = "Tipo Cliente"
        '
        'AdvTipoCliente
        '
        Me.AdvTipoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoCliente.EntityName = "TipoCliente"
        Me.AdvTipoCliente.Location = New System.Drawing.Point(353, 25)
        Me.AdvTipoCliente.Name = "AdvTipoCliente"
        Me.AdvTipoCliente.SecondaryDataFields = "IDTipoCliente"
        Me.AdvTipoCliente.Size = New System.Drawing.Size(154, 23)
        Me.AdvTipoCliente.TabIndex = 5
        '
        'BdgMntoAgriculturaCliente
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 545)
        Me.EntityName = "Cliente"
        Me.KeyField = "IDCliente"
        Me.Name = "BdgMntoAgriculturaCliente"
        Me.Text = "Mantenimiento de Datos de Agricultura  de Clientes"
        Me.ViewName = "frmBdgAgriculturaCliente"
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
    Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblTipoCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvTipoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
