Partial Class EtiquetasRecepcion

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EtiquetasRecepcion))
        Me.advIDAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblcfwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lbladvArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lbladvProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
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
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lbladvArticulo)
        Me.FilterPanel.Controls.Add(Me.lbladvProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblcfwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.advIDAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 268)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 90)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 268)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nº Etiquetas", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "AlbaranCompraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDLineaAlbaran"
        Me.Grid.Size = New System.Drawing.Size(688, 268)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vfrmEtiRecepcion"
        '
        'UiCommandManager1
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 358)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 358)
        '
        'advIDAlbaranDesde
        '
        Me.advIDAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDAlbaranDesde.EntityName = "AlbaranCompraCabecera"
        Me.advIDAlbaranDesde.Location = New System.Drawing.Point(103, 26)
        Me.advIDAlbaranDesde.Name = "advIDAlbaranDesde"
        Me.advIDAlbaranDesde.SecondaryDataFields = "NAlbaran"
        Me.advIDAlbaranDesde.Size = New System.Drawing.Size(89, 23)
        Me.advIDAlbaranDesde.TabIndex = 0
        '
        'lblAlbaranDesde
        '
        Me.lblAlbaranDesde.Location = New System.Drawing.Point(11, 31)
        Me.lblAlbaranDesde.Name = "lblAlbaranDesde"
        Me.lblAlbaranDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblAlbaranDesde.TabIndex = 0
        Me.lblAlbaranDesde.Text = "Albarán Desde"
        '
        'advIDAlbaranHasta
        '
        Me.advIDAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDAlbaranHasta.EntityName = "AlbaranCompraCabecera"
        Me.advIDAlbaranHasta.Location = New System.Drawing.Point(103, 52)
        Me.advIDAlbaranHasta.Name = "advIDAlbaranHasta"
        Me.advIDAlbaranHasta.SecondaryDataFields = "NAlbaran"
        Me.advIDAlbaranHasta.Size = New System.Drawing.Size(89, 23)
        Me.advIDAlbaranHasta.TabIndex = 1
        '
        'lblcfwiAlbaranHasta
        '
        Me.lblcfwiAlbaranHasta.Location = New System.Drawing.Point(320, 402)
        Me.lblcfwiAlbaranHasta.Name = "lblcfwiAlbaranHasta"
        Me.lblcfwiAlbaranHasta.Size = New System.Drawing.Size(100, 21)
        Me.lblcfwiAlbaranHasta.TabIndex = 11
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(356, 28)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(89, 21)
        Me.cbxFechaDesde.TabIndex = 2
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(277, 32)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblFechaDesde.TabIndex = 12
        Me.lblFechaDesde.Text = "Fecha Desde"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(356, 52)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(89, 21)
        Me.cbxFechaHasta.TabIndex = 3
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(576, 52)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(89, 23)
        Me.advIDArticulo.TabIndex = 5
        '
        'lbladvArticulo
        '
        Me.lbladvArticulo.Location = New System.Drawing.Point(512, 57)
        Me.lbladvArticulo.Name = "lbladvArticulo"
        Me.lbladvArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lbladvArticulo.TabIndex = 13
        Me.lbladvArticulo.Text = "Artículo"
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(576, 26)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(89, 23)
        Me.advIDProveedor.TabIndex = 4
        '
        'lbladvProveedor
        '
        Me.lbladvProveedor.Location = New System.Drawing.Point(512, 31)
        Me.lbladvProveedor.Name = "lbladvProveedor"
        Me.lbladvProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lbladvProveedor.TabIndex = 15
        Me.lbladvProveedor.Text = "Proveedor"
        '
        'lblAlbaranHasta
        '
        Me.lblAlbaranHasta.Location = New System.Drawing.Point(11, 57)
        Me.lblAlbaranHasta.Name = "lblAlbaranHasta"
        Me.lblAlbaranHasta.Size = New System.Drawing.Size(87, 13)
        Me.lblAlbaranHasta.TabIndex = 20
        Me.lblAlbaranHasta.Text = "Albarán Hasta"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(276, 56)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblFechaHasta.TabIndex = 22
        Me.lblFechaHasta.Text = "Fecha Hasta"
        '
        'EtiquetasRecepcion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Nº Etiquetas", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, ""), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca2", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Numeric, "")})
        Me.ClientSize = New System.Drawing.Size(696, 446)
        Me.EntityName = "AlbaranCompraCabecera"
        Me.KeyField = "IDLineaAlbaran"
        Me.Name = "EtiRecepcion"
        Me.UseCheck = True
        Me.ViewName = "vfrmEtiRecepcion"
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

    Friend WithEvents lblcfwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lbladvArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lbladvProveedor As Cyrinex.Expertis.Engine.UI.Label

End Class
