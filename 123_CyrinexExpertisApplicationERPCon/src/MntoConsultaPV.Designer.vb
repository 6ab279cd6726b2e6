Partial Class MntoConsultaPV
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Necesario para el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Forms requerido por el Diseñador
    Public WithEvents LblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblEstadoLinea As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPedidoDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPedidoHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTipoArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblAlmacén As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents CmbTipoArticulo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents CmbEstadoLinea As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents AdvPedidoDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvPedidoHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents advsGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbEstadoLineaDistinto2 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEstadoLineaDistinto2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbEstadoLineaDistinto1 As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEstadoLineaDistinto1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoConsultaPV))
        Me.LblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEstadoLinea = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPedidoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPedidoHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipoArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAlmacén = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CmbTipoArticulo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CmbEstadoLinea = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.AdvPedidoDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvPedidoHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advsGrupoCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblGrupoCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstadoLineaDistinto1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstadoLineaDistinto1 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoLineaDistinto2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstadoLineaDistinto2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbTipoArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoLineaDistinto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEstadoLineaDistinto2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbEstadoLineaDistinto2)
        Me.FilterPanel.Controls.Add(Me.lblEstadoLineaDistinto2)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoLineaDistinto1)
        Me.FilterPanel.Controls.Add(Me.lblEstadoLineaDistinto1)
        Me.FilterPanel.Controls.Add(Me.advsGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.lblGrupoCliente)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.AdvPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.CmbEstadoLinea)
        Me.FilterPanel.Controls.Add(Me.CmbTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.LblAlmacén)
        Me.FilterPanel.Controls.Add(Me.LblTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblPedidoHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblPedidoDesde)
        Me.FilterPanel.Controls.Add(Me.LblEstadoLinea)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblCliente)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 297)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 124)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 297)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "PedidoVentaLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Size = New System.Drawing.Size(688, 297)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "VFrmMntoConsultaPedidosVenta"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'LblCliente
        '
        Me.LblCliente.Location = New System.Drawing.Point(8, 29)
        Me.LblCliente.Name = "LblCliente"
        Me.LblCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblCliente.TabIndex = 0
        Me.LblCliente.Text = "Cliente"
        Me.LblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 53)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 1
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(176, 53)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 2
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEstadoLinea
        '
        Me.LblEstadoLinea.Location = New System.Drawing.Point(360, 76)
        Me.LblEstadoLinea.Name = "LblEstadoLinea"
        Me.LblEstadoLinea.Size = New System.Drawing.Size(79, 13)
        Me.LblEstadoLinea.TabIndex = 3
        Me.LblEstadoLinea.Text = "Estado Línea"
        Me.LblEstadoLinea.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPedidoDesde
        '
        Me.LblPedidoDesde.Location = New System.Drawing.Point(360, 29)
        Me.LblPedidoDesde.Name = "LblPedidoDesde"
        Me.LblPedidoDesde.Size = New System.Drawing.Size(106, 13)
        Me.LblPedidoDesde.TabIndex = 4
        Me.LblPedidoDesde.Text = "Pedido Desde -H."
        Me.LblPedidoDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(360, 52)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(101, 13)
        Me.LblFechaDesde.TabIndex = 5
        Me.LblFechaDesde.Text = "Fecha Desde -H."
        Me.LblFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPedidoHasta
        '
        Me.LblPedidoHasta.Location = New System.Drawing.Point(568, 29)
        Me.LblPedidoHasta.Name = "LblPedidoHasta"
        Me.LblPedidoHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblPedidoHasta.TabIndex = 6
        Me.LblPedidoHasta.Text = "-"
        Me.LblPedidoHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(568, 52)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(12, 13)
        Me.LblFechaHasta.TabIndex = 7
        Me.LblFechaHasta.Text = "-"
        Me.LblFechaHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTipoArticulo
        '
        Me.LblTipoArticulo.Location = New System.Drawing.Point(176, 28)
        Me.LblTipoArticulo.Name = "LblTipoArticulo"
        Me.LblTipoArticulo.Size = New System.Drawing.Size(78, 13)
        Me.LblTipoArticulo.TabIndex = 8
        Me.LblTipoArticulo.Text = "Tipo Artículo"
        Me.LblTipoArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblAlmacén
        '
        Me.LblAlmacén.Location = New System.Drawing.Point(8, 77)
        Me.LblAlmacén.Name = "LblAlmacén"
        Me.LblAlmacén.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacén.TabIndex = 9
        Me.LblAlmacén.Text = "Almacén"
        Me.LblAlmacén.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.DisplayField = "IDCliente"
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(80, 24)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(80, 23)
        Me.AdvCliente.TabIndex = 0
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.DisplayField = "IDArticulo"
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(80, 48)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(80, 23)
        Me.AdvArticulo.TabIndex = 1
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.DisplayField = "IDAlmacen"
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(80, 72)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(80, 23)
        Me.AdvAlmacen.TabIndex = 2
        Me.AdvAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'CmbTipoArticulo
        '
        GridEXLayout2.LayoutString = resources.GetString("CmbTipoArticulo_DesignTimeLayout.LayoutString")
        Me.CmbTipoArticulo.DesignTimeLayout = GridEXLayout2
        Me.CmbTipoArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoArticulo.EntityName = "TipoArticulo"
        Me.CmbTipoArticulo.Location = New System.Drawing.Point(264, 24)
        Me.CmbTipoArticulo.Name = "CmbTipoArticulo"
        Me.CmbTipoArticulo.SecondaryDataFields = "IDTipo"
        Me.CmbTipoArticulo.SelectedIndex = -1
        Me.CmbTipoArticulo.SelectedItem = Nothing
        Me.CmbTipoArticulo.Size = New System.Drawing.Size(80, 21)
        Me.CmbTipoArticulo.TabIndex = 3
        Me.CmbTipoArticulo.ViewName = "tbMaestroTipoArticulo"
        '
        'CmbEstadoLinea
        '
        GridEXLayout3.LayoutString = resources.GetString("CmbEstadoLinea_DesignTimeLayout.LayoutString")
        Me.CmbEstadoLinea.DesignTimeLayout = GridEXLayout3
        Me.CmbEstadoLinea.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoLinea.Location = New System.Drawing.Point(472, 72)
        Me.CmbEstadoLinea.Name = "CmbEstadoLinea"
        Me.CmbEstadoLinea.SelectedIndex = -1
        Me.CmbEstadoLinea.SelectedItem = Nothing
        Me.CmbEstadoLinea.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoLinea.TabIndex = 10
        '
        'AdvPedidoDesde
        '
        Me.AdvPedidoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPedidoDesde.DisplayField = "NPedido"
        Me.AdvPedidoDesde.EntityName = "PedidoVentaCabecera"
        Me.AdvPedidoDesde.Location = New System.Drawing.Point(472, 24)
        Me.AdvPedidoDesde.Name = "AdvPedidoDesde"
        Me.AdvPedidoDesde.SecondaryDataFields = "IDPedido"
        Me.AdvPedidoDesde.Size = New System.Drawing.Size(88, 23)
        Me.AdvPedidoDesde.TabIndex = 6
        '
        'AdvPedidoHasta
        '
        Me.AdvPedidoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPedidoHasta.DisplayField = "NPedido"
        Me.AdvPedidoHasta.EntityName = "PedidoVentaCabecera"
        Me.AdvPedidoHasta.Location = New System.Drawing.Point(584, 24)
        Me.AdvPedidoHasta.Name = "AdvPedidoHasta"
        Me.AdvPedidoHasta.SecondaryDataFields = "IDPedido"
        Me.AdvPedidoHasta.Size = New System.Drawing.Size(88, 23)
        Me.AdvPedidoHasta.TabIndex = 7
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(472, 48)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaDesde.TabIndex = 8
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(584, 48)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaHasta.TabIndex = 9
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.DisplayField = "IDFamilia"
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(264, 48)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(80, 23)
        Me.AdvFamilia.TabIndex = 4
        Me.AdvFamilia.ViewName = "tbMaestroFamilia"
        '
        'advsGrupoCliente
        '
        Me.advsGrupoCliente.DisabledBackColor = System.Drawing.Color.White
        Me.advsGrupoCliente.DisplayField = "IDCliente"
        Me.advsGrupoCliente.EntityName = "Cliente"
        Me.advsGrupoCliente.Location = New System.Drawing.Point(264, 72)
        Me.advsGrupoCliente.Name = "advsGrupoCliente"
        Me.advsGrupoCliente.SecondaryDataFields = "IDCliente"
        Me.advsGrupoCliente.Size = New System.Drawing.Size(80, 23)
        Me.advsGrupoCliente.TabIndex = 5
        Me.advsGrupoCliente.ViewName = "tbMaestroCliente"
        '
        'lblGrupoCliente
        '
        Me.lblGrupoCliente.Location = New System.Drawing.Point(176, 77)
        Me.lblGrupoCliente.Name = "lblGrupoCliente"
        Me.lblGrupoCliente.Size = New System.Drawing.Size(86, 13)
        Me.lblGrupoCliente.TabIndex = 11
        Me.lblGrupoCliente.Text = "Grupo Cliente"
        Me.lblGrupoCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEstadoLineaDistinto1
        '
        Me.lblEstadoLineaDistinto1.Location = New System.Drawing.Point(360, 100)
        Me.lblEstadoLineaDistinto1.Name = "lblEstadoLineaDistinto1"
        Me.lblEstadoLineaDistinto1.Size = New System.Drawing.Size(101, 13)
        Me.lblEstadoLineaDistinto1.TabIndex = 12
        Me.lblEstadoLineaDistinto1.Text = "Estado Línea <>"
        Me.lblEstadoLineaDistinto1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstadoLineaDistinto1
        '
        GridEXLayout4.LayoutString = resources.GetString("CmbEstadoLineaDistinto1_DesignTimeLayout.LayoutString")
        Me.CmbEstadoLineaDistinto1.DesignTimeLayout = GridEXLayout4
        Me.CmbEstadoLineaDistinto1.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoLineaDistinto1.Location = New System.Drawing.Point(472, 96)
        Me.CmbEstadoLineaDistinto1.Name = "CmbEstadoLineaDistinto1"
        Me.CmbEstadoLineaDistinto1.SelectedIndex = -1
        Me.CmbEstadoLineaDistinto1.SelectedItem = Nothing
        Me.CmbEstadoLineaDistinto1.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoLineaDistinto1.TabIndex = 13
        '
        'lblEstadoLineaDistinto2
        '
        Me.lblEstadoLineaDistinto2.Location = New System.Drawing.Point(561, 100)
        Me.lblEstadoLineaDistinto2.Name = "lblEstadoLineaDistinto2"
        Me.lblEstadoLineaDistinto2.Size = New System.Drawing.Size(25, 13)
        Me.lblEstadoLineaDistinto2.TabIndex = 14
        Me.lblEstadoLineaDistinto2.Text = "<>"
        Me.lblEstadoLineaDistinto2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbEstadoLineaDistinto2
        '
        GridEXLayout5.LayoutString = resources.GetString("CmbEstadoLineaDistinto2_DesignTimeLayout.LayoutString")
        Me.CmbEstadoLineaDistinto2.DesignTimeLayout = GridEXLayout5
        Me.CmbEstadoLineaDistinto2.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstadoLineaDistinto2.Location = New System.Drawing.Point(584, 96)
        Me.CmbEstadoLineaDistinto2.Name = "CmbEstadoLineaDistinto2"
        Me.CmbEstadoLineaDistinto2.SelectedIndex = -1
        Me.CmbEstadoLineaDistinto2.SelectedItem = Nothing
        Me.CmbEstadoLineaDistinto2.Size = New System.Drawing.Size(88, 21)
        Me.CmbEstadoLineaDistinto2.TabIndex = 15
        '
        'MntoConsultaPV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "PedidoVentaLinea"
        Me.Name = "MntoConsultaPV"
        Me.ViewName = "VFrmMntoConsultaPedidosVenta"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbTipoArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoLineaDistinto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEstadoLineaDistinto2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
