<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoSilicieTipoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoSilicieTipoAlbaranVenta))
        Me.AdvIDTipoAlbaran = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDTipoAlbaran = New Cyrinex.Expertis.Engine.UI.Label()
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
        Me.FilterPanel.Controls.Add(Me.lblIDTipoAlbaran)
        Me.FilterPanel.Controls.Add(Me.AdvIDTipoAlbaran)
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
        Me.Grid.EntityName = "TipoAlbaran"
        Me.Grid.KeyField = "IDTipoAlbaran"
        Me.Grid.Size = New System.Drawing.Size(882, 448)
        Me.Grid.ViewName = "frmBdgSilicieTipoAlbaranVenta"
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
        'AdvIDTipoAlbaran
        '
        Me.AdvIDTipoAlbaran.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoAlbaran.EntityName = "TipoAlbaran"
        Me.AdvIDTipoAlbaran.Location = New System.Drawing.Point(146, 24)
        Me.AdvIDTipoAlbaran.Name = "AdvIDTipoAlbaran"
        Me.AdvIDTipoAlbaran.SecondaryDataFields = "IDTipoAlbaran"
        Me.AdvIDTipoAlbaran.Size = New System.Drawing.Size(108, 23)
        Me.AdvIDTipoAlbaran.TabIndex = 0
        '
        'lblIDTipoAlbaran
        '
        Me.lblIDTipoAlbaran.Location = New System.Drawing.Point(19, 29)
        Me.lblIDTipoAlbaran.Name = "lblIDTipoAlbaran"
        Me.lblIDTipoAlbaran.Size = New System.Drawing.Size(79, 13)
        Me.lblIDTipoAlbaran.TabIndex = 1
        Me.lblIDTipoAlbaran.Text = "Tipo Albarán"
        '
        'BdgMntoSilicieTipoAlbaranVenta
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 627)
        Me.EntityName = "TipoAlbaran"
        Me.KeyField = "IDTipoAlbaran"
        Me.Name = "BdgMntoSilicieTipoAlbaranVenta"
        Me.Text = "Mantenimiento de Datos de SILICIE de Tipos de Albarán de Venta"
        Me.ViewName = "frmBdgSilicieTipoAlbaranVenta"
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
    Public WithEvents lblIDTipoAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipoAlbaran As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
