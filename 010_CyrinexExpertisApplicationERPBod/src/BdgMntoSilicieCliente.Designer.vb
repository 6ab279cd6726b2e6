Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports System.ComponentModel.Design
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoSilicieCliente
#Region " Código generado por el Diseñador de Windows Forms "
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoSilicieCliente))
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDTipoCliente = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch()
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
        Me.FilterPanel.Controls.Add(Me.lblIDCliente)
        Me.FilterPanel.Controls.Add(Me.AdvIDCliente)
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
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Cliente"
        Me.Grid.KeyField = "IDCliente"
        Me.Grid.Size = New System.Drawing.Size(882, 448)
        Me.Grid.ViewName = "frmBdgSilicieCliente"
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
        'AdvIDCliente
        '
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(146, 24)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDCliente.TabIndex = 0
        '
        'lblIDCliente
        '
        Me.lblIDCliente.Location = New System.Drawing.Point(19, 29)
        Me.lblIDCliente.Name = "lblIDCliente"
        Me.lblIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblIDCliente.TabIndex = 1
        Me.lblIDCliente.Text = "Cliente"
        '
        'lblIDTipoCliente
        '
        Me.lblIDTipoCliente.Location = New System.Drawing.Point(19, 55)
        Me.lblIDTipoCliente.Name = "lblIDTipoCliente"
        Me.lblIDTipoCliente.Size = New System.Drawing.Size(75, 13)
        Me.lblIDTipoCliente.TabIndex = 3
        Me.lblIDTipoCliente.Text = "Tipo Cliente"
        '
        'AdvIDTipoCliente
        '
        Me.AdvIDTipoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoCliente.EntityName = "TipoCliente"
        Me.AdvIDTipoCliente.Location = New System.Drawing.Point(146, 50)
        Me.AdvIDTipoCliente.Name = "AdvIDTipoCliente"
        Me.AdvIDTipoCliente.SecondaryDataFields = "IDTipoCliente"
        Me.AdvIDTipoCliente.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDTipoCliente.TabIndex = 1
        '
        'BdgMntoSilicieCliente
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 627)
        Me.EntityName = "Cliente"
        Me.KeyField = "IDCliente"
        Me.Name = "BdgMntoSilicieCliente"
        Me.Text = "Mantenimiento de Datos de SILICIE de Cliente"
        Me.ViewName = "frmBdgSilicieCliente"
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
    Public WithEvents lblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIDTipoCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
#End Region
End Class
