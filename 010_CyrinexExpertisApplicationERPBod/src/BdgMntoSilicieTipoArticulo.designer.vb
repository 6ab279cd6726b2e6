<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoSilicieTipoArticulo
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoSilicieTipoArticulo))
        Me.AdvIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblTipoArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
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
        Me.FilterPanel.Controls.Add(Me.lblTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvIDTipo)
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
        Me.Grid.EntityName = "TipoArticulo"
        Me.Grid.ImageList = Me.ImgList
        Me.Grid.KeyField = "IDTipo"
        Me.Grid.Size = New System.Drawing.Size(882, 448)
        Me.Grid.ViewName = "frmBdgSilicieTipoArticulo"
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
        'AdvIDTipo
        '
        Me.AdvIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipo.EntityName = "TipoArticulo"
        Me.AdvIDTipo.Location = New System.Drawing.Point(146, 24)
        Me.AdvIDTipo.Name = "AdvIDTipo"
        Me.AdvIDTipo.SecondaryDataFields = "IDTipo"
        Me.AdvIDTipo.Size = New System.Drawing.Size(155, 23)
        Me.AdvIDTipo.TabIndex = 0
        '
        'lblTipoArticulo
        '
        Me.lblTipoArticulo.Location = New System.Drawing.Point(19, 29)
        Me.lblTipoArticulo.Name = "lblTipoArticulo"
        Me.lblTipoArticulo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipoArticulo.TabIndex = 1
        Me.lblTipoArticulo.Text = "Tipo"
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "branch.ico")
        Me.ImgList.Images.SetKeyName(2, "cubes.ico")
        Me.ImgList.Images.SetKeyName(3, "percent.ico")
        Me.ImgList.Images.SetKeyName(4, "folder_document.ico")
        Me.ImgList.Images.SetKeyName(5, "component_view.ico")
        '
        'BdgMntoSilicieTipoArticulo
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 627)
        Me.EntityName = "TipoArticulo"
        Me.KeyField = "IDTipo"
        Me.Name = "BdgMntoSilicieTipoArticulo"
        Me.Text = "Mantenimiento de Datos de SILICIE de Tipos de Artículos"
        Me.ViewName = "frmBdgSilicieTipoArticulo"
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
    Public WithEvents lblTipoArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ImgList As System.Windows.Forms.ImageList
End Class
