<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEstEstregaPed
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticuloDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiProveedor As Cyrinex.Expertis.Engine.UI.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEstEstregaPed))
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiArticuloDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiArticuloHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label()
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
        Me.FilterPanel.Controls.Add(Me.fwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.fwiArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.FwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 197)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 197)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Proveedor"
        Me.Grid.Size = New System.Drawing.Size(688, 197)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIEstadisticaEntregaPedido"
        '
        'Toolbar
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 277)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 277)
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(407, 22)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(80, 23)
        Me.fwiTipo.TabIndex = 5
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(351, 22)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 0
        Me.lblfwiTipo.Tag = "IdRec=4456;"
        Me.lblfwiTipo.Text = "Tipo"
        '
        'fwiArticuloDesde
        '
        Me.fwiArticuloDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticuloDesde.EntityName = "Articulo"
        Me.fwiArticuloDesde.Location = New System.Drawing.Point(239, 22)
        Me.fwiArticuloDesde.Name = "fwiArticuloDesde"
        Me.fwiArticuloDesde.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloDesde.Size = New System.Drawing.Size(96, 23)
        Me.fwiArticuloDesde.TabIndex = 2
        '
        'lblfwiArticuloDesde
        '
        Me.lblfwiArticuloDesde.Location = New System.Drawing.Point(175, 24)
        Me.lblfwiArticuloDesde.Name = "lblfwiArticuloDesde"
        Me.lblfwiArticuloDesde.Size = New System.Drawing.Size(63, 13)
        Me.lblfwiArticuloDesde.TabIndex = 9
        Me.lblfwiArticuloDesde.Tag = "IdRec=6014;"
        Me.lblfwiArticuloDesde.Text = "Artículo >"
        '
        'FwiFamilia
        '
        Me.FwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFamilia.EntityName = "Familia"
        Me.FwiFamilia.Location = New System.Drawing.Point(407, 47)
        Me.FwiFamilia.Name = "FwiFamilia"
        Me.FwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiFamilia.Size = New System.Drawing.Size(80, 23)
        Me.FwiFamilia.TabIndex = 4
        '
        'lblFwiFamilia
        '
        Me.lblFwiFamilia.Location = New System.Drawing.Point(351, 47)
        Me.lblFwiFamilia.Name = "lblFwiFamilia"
        Me.lblFwiFamilia.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiFamilia.TabIndex = 11
        Me.lblFwiFamilia.Tag = "IdRec=4454;"
        Me.lblFwiFamilia.Text = "Familia"
        '
        'fwiArticuloHasta
        '
        Me.fwiArticuloHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticuloHasta.EntityName = "Articulo"
        Me.fwiArticuloHasta.Location = New System.Drawing.Point(239, 47)
        Me.fwiArticuloHasta.Name = "fwiArticuloHasta"
        Me.fwiArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.fwiArticuloHasta.Size = New System.Drawing.Size(96, 23)
        Me.fwiArticuloHasta.TabIndex = 3
        '
        'lblfwiArticuloHasta
        '
        Me.lblfwiArticuloHasta.Location = New System.Drawing.Point(175, 49)
        Me.lblfwiArticuloHasta.Name = "lblfwiArticuloHasta"
        Me.lblfwiArticuloHasta.Size = New System.Drawing.Size(63, 13)
        Me.lblfwiArticuloHasta.TabIndex = 13
        Me.lblfwiArticuloHasta.Tag = "IdRec=6013;"
        Me.lblfwiArticuloHasta.Text = "Artículo <"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(72, 47)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(84, 21)
        Me.fwiFechaHasta.TabIndex = 1
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(8, 49)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(53, 13)
        Me.lblfwiFechaHasta.TabIndex = 15
        Me.lblfwiFechaHasta.Tag = "IdRec=4353;"
        Me.lblfwiFechaHasta.Text = "F. Hasta"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(72, 22)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(84, 21)
        Me.fwiFechaDesde.TabIndex = 0
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(8, 24)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(57, 13)
        Me.lblfwiFechaDesde.TabIndex = 16
        Me.lblfwiFechaDesde.Tag = "IdRec=4354;"
        Me.lblfwiFechaDesde.Text = "F. Desde"
        '
        'fwiProveedor
        '
        Me.fwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(579, 22)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(96, 23)
        Me.fwiProveedor.TabIndex = 6
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(507, 24)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProveedor.TabIndex = 17
        Me.lblfwiProveedor.Tag = "IdRec=4352;"
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'CIEstEstregaPed
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 365)
        Me.EntityName = "Proveedor"
        Me.Name = "CIEstEstregaPed"
        Me.ViewName = "vCtlCIEstadisticaEntregaPedido"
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
