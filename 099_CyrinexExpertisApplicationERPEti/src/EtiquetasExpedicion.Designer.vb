Partial Class EtiquetasExpedicion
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EtiquetasExpedicion))
        Me.advAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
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
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.advAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiCliente)
        Me.FilterPanel.Controls.Add(Me.advIDCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.advAlbaranDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 325)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 325)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nº Etiquetas", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QEtiEmbalaje"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QServida")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaAlbaran"
        Me.Grid.Size = New System.Drawing.Size(752, 325)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vfrmEtiExpedicion"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(752, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 421)
        '
        'advAlbaranHasta
        '
        Me.advAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.advAlbaranHasta.Location = New System.Drawing.Point(249, 33)
        Me.advAlbaranHasta.Name = "advAlbaranHasta"
        Me.advAlbaranHasta.SecondaryDataFields = "NAlbaran"
        Me.advAlbaranHasta.Size = New System.Drawing.Size(89, 23)
        Me.advAlbaranHasta.TabIndex = 1
        '
        'advIDCliente
        '
        Me.advIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCliente.EntityName = "Cliente"
        Me.advIDCliente.Location = New System.Drawing.Point(488, 33)
        Me.advIDCliente.Name = "advIDCliente"
        Me.advIDCliente.SecondaryDataFields = "IDCliente"
        Me.advIDCliente.Size = New System.Drawing.Size(82, 23)
        Me.advIDCliente.TabIndex = 2
        '
        'lblFwiCliente
        '
        Me.lblFwiCliente.Location = New System.Drawing.Point(432, 38)
        Me.lblFwiCliente.Name = "lblFwiCliente"
        Me.lblFwiCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiCliente.TabIndex = 2
        Me.lblFwiCliente.Text = "Cliente"
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(488, 62)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(82, 23)
        Me.advIDArticulo.TabIndex = 5
        '
        'lblFwiArticulo
        '
        Me.lblFwiArticulo.Location = New System.Drawing.Point(432, 67)
        Me.lblFwiArticulo.Name = "lblFwiArticulo"
        Me.lblFwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiArticulo.TabIndex = 4
        Me.lblFwiArticulo.Text = "Articulo"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(249, 62)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(89, 21)
        Me.cbxFechaHasta.TabIndex = 4
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(143, 62)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(82, 21)
        Me.cbxFechaDesde.TabIndex = 3
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(16, 66)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(105, 13)
        Me.lblFwiFechaDesde.TabIndex = 6
        Me.lblFwiFechaDesde.Text = "Fecha Desde - H."
        '
        'advAlbaranDesde
        '
        Me.advAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.advAlbaranDesde.Location = New System.Drawing.Point(143, 33)
        Me.advAlbaranDesde.Name = "advAlbaranDesde"
        Me.advAlbaranDesde.SecondaryDataFields = "NAlbaran"
        Me.advAlbaranDesde.Size = New System.Drawing.Size(82, 23)
        Me.advAlbaranDesde.TabIndex = 0
        '
        'lblfwiAlbaranDesde
        '
        Me.lblfwiAlbaranDesde.Location = New System.Drawing.Point(16, 38)
        Me.lblfwiAlbaranDesde.Name = "lblfwiAlbaranDesde"
        Me.lblfwiAlbaranDesde.Size = New System.Drawing.Size(116, 13)
        Me.lblfwiAlbaranDesde.TabIndex = 7
        Me.lblfwiAlbaranDesde.Text = "Albarán Desde - H."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(231, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "-"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(231, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "-"
        '
        'EtiExpedicion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nº Etiquetas", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QEtiEmbalaje"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "QServida")})
        Me.ClientSize = New System.Drawing.Size(760, 509)
        Me.EntityName = "AlbaranVentaLinea"
        Me.KeyField = "IDLineaAlbaran"
        Me.Name = "EtiExpedicion"
        Me.UseCheck = True
        Me.ViewName = "vfrmEtiExpedicion"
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
    Friend WithEvents advAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
End Class
