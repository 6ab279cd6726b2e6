Partial Class ActAlbaranVLinea
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents advAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticuloPorLotes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiRefCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiPedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIdAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cboLotes As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advRefCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advAlmacenOrigen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboNSerie As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents advAlmacenDestino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboLotes_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cboNSerie_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActAlbaranVLinea))
        Me.advAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticuloPorLotes = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiRefCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiPedidoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboLotes = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advRefCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advAlmacenOrigen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cboNSerie = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.advAlmacenDestino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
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
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.advCentroGestion)
        Me.FilterPanel.Controls.Add(Me.advAlmacenDestino)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticuloPorLotes)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiRefCliente)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.cboNSerie)
        Me.FilterPanel.Controls.Add(Me.advAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.cboLotes)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.advCliente)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Controls.Add(Me.advRefCliente)
        Me.FilterPanel.Controls.Add(Me.advAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.advAlmacenOrigen)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 295)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 126)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 295)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "AlbaranVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDLineaAlbaran"
        Me.Grid.Size = New System.Drawing.Size(688, 295)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.Default
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmActualizacionAlbaranVentaLinea"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanelCIMntoContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'advAlbaranHasta
        '
        Me.advAlbaranHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advAlbaranHasta.DisplayField = "NAlbaran"
        Me.advAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.advAlbaranHasta.Location = New System.Drawing.Point(240, 21)
        Me.advAlbaranHasta.Name = "advAlbaranHasta"
        Me.advAlbaranHasta.SecondaryDataFields = "IDAlbaran"
        Me.advAlbaranHasta.Size = New System.Drawing.Size(100, 23)
        Me.advAlbaranHasta.TabIndex = 3
        '
        'lblfwiArticuloPorLotes
        '
        Me.lblfwiArticuloPorLotes.Location = New System.Drawing.Point(530, 26)
        Me.lblfwiArticuloPorLotes.Name = "lblfwiArticuloPorLotes"
        Me.lblfwiArticuloPorLotes.Size = New System.Drawing.Size(37, 13)
        Me.lblfwiArticuloPorLotes.TabIndex = 16
        Me.lblfwiArticuloPorLotes.Text = "Lotes"
        '
        'lblFwiFechaDesde
        '
        Me.lblFwiFechaDesde.Location = New System.Drawing.Point(6, 51)
        Me.lblFwiFechaDesde.Name = "lblFwiFechaDesde"
        Me.lblFwiFechaDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFwiFechaDesde.TabIndex = 4
        Me.lblFwiFechaDesde.Text = "Fecha desde"
        '
        'lblFwiFechaHasta
        '
        Me.lblFwiFechaHasta.Location = New System.Drawing.Point(200, 51)
        Me.lblFwiFechaHasta.Name = "lblFwiFechaHasta"
        Me.lblFwiFechaHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFwiFechaHasta.TabIndex = 6
        Me.lblFwiFechaHasta.Text = "hasta"
        '
        'lblFwiIdCliente
        '
        Me.lblFwiIdCliente.Location = New System.Drawing.Point(355, 76)
        Me.lblFwiIdCliente.Name = "lblFwiIdCliente"
        Me.lblFwiIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblFwiIdCliente.TabIndex = 12
        Me.lblFwiIdCliente.Text = "Cliente"
        '
        'lblFwiIdArticulo
        '
        Me.lblFwiIdArticulo.Location = New System.Drawing.Point(355, 26)
        Me.lblFwiIdArticulo.Name = "lblFwiIdArticulo"
        Me.lblFwiIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIdArticulo.TabIndex = 8
        Me.lblFwiIdArticulo.Text = "Artículo"
        '
        'lblFwiRefCliente
        '
        Me.lblFwiRefCliente.Location = New System.Drawing.Point(355, 51)
        Me.lblFwiRefCliente.Name = "lblFwiRefCliente"
        Me.lblFwiRefCliente.Size = New System.Drawing.Size(48, 13)
        Me.lblFwiRefCliente.TabIndex = 10
        Me.lblFwiRefCliente.Text = "Su Ref."
        '
        'lblFwiPedidoDesde
        '
        Me.lblFwiPedidoDesde.Location = New System.Drawing.Point(6, 26)
        Me.lblFwiPedidoDesde.Name = "lblFwiPedidoDesde"
        Me.lblFwiPedidoDesde.Size = New System.Drawing.Size(89, 13)
        Me.lblFwiPedidoDesde.TabIndex = 0
        Me.lblFwiPedidoDesde.Text = "Albarán desde"
        '
        'lblFwiPedidoHasta
        '
        Me.lblFwiPedidoHasta.Location = New System.Drawing.Point(200, 26)
        Me.lblFwiPedidoHasta.Name = "lblFwiPedidoHasta"
        Me.lblFwiPedidoHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblFwiPedidoHasta.TabIndex = 2
        Me.lblFwiPedidoHasta.Text = "hasta"
        '
        'lblFwiIdAlmacen
        '
        Me.lblFwiIdAlmacen.Location = New System.Drawing.Point(530, 76)
        Me.lblFwiIdAlmacen.Name = "lblFwiIdAlmacen"
        Me.lblFwiIdAlmacen.Size = New System.Drawing.Size(45, 13)
        Me.lblFwiIdAlmacen.TabIndex = 20
        Me.lblFwiIdAlmacen.Text = "Origen"
        '
        'cboLotes
        '
        cboLotes_DesignTimeLayout.LayoutString = resources.GetString("cboLotes_DesignTimeLayout.LayoutString")
        Me.cboLotes.DesignTimeLayout = cboLotes_DesignTimeLayout
        Me.cboLotes.DisabledBackColor = System.Drawing.Color.White
        Me.cboLotes.Location = New System.Drawing.Point(591, 22)
        Me.cboLotes.Name = "cboLotes"
        Me.cboLotes.SelectedIndex = -1
        Me.cboLotes.SelectedItem = Nothing
        Me.cboLotes.Size = New System.Drawing.Size(80, 21)
        Me.cboLotes.TabIndex = 17
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(98, 47)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaDesde.TabIndex = 5
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(240, 47)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.cbxFechaHasta.TabIndex = 7
        '
        'advCliente
        '
        Me.advCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advCliente.EntityName = "Cliente"
        Me.advCliente.Location = New System.Drawing.Point(417, 71)
        Me.advCliente.Name = "advCliente"
        Me.advCliente.SecondaryDataFields = "IDCliente"
        Me.advCliente.Size = New System.Drawing.Size(100, 23)
        Me.advCliente.TabIndex = 13
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(417, 21)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(100, 23)
        Me.advArticulo.TabIndex = 9
        '
        'advRefCliente
        '
        Me.advRefCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advRefCliente.DisplayField = "RefCliente"
        Me.advRefCliente.EntityName = "ArticuloCliente"
        Me.advRefCliente.Location = New System.Drawing.Point(417, 46)
        Me.advRefCliente.Name = "advRefCliente"
        Me.advRefCliente.SecondaryDataFields = "IDArticulo;IDCliente"
        Me.advRefCliente.Size = New System.Drawing.Size(100, 23)
        Me.advRefCliente.TabIndex = 11
        '
        'advAlbaranDesde
        '
        Me.advAlbaranDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advAlbaranDesde.DisplayField = "NAlbaran"
        Me.advAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.advAlbaranDesde.Location = New System.Drawing.Point(98, 21)
        Me.advAlbaranDesde.Name = "advAlbaranDesde"
        Me.advAlbaranDesde.SecondaryDataFields = "IDAlbaran"
        Me.advAlbaranDesde.Size = New System.Drawing.Size(100, 23)
        Me.advAlbaranDesde.TabIndex = 1
        '
        'advAlmacenOrigen
        '
        Me.advAlmacenOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenOrigen.EntityName = "Almacen"
        Me.advAlmacenOrigen.Location = New System.Drawing.Point(591, 71)
        Me.advAlmacenOrigen.Name = "advAlmacenOrigen"
        Me.advAlmacenOrigen.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenOrigen.Size = New System.Drawing.Size(80, 23)
        Me.advAlmacenOrigen.TabIndex = 21
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(530, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Nº Serie"
        '
        'cboNSerie
        '
        cboNSerie_DesignTimeLayout.LayoutString = resources.GetString("cboNSerie_DesignTimeLayout.LayoutString")
        Me.cboNSerie.DesignTimeLayout = cboNSerie_DesignTimeLayout
        Me.cboNSerie.DisabledBackColor = System.Drawing.Color.White
        Me.cboNSerie.Location = New System.Drawing.Point(591, 46)
        Me.cboNSerie.Name = "cboNSerie"
        Me.cboNSerie.SelectedIndex = -1
        Me.cboNSerie.SelectedItem = Nothing
        Me.cboNSerie.Size = New System.Drawing.Size(80, 21)
        Me.cboNSerie.TabIndex = 19
        '
        'Icons
        '
        Me.Icons.ImageStream = CType(resources.GetObject("Icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Icons.TransparentColor = System.Drawing.Color.Transparent
        Me.Icons.Images.SetKeyName(0, "")
        Me.Icons.Images.SetKeyName(1, "")
        '
        'advAlmacenDestino
        '
        Me.advAlmacenDestino.DisabledBackColor = System.Drawing.Color.White
        Me.advAlmacenDestino.EntityName = "Almacen"
        Me.advAlmacenDestino.Location = New System.Drawing.Point(591, 96)
        Me.advAlmacenDestino.Name = "advAlmacenDestino"
        Me.advAlmacenDestino.SecondaryDataFields = "IDAlmacen"
        Me.advAlmacenDestino.Size = New System.Drawing.Size(80, 23)
        Me.advAlmacenDestino.TabIndex = 23
        '
        'advCentroGestion
        '
        Me.advCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.advCentroGestion.EntityName = "CentroGestion"
        Me.advCentroGestion.Location = New System.Drawing.Point(417, 96)
        Me.advCentroGestion.Name = "advCentroGestion"
        Me.advCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.advCentroGestion.Size = New System.Drawing.Size(100, 23)
        Me.advCentroGestion.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(530, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Destino"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(355, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Solicitante"
        '
        'ActAlbaranVLinea
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "AlbaranVentaLinea"
        Me.KeyField = "IDLineaAlbaran"
        Me.Name = "ActAlbaranVLinea"
        Me.UseCheck = True
        Me.ViewName = "vFrmActualizacionAlbaranVentaLinea"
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
