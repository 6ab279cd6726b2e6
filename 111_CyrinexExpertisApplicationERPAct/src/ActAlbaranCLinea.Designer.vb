Partial Class ActAlbaranCLinea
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
    Friend WithEvents advAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloPorLotes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cboLotes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboNSerie As Cyrinex.Expertis.Engine.UI.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNSerie_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActAlbaranCLinea))
        Me.advAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPedidoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboLotes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.cboNSerie = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboLotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboNSerie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.cboNSerie)
        Me.FilterPanel.Controls.Add(Me.advAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.cboLotes)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.advProveedor)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Controls.Add(Me.advAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.advAlmacen)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 317)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaAlbaran"
        Me.Grid.Size = New System.Drawing.Size(688, 317)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmActualizacionAlbaranCompraLinea"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'advAlbaranHasta
        '
        Me.advAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advAlbaranHasta.EntityName = "AlbaranCompraCabecera"
        Me.advAlbaranHasta.Location = New System.Drawing.Point(242, 20)
        Me.advAlbaranHasta.Name = "advAlbaranHasta"
        Me.advAlbaranHasta.SecondaryDataFields = "NAlbaran"
        Me.advAlbaranHasta.Size = New System.Drawing.Size(100, 23)
        Me.advAlbaranHasta.TabIndex = 3
        '
        'lblfwiArticuloPorLotes
        '
        Me.lblfwiArticuloPorLotes.Location = New System.Drawing.Point(539, 26)
        Me.lblfwiArticuloPorLotes.Name = "lblfwiArticuloPorLotes"
        Me.lblfwiArticuloPorLotes.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiArticuloPorLotes.TabIndex = 14
        Me.lblfwiArticuloPorLotes.Text = "Lotes"
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(8, 50)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFwiFechaDesde.TabIndex = 4
        Me.lblFwiFechaDesde.Text = "Fecha desde"
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(201, 50)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFwiFechaHasta.TabIndex = 6
        Me.lblFwiFechaHasta.Text = "hasta"
        '
        'lblFwiIdCliente
        '
        Me.lblFwiIdCliente.Location = New System.Drawing.Point(352, 76)
        Me.lblFwiIdCliente.Name = "lblFwiIdCliente"
        Me.lblFwiIdCliente.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiIdCliente.TabIndex = 12
        Me.lblFwiIdCliente.Text = "Proveedor"
        '
        'lblFwiIdArticulo
        '
        Me.lblFwiIdArticulo.Location = New System.Drawing.Point(352, 26)
        Me.lblFwiIdArticulo.Name = "lblFwiIdArticulo"
        Me.lblFwiIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIdArticulo.TabIndex = 8
        Me.lblFwiIdArticulo.Text = "Artículo"
        '
        'lblFwiPedidoDesde
        '
        Me.lblFwiPedidoDesde.Location = New System.Drawing.Point(8, 26)
        Me.lblFwiPedidoDesde.Name = "lblFwiPedidoDesde"
        Me.lblFwiPedidoDesde.Size = New System.Drawing.Size(89, 13)
        Me.lblFwiPedidoDesde.TabIndex = 0
        Me.lblFwiPedidoDesde.Text = "Albarán desde"
        '
        'lblFwiPedidoHasta
        '
        Me.lblFwiPedidoHasta.Location = New System.Drawing.Point(201, 25)
        Me.lblFwiPedidoHasta.Name = "lblFwiPedidoHasta"
        Me.lblFwiPedidoHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFwiPedidoHasta.TabIndex = 2
        Me.lblFwiPedidoHasta.Text = "hasta"
        '
        'lblFwiIdAlmacen
        '
        Me.lblFwiIdAlmacen.Location = New System.Drawing.Point(352, 50)
        Me.lblFwiIdAlmacen.Name = "lblFwiIdAlmacen"
        Me.lblFwiIdAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.lblFwiIdAlmacen.TabIndex = 10
        Me.lblFwiIdAlmacen.Text = "Almacén"
        '
        'cboLotes
        '
        cboLotes_DesignTimeLayout.LayoutString = resources.GetString("cboLotes_DesignTimeLayout.LayoutString")
        Me.cboLotes.DesignTimeLayout = cboLotes_DesignTimeLayout
        Me.cboLotes.DisabledBackColor = System.Drawing.Color.White
        Me.cboLotes.Location = New System.Drawing.Point(596, 20)
        Me.cboLotes.Name = "cboLotes"
        Me.cboLotes.SelectedIndex = -1
        Me.cboLotes.SelectedItem = Nothing
        Me.cboLotes.Size = New System.Drawing.Size(81, 21)
        Me.cboLotes.TabIndex = 15
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(98, 46)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(242, 46)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaHasta.TabIndex = 7
        '
        'advProveedor
        '
        Me.advProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advProveedor.EntityName = "Proveedor"
        Me.advProveedor.Location = New System.Drawing.Point(414, 71)
        Me.advProveedor.Name = "advProveedor"
        Me.advProveedor.SecondaryDataFields = "IDProveedor"
        Me.advProveedor.Size = New System.Drawing.Size(108, 23)
        Me.advProveedor.TabIndex = 13
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(414, 20)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(108, 23)
        Me.advArticulo.TabIndex = 9
        '
        'advAlbaranDesde
        '
        Me.advAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advAlbaranDesde.EntityName = "AlbaranCompraCabecera"
        Me.advAlbaranDesde.Location = New System.Drawing.Point(98, 20)
        Me.advAlbaranDesde.Name = "advAlbaranDesde"
        Me.advAlbaranDesde.SecondaryDataFields = "NAlbaran"
        Me.advAlbaranDesde.Size = New System.Drawing.Size(100, 23)
        Me.advAlbaranDesde.TabIndex = 1
        '
        'advAlmacen
        '
        Me.advAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacen.EntityName = "Almacen"
        Me.advAlmacen.Location = New System.Drawing.Point(414, 46)
        Me.advAlmacen.Name = "advAlmacen"
        Me.advAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacen.Size = New System.Drawing.Size(108, 23)
        Me.advAlmacen.TabIndex = 11
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "")
        Me.Icons.Images.SetKeyName(1, "")
        '
        'cboNSerie
        '
        cboNSerie_DesignTimeLayout.LayoutString = resources.GetString("cboNSerie_DesignTimeLayout.LayoutString")
        Me.cboNSerie.DesignTimeLayout = cboNSerie_DesignTimeLayout
        Me.cboNSerie.DisabledBackColor = System.Drawing.Color.White
        Me.cboNSerie.Location = New System.Drawing.Point(596, 44)
        Me.cboNSerie.Name = "cboNSerie"
        Me.cboNSerie.SelectedIndex = -1
        Me.cboNSerie.SelectedItem = Nothing
        Me.cboNSerie.Size = New System.Drawing.Size(81, 21)
        Me.cboNSerie.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(539, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Nº Serie"
        '
        'ActAlbaranCLinea
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "AlbaranCompraLinea"
        Me.KeyField = "IDLineaAlbaran"
        Me.Name = "ActAlbaranCLinea"
        Me.UseCheck = True
        Me.ViewName = "vFrmActualizacionAlbaranCompraLinea"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboLotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboNSerie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
