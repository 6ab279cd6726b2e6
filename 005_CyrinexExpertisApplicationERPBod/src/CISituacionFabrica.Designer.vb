Partial Class CISituacionFabrica
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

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

    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIdAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblActiva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents CmbActiva As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraTop As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaOperacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblTipoOperacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoOperacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents AdvIDTipoRuta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiTipoRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoOperacionFiltro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoOperacionFiltro As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFormato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advMarca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMarca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advColor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblColor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAnada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advDescTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPedido As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblIDCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaEntregaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaEntregaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CISituacionFabrica))
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.ClbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblNOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPendiente = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIdAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbActiva = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblActiva = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraTop = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblTipoOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoOperacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFechaOperacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaOperacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.AdvIDTipoRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiTipoRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoOperacionFiltro = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoOperacionFiltro = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advDescTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblPedido = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvPedido = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaEntregaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaEntregaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbActiva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraTop.SuspendLayout()
        CType(Me.cbxTipoOperacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoOperacionFiltro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFechaEntregaHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaEntregaHasta)
        Me.FilterPanel.Controls.Add(Me.LblPedido)
        Me.FilterPanel.Controls.Add(Me.AdvPedido)
        Me.FilterPanel.Controls.Add(Me.LblIDCliente)
        Me.FilterPanel.Controls.Add(Me.AdvCliente)
        Me.FilterPanel.Controls.Add(Me.advEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.advFormato)
        Me.FilterPanel.Controls.Add(Me.lblFormato)
        Me.FilterPanel.Controls.Add(Me.advCategoria)
        Me.FilterPanel.Controls.Add(Me.lblCategoria)
        Me.FilterPanel.Controls.Add(Me.advMarca)
        Me.FilterPanel.Controls.Add(Me.lblMarca)
        Me.FilterPanel.Controls.Add(Me.advColor)
        Me.FilterPanel.Controls.Add(Me.lblColor)
        Me.FilterPanel.Controls.Add(Me.advAnada)
        Me.FilterPanel.Controls.Add(Me.lblAnada)
        Me.FilterPanel.Controls.Add(Me.cbxActivo)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.advIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advDescTipo)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.lblIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.lblTipoOperacionFiltro)
        Me.FilterPanel.Controls.Add(Me.cbxTipoOperacionFiltro)
        Me.FilterPanel.Controls.Add(Me.AdvIDTipoRuta)
        Me.FilterPanel.Controls.Add(Me.lblFwiTipoRuta)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.LblNOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.LblNOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblPendiente)
        Me.FilterPanel.Controls.Add(Me.LblIdAlmacen)
        Me.FilterPanel.Controls.Add(Me.LblEstado)
        Me.FilterPanel.Controls.Add(Me.LblActiva)
        Me.FilterPanel.Controls.Add(Me.LblCentroGestion)
        Me.FilterPanel.Controls.Add(Me.ClbFechaDesde)
        Me.FilterPanel.Controls.Add(Me.ClbFechaHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.NtbPendiente)
        Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
        Me.FilterPanel.Controls.Add(Me.CmbEstado)
        Me.FilterPanel.Controls.Add(Me.CmbActiva)
        Me.FilterPanel.Controls.Add(Me.AdvCentroGestion)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 238)
        Me.FilterPanel.Size = New System.Drawing.Size(750, 239)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.FraTop)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(750, 238)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FraTop, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("UbicacionDestinoMarca", "BdgDeposito", "IDDeposito"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("LoteOrigenMarca", "ArticuloAlmacenLote", "Lote")})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Currency, "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaTexto1", "Tipo Operación", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "IDTipoOperacion"), New Cyrinex.Expertis.Engine.UI.CheckField("LoteDestinoMarca", "Lote Destino", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "LoteDestino"), New Cyrinex.Expertis.Engine.UI.CheckField("UbicacionDestinoMarca", "Ubicación Destino", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "UbicacionDestino"), New Cyrinex.Expertis.Engine.UI.CheckField("LoteOrigenMarca", "Lote Origen", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "LoteOrigen"), New Cyrinex.Expertis.Engine.UI.CheckField("UbicacionOrigenMarca", "Ubicación Origen", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "UbicacionOrigen")})
        JanusLayoutReference3.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        GridEXLayout7.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference3})
        GridEXLayout7.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout7
        Me.Grid.EntityName = "OrdenFabricacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 2
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDOrden"
        Me.Grid.Location = New System.Drawing.Point(0, 42)
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Master
        Me.Grid.Size = New System.Drawing.Size(750, 196)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vBdgCtlCISituacionFabrica"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(750, 477)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(750, 477)
        '
        'ClbFechaDesde
        '
        Me.ClbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaDesde.Location = New System.Drawing.Point(85, 39)
        Me.ClbFechaDesde.Name = "ClbFechaDesde"
        Me.ClbFechaDesde.Size = New System.Drawing.Size(130, 21)
        Me.ClbFechaDesde.TabIndex = 3
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(7, 43)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(67, 13)
        Me.LblFechaDesde.TabIndex = 0
        Me.LblFechaDesde.Text = "F. Inicio D."
        '
        'ClbFechaHasta
        '
        Me.ClbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaHasta.Location = New System.Drawing.Point(343, 39)
        Me.ClbFechaHasta.Name = "ClbFechaHasta"
        Me.ClbFechaHasta.Size = New System.Drawing.Size(130, 21)
        Me.ClbFechaHasta.TabIndex = 4
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(239, 43)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(66, 13)
        Me.LblFechaHasta.TabIndex = 5
        Me.LblFechaHasta.Text = "F. Inicio H."
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.DisplayField = "NOrden"
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(85, 13)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(130, 23)
        Me.AdvOrdenDesde.TabIndex = 0
        '
        'LblNOrdenDesde
        '
        Me.LblNOrdenDesde.Location = New System.Drawing.Point(7, 18)
        Me.LblNOrdenDesde.Name = "LblNOrdenDesde"
        Me.LblNOrdenDesde.Size = New System.Drawing.Size(59, 13)
        Me.LblNOrdenDesde.TabIndex = 6
        Me.LblNOrdenDesde.Text = "Orden D."
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(343, 13)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(130, 23)
        Me.AdvOrdenHasta.TabIndex = 1
        '
        'LblNOrdenHasta
        '
        Me.LblNOrdenHasta.Location = New System.Drawing.Point(239, 18)
        Me.LblNOrdenHasta.Name = "LblNOrdenHasta"
        Me.LblNOrdenHasta.Size = New System.Drawing.Size(58, 13)
        Me.LblNOrdenHasta.TabIndex = 8
        Me.LblNOrdenHasta.Text = "Orden H."
        '
        'NtbPendiente
        '
        Me.NtbPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPendiente.Location = New System.Drawing.Point(609, 64)
        Me.NtbPendiente.Name = "NtbPendiente"
        Me.NtbPendiente.Size = New System.Drawing.Size(130, 21)
        Me.NtbPendiente.TabIndex = 8
        '
        'LblPendiente
        '
        Me.LblPendiente.Location = New System.Drawing.Point(505, 68)
        Me.LblPendiente.Name = "LblPendiente"
        Me.LblPendiente.Size = New System.Drawing.Size(76, 13)
        Me.LblPendiente.TabIndex = 13
        Me.LblPendiente.Text = "Pendiente >"
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(343, 113)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.PrimaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(130, 23)
        Me.AdvAlmacen.TabIndex = 13
        Me.AdvAlmacen.ViewName = "tbMaestroAlmacen"
        '
        'LblIdAlmacen
        '
        Me.LblIdAlmacen.Location = New System.Drawing.Point(239, 118)
        Me.LblIdAlmacen.Name = "LblIdAlmacen"
        Me.LblIdAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblIdAlmacen.TabIndex = 14
        Me.LblIdAlmacen.Text = "Almacén"
        '
        'CmbEstado
        '
        GridEXLayout5.LayoutString = resources.GetString("CmbEstado_DesignTimeLayout.LayoutString")
        Me.CmbEstado.DesignTimeLayout = GridEXLayout5
        Me.CmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEstado.Location = New System.Drawing.Point(609, 14)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.SelectedIndex = -1
        Me.CmbEstado.SelectedItem = Nothing
        Me.CmbEstado.Size = New System.Drawing.Size(130, 21)
        Me.CmbEstado.TabIndex = 2
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(505, 18)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 22
        Me.LblEstado.Text = "Estado"
        '
        'CmbActiva
        '
        GridEXLayout1.LayoutString = resources.GetString("CmbActiva_DesignTimeLayout.LayoutString")
        Me.CmbActiva.DesignTimeLayout = GridEXLayout1
        Me.CmbActiva.DisabledBackColor = System.Drawing.Color.White
        Me.CmbActiva.Location = New System.Drawing.Point(609, 39)
        Me.CmbActiva.Name = "CmbActiva"
        Me.CmbActiva.SelectedIndex = -1
        Me.CmbActiva.SelectedItem = Nothing
        Me.CmbActiva.Size = New System.Drawing.Size(130, 21)
        Me.CmbActiva.TabIndex = 5
        '
        'LblActiva
        '
        Me.LblActiva.Location = New System.Drawing.Point(505, 43)
        Me.LblActiva.Name = "LblActiva"
        Me.LblActiva.Size = New System.Drawing.Size(67, 13)
        Me.LblActiva.TabIndex = 23
        Me.LblActiva.Text = "O.F. Activa"
        '
        'AdvCentroGestion
        '
        Me.AdvCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCentroGestion.EntityName = "CentroGestion"
        Me.AdvCentroGestion.Location = New System.Drawing.Point(609, 113)
        Me.AdvCentroGestion.Name = "AdvCentroGestion"
        Me.AdvCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvCentroGestion.Size = New System.Drawing.Size(130, 23)
        Me.AdvCentroGestion.TabIndex = 14
        Me.AdvCentroGestion.ViewName = "tbMaestroCentroGestion"
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(505, 118)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestion.TabIndex = 24
        Me.LblCentroGestion.Text = "Centro Gestión"
        '
        'FraTop
        '
        Me.FraTop.Controls.Add(Me.lblTipoOperacion)
        Me.FraTop.Controls.Add(Me.cbxTipoOperacion)
        Me.FraTop.Controls.Add(Me.lblFechaOperacion)
        Me.FraTop.Controls.Add(Me.cbxFechaOperacion)
        Me.FraTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraTop.Location = New System.Drawing.Point(0, 0)
        Me.FraTop.Name = "FraTop"
        Me.FraTop.Size = New System.Drawing.Size(750, 42)
        Me.FraTop.TabIndex = 1
        Me.FraTop.TabStop = False
        '
        'lblTipoOperacion
        '
        Me.lblTipoOperacion.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblTipoOperacion.Location = New System.Drawing.Point(390, 19)
        Me.lblTipoOperacion.Name = "lblTipoOperacion"
        Me.lblTipoOperacion.Size = New System.Drawing.Size(93, 13)
        Me.lblTipoOperacion.TabIndex = 20
        Me.lblTipoOperacion.Text = "Tipo Operación"
        '
        'cbxTipoOperacion
        '
        Me.cbxTipoOperacion.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        GridEXLayout2.LayoutString = resources.GetString("cbxTipoOperacion_DesignTimeLayout.LayoutString")
        Me.cbxTipoOperacion.DesignTimeLayout = GridEXLayout2
        Me.cbxTipoOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoOperacion.DisplayMember = "DescTipoOperacion"
        Me.cbxTipoOperacion.Location = New System.Drawing.Point(494, 15)
        Me.cbxTipoOperacion.Name = "cbxTipoOperacion"
        Me.cbxTipoOperacion.SelectedIndex = -1
        Me.cbxTipoOperacion.SelectedItem = Nothing
        Me.cbxTipoOperacion.Size = New System.Drawing.Size(248, 21)
        Me.cbxTipoOperacion.TabIndex = 1
        Me.cbxTipoOperacion.ValueMember = "IDTipoOperacion"
        '
        'lblFechaOperacion
        '
        Me.lblFechaOperacion.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblFechaOperacion.Location = New System.Drawing.Point(11, 19)
        Me.lblFechaOperacion.Name = "lblFechaOperacion"
        Me.lblFechaOperacion.Size = New System.Drawing.Size(64, 13)
        Me.lblFechaOperacion.TabIndex = 18
        Me.lblFechaOperacion.Text = "Fecha Op."
        '
        'cbxFechaOperacion
        '
        Me.cbxFechaOperacion.DateFormat = Janus.Windows.CalendarCombo.DateFormat.DateTime
        Me.cbxFechaOperacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaOperacion.Location = New System.Drawing.Point(85, 15)
        Me.cbxFechaOperacion.Name = "cbxFechaOperacion"
        Me.cbxFechaOperacion.Size = New System.Drawing.Size(130, 21)
        Me.cbxFechaOperacion.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "delete2.ico")
        Me.ImageList1.Images.SetKeyName(1, "data_replace.ico")
        Me.ImageList1.Images.SetKeyName(2, "data_edit.ico")
        Me.ImageList1.Images.SetKeyName(3, "data_new.ico")
        '
        'AdvIDTipoRuta
        '
        Me.AdvIDTipoRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoRuta.DisplayField = "IDTipoRuta"
        Me.AdvIDTipoRuta.EntityName = "TipoRuta"
        Me.AdvIDTipoRuta.Location = New System.Drawing.Point(85, 63)
        Me.AdvIDTipoRuta.Name = "AdvIDTipoRuta"
        Me.AdvIDTipoRuta.PrimaryDataFields = "IDTipoRuta"
        Me.AdvIDTipoRuta.SecondaryDataFields = "IDTipoRuta"
        Me.AdvIDTipoRuta.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDTipoRuta.TabIndex = 6
        Me.AdvIDTipoRuta.ViewName = "tbTipoRuta"
        '
        'lblFwiTipoRuta
        '
        Me.lblFwiTipoRuta.Location = New System.Drawing.Point(7, 68)
        Me.lblFwiTipoRuta.Name = "lblFwiTipoRuta"
        Me.lblFwiTipoRuta.Size = New System.Drawing.Size(61, 13)
        Me.lblFwiTipoRuta.TabIndex = 59
        Me.lblFwiTipoRuta.Text = "Tipo Ruta"
        Me.lblFwiTipoRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTipoOperacionFiltro
        '
        Me.lblTipoOperacionFiltro.Location = New System.Drawing.Point(239, 68)
        Me.lblTipoOperacionFiltro.Name = "lblTipoOperacionFiltro"
        Me.lblTipoOperacionFiltro.Size = New System.Drawing.Size(93, 13)
        Me.lblTipoOperacionFiltro.TabIndex = 14
        Me.lblTipoOperacionFiltro.Text = "Tipo Operación"
        '
        'cbxTipoOperacionFiltro
        '
        GridEXLayout3.LayoutString = resources.GetString("cbxTipoOperacionFiltro_DesignTimeLayout.LayoutString")
        Me.cbxTipoOperacionFiltro.DesignTimeLayout = GridEXLayout3
        Me.cbxTipoOperacionFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoOperacionFiltro.DisplayMember = "DescTipoOperacion"
        Me.cbxTipoOperacionFiltro.Location = New System.Drawing.Point(343, 64)
        Me.cbxTipoOperacionFiltro.Name = "cbxTipoOperacionFiltro"
        Me.cbxTipoOperacionFiltro.SelectedIndex = -1
        Me.cbxTipoOperacionFiltro.SelectedItem = Nothing
        Me.cbxTipoOperacionFiltro.Size = New System.Drawing.Size(130, 21)
        Me.cbxTipoOperacionFiltro.TabIndex = 7
        Me.cbxTipoOperacionFiltro.ValueMember = "IDTipoOperacion"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(609, 211)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 25
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(505, 216)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 84
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(343, 211)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 24
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(239, 217)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 83
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(85, 211)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 23
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(7, 217)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 82
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(609, 186)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 22
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(505, 191)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 81
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(343, 186)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 21
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(239, 191)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 80
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(85, 186)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 20
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(7, 191)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 79
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        GridEXLayout6.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = GridEXLayout6
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(343, 163)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 19
        '
        'cbxEstado
        '
        GridEXLayout4.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout4
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(85, 163)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 18
        Me.cbxEstado.ValueMember = "IDEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(239, 167)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 78
        Me.lblActivo.Text = "Activo"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 167)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Estado"
        '
        'advIDSubfamilia
        '
        Me.advIDSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(609, 138)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.SecondaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(130, 23)
        Me.advIDSubfamilia.TabIndex = 17
        '
        'advIDFamilia
        '
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(343, 138)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advIDFamilia.TabIndex = 16
        '
        'advDescTipo
        '
        Me.advDescTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advDescTipo.EntityName = "TipoArticulo"
        Me.advDescTipo.Location = New System.Drawing.Point(85, 138)
        Me.advDescTipo.Name = "advDescTipo"
        Me.advDescTipo.SecondaryDataFields = "IDTipo"
        Me.advDescTipo.Size = New System.Drawing.Size(130, 23)
        Me.advDescTipo.TabIndex = 15
        '
        'advIDArticulo
        '
        Me.advIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(85, 113)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.advIDArticulo.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(239, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Familia"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Tipo"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Artículo"
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(505, 143)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(67, 13)
        Me.lblIDSubfamilia.TabIndex = 71
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'LblIDCliente
        '
        Me.LblIDCliente.Location = New System.Drawing.Point(7, 93)
        Me.LblIDCliente.Name = "LblIDCliente"
        Me.LblIDCliente.Size = New System.Drawing.Size(47, 13)
        Me.LblIDCliente.TabIndex = 86
        Me.LblIDCliente.Text = "Cliente"
        '
        'AdvCliente
        '
        Me.AdvCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCliente.EntityName = "Cliente"
        Me.AdvCliente.Location = New System.Drawing.Point(85, 88)
        Me.AdvCliente.Name = "AdvCliente"
        Me.AdvCliente.PrimaryDataFields = "IDCliente"
        Me.AdvCliente.SecondaryDataFields = "IDCliente"
        Me.AdvCliente.Size = New System.Drawing.Size(130, 23)
        Me.AdvCliente.TabIndex = 9
        Me.AdvCliente.ViewName = "tbMaestroCliente"
        '
        'LblPedido
        '
        Me.LblPedido.Location = New System.Drawing.Point(239, 93)
        Me.LblPedido.Name = "LblPedido"
        Me.LblPedido.Size = New System.Drawing.Size(45, 13)
        Me.LblPedido.TabIndex = 88
        Me.LblPedido.Text = "Pedido"
        '
        'AdvPedido
        '
        Me.AdvPedido.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPedido.DisplayField = "NPedido"
        Me.AdvPedido.EntityName = "PedidoVentaCabecera"
        Me.AdvPedido.Location = New System.Drawing.Point(343, 88)
        Me.AdvPedido.Name = "AdvPedido"
        Me.AdvPedido.PrimaryDataFields = "IDPedido"
        Me.AdvPedido.SecondaryDataFields = "IDPedido"
        Me.AdvPedido.Size = New System.Drawing.Size(130, 23)
        Me.AdvPedido.TabIndex = 10
        Me.AdvPedido.ViewName = "tbPedidoVentaCabecera"
        '
        'lblFechaEntregaHasta
        '
        Me.lblFechaEntregaHasta.Location = New System.Drawing.Point(505, 93)
        Me.lblFechaEntregaHasta.Name = "lblFechaEntregaHasta"
        Me.lblFechaEntregaHasta.Size = New System.Drawing.Size(79, 13)
        Me.lblFechaEntregaHasta.TabIndex = 89
        Me.lblFechaEntregaHasta.Text = "F. Entrega H."
        '
        'clbFechaEntregaHasta
        '
        Me.clbFechaEntregaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaEntregaHasta.Location = New System.Drawing.Point(609, 89)
        Me.clbFechaEntregaHasta.Name = "clbFechaEntregaHasta"
        Me.clbFechaEntregaHasta.Size = New System.Drawing.Size(130, 21)
        Me.clbFechaEntregaHasta.TabIndex = 11
        '
        'CISituacionFabrica
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarca1", "Cantidad", Cyrinex.Expertis.Engine.UI.CheckFieldType.Currency, "QPendiente"), New Cyrinex.Expertis.Engine.UI.CheckField("CantidadMarcaTexto1", "Tipo Operación", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "IDTipoOperacion"), New Cyrinex.Expertis.Engine.UI.CheckField("LoteDestinoMarca", "Lote Destino", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "LoteDestino"), New Cyrinex.Expertis.Engine.UI.CheckField("UbicacionDestinoMarca", "Ubicación Destino", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "UbicacionDestino"), New Cyrinex.Expertis.Engine.UI.CheckField("LoteOrigenMarca", "Lote Origen", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "LoteOrigen"), New Cyrinex.Expertis.Engine.UI.CheckField("UbicacionOrigenMarca", "Ubicación Origen", Cyrinex.Expertis.Engine.UI.CheckFieldType.Text, "UbicacionOrigen")})
        Me.ClientSize = New System.Drawing.Size(758, 565)
        Me.EntityName = "OrdenFabricacion"
        Me.KeyField = "IDOrden"
        Me.Name = "CISituacionFabrica"
        Me.UseCheck = True
        Me.ViewName = "vBdgCtlCISituacionFabrica"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbActiva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraTop.ResumeLayout(False)
        Me.FraTop.PerformLayout()
        CType(Me.cbxTipoOperacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoOperacionFiltro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
