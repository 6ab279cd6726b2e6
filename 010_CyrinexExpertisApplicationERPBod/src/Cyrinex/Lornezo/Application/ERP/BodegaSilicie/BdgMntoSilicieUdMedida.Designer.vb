Imports Cyrinex.Expertis.Application.ERP.BodegaSilicie
Namespace Global.Cyrinex.Expertis.Application.ERP.BodegaSilicie
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BdgMntoSilicieUdMedida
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoSilicieUdMedida))
        Me.AdvIDUdMedida = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDUdMedida = New Cyrinex.Expertis.Engine.UI.Label()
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
        Me.FilterPanel.Controls.Add(Me.lblIDUdMedida)
        Me.FilterPanel.Controls.Add(Me.AdvIDUdMedida)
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
        Me.Grid.EntityName = "UdMedida"
        Me.Grid.KeyField = "IDUdMedida"
        Me.Grid.Size = New System.Drawing.Size(882, 448)
        Me.Grid.ViewName = "frmBdgSilicieUdMedida"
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
        'AdvIDUdMedida
        '
        Me.AdvIDUdMedida.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDUdMedida.EntityName = "UdMedida"
        Me.AdvIDUdMedida.Location = New System.Drawing.Point(146, 24)
        Me.AdvIDUdMedida.Name = "AdvIDUdMedida"
        Me.AdvIDUdMedida.SecondaryDataFields = "IDUdMedida"
        Me.AdvIDUdMedida.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDUdMedida.TabIndex = 0
        '
        'lblIDUdMedida
        '
        Me.lblIDUdMedida.Location = New System.Drawing.Point(19, 29)
        Me.lblIDUdMedida.Name = "lblIDUdMedida"
        Me.lblIDUdMedida.Size = New System.Drawing.Size(70, 13)
        Me.lblIDUdMedida.TabIndex = 1
        Me.lblIDUdMedida.Text = "Ud. Medida"
        '
        'BdgMntoSilicieUdMedida
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 627)
        Me.EntityName = "UdMedida"
        Me.KeyField = "IDUdMedida"
        Me.Name = "BdgMntoSilicieUdMedida"
        Me.Text = "Mantenimiento de Datos de SILICIE de Unidades de Medida"
        Me.ViewName = "frmBdgSilicieUdMedida"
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

    Public WithEvents lblIDUdMedida As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDUdMedida As Cyrinex.Expertis.Engine.UI.AdvSearch

End Class
End Namespace
