<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIFacturacion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblEstadoStock As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents txtTotalMarcado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalReal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalMarcado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents cbxAño As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAño As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOTDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblOTDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOTHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblOTHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblClienteHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvClienteHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblClienteDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvClienteDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxEstadoOT As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblEstadoOT As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxTipoOT As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoOT As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxFacturado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFacturado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFacturable As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFacturable As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    'No se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIFacturacion))
        Dim cbxAño_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstadoOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxTipoOT_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxFacturado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxFacturable_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTotalMarcado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTotalReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTotalMarcado = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlTop = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxAño = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOTDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOTDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOTHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblOTHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblClienteHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvClienteHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblClienteDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvClienteDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxEstadoOT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEstadoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoOT = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTipoOT = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFacturado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFacturado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFacturable = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFacturable = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTotales.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstadoOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoOT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxFacturado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxFacturable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxFacturado)
        Me.FilterPanel.Controls.Add(Me.lblFacturado)
        Me.FilterPanel.Controls.Add(Me.cbxFacturable)
        Me.FilterPanel.Controls.Add(Me.lblFacturable)
        Me.FilterPanel.Controls.Add(Me.cbxTipoOT)
        Me.FilterPanel.Controls.Add(Me.lblTipoOT)
        Me.FilterPanel.Controls.Add(Me.cbxEstadoOT)
        Me.FilterPanel.Controls.Add(Me.lblEstadoOT)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblClienteHasta)
        Me.FilterPanel.Controls.Add(Me.AdvClienteHasta)
        Me.FilterPanel.Controls.Add(Me.lblClienteDesde)
        Me.FilterPanel.Controls.Add(Me.AdvClienteDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOTHasta)
        Me.FilterPanel.Controls.Add(Me.lblOTHasta)
        Me.FilterPanel.Controls.Add(Me.AdvOTDesde)
        Me.FilterPanel.Controls.Add(Me.lblOTDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(762, 104)
        Me.FilterPanel.TabIndex = 2
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTop)
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(762, 317)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTop, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.EntityName = "MntoOTControlLinea"
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDMntoOTControl"
        Me.Grid.Location = New System.Drawing.Point(0, 34)
        Me.Grid.Size = New System.Drawing.Size(762, 254)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCIFacturacionOT"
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
        Me.MainPanel.Size = New System.Drawing.Size(762, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(762, 421)
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.txtTotalMarcado)
        Me.pnlTotales.Controls.Add(Me.txtTotal)
        Me.pnlTotales.Controls.Add(Me.lblTotalReal)
        Me.pnlTotales.Controls.Add(Me.lblTotalMarcado)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 288)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(762, 29)
        Me.pnlTotales.TabIndex = 25
        '
        'txtTotalMarcado
        '
        Me.txtTotalMarcado.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotalMarcado.Enabled = False
        Me.txtTotalMarcado.Location = New System.Drawing.Point(505, 6)
        Me.txtTotalMarcado.Name = "txtTotalMarcado"
        Me.txtTotalMarcado.Size = New System.Drawing.Size(98, 21)
        Me.txtTotalMarcado.TabIndex = 105
        '
        'txtTotal
        '
        Me.txtTotal.DisabledBackColor = System.Drawing.Color.White
        Me.txtTotal.Enabled = False
        Me.txtTotal.Location = New System.Drawing.Point(658, 6)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(98, 21)
        Me.txtTotal.TabIndex = 104
        '
        'lblTotalReal
        '
        Me.lblTotalReal.AutoSize = False
        Me.lblTotalReal.Location = New System.Drawing.Point(612, 6)
        Me.lblTotalReal.Name = "lblTotalReal"
        Me.lblTotalReal.Size = New System.Drawing.Size(39, 17)
        Me.lblTotalReal.TabIndex = 103
        Me.lblTotalReal.Text = "Total"
        Me.lblTotalReal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalMarcado
        '
        Me.lblTotalMarcado.AutoSize = False
        Me.lblTotalMarcado.Location = New System.Drawing.Point(400, 6)
        Me.lblTotalMarcado.Name = "lblTotalMarcado"
        Me.lblTotalMarcado.Size = New System.Drawing.Size(98, 17)
        Me.lblTotalMarcado.TabIndex = 102
        Me.lblTotalMarcado.Text = "Total Marcado"
        Me.lblTotalMarcado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.cbxAño)
        Me.pnlTop.Controls.Add(Me.lblAño)
        Me.pnlTop.Controls.Add(Me.lblContador)
        Me.pnlTop.Controls.Add(Me.AdvContador)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(762, 34)
        Me.pnlTop.TabIndex = 26
        '
        'cbxAño
        '
        Me.cbxAño.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cbxAño_DesignTimeLayout.LayoutString = resources.GetString("cbxAño_DesignTimeLayout.LayoutString")
        Me.cbxAño.DesignTimeLayout = cbxAño_DesignTimeLayout
        Me.cbxAño.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAño.DisplayMember = "Año"
        Me.cbxAño.Location = New System.Drawing.Point(669, 7)
        Me.cbxAño.MaxLength = 4
        Me.cbxAño.Name = "cbxAño"
        Me.cbxAño.SelectedIndex = -1
        Me.cbxAño.SelectedItem = Nothing
        Me.cbxAño.Size = New System.Drawing.Size(87, 21)
        Me.cbxAño.TabIndex = 1
        Me.cbxAño.ValueMember = "Año"
        '
        'lblAño
        '
        Me.lblAño.Location = New System.Drawing.Point(629, 9)
        Me.lblAño.Name = "lblAño"
        Me.lblAño.Size = New System.Drawing.Size(32, 13)
        Me.lblAño.TabIndex = 102
        Me.lblAño.Tag = ""
        Me.lblAño.Text = "Año"
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(8, 9)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 23
        Me.lblContador.Text = "Contador"
        '
        'AdvContador
        '
        Me.AdvContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvContador.EntityName = "EntidadContador"
        Me.AdvContador.Location = New System.Drawing.Point(72, 7)
        Me.AdvContador.Name = "AdvContador"
        Me.AdvContador.SecondaryDataFields = "IDContador"
        Me.AdvContador.Size = New System.Drawing.Size(87, 23)
        Me.AdvContador.TabIndex = 0
        Me.AdvContador.ViewName = "tbEntidadContador"
        '
        'AdvOTDesde
        '
        Me.AdvOTDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOTDesde.DisplayField = "NROT"
        Me.AdvOTDesde.EntityName = "MntoOT"
        Me.AdvOTDesde.Location = New System.Drawing.Point(102, 24)
        Me.AdvOTDesde.Name = "AdvOTDesde"
        Me.AdvOTDesde.SecondaryDataFields = "IDOT"
        Me.AdvOTDesde.Size = New System.Drawing.Size(99, 23)
        Me.AdvOTDesde.TabIndex = 3
        Me.AdvOTDesde.ViewName = "tbMntoOT"
        '
        'lblOTDesde
        '
        Me.lblOTDesde.Location = New System.Drawing.Point(11, 24)
        Me.lblOTDesde.Name = "lblOTDesde"
        Me.lblOTDesde.Size = New System.Drawing.Size(69, 13)
        Me.lblOTDesde.TabIndex = 131
        Me.lblOTDesde.Tag = ""
        Me.lblOTDesde.Text = "O.T. Desde"
        '
        'AdvOTHasta
        '
        Me.AdvOTHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOTHasta.DisplayField = "NROT"
        Me.AdvOTHasta.EntityName = "MntoOT"
        Me.AdvOTHasta.Location = New System.Drawing.Point(261, 24)
        Me.AdvOTHasta.Name = "AdvOTHasta"
        Me.AdvOTHasta.SecondaryDataFields = "IDOT"
        Me.AdvOTHasta.Size = New System.Drawing.Size(99, 23)
        Me.AdvOTHasta.TabIndex = 4
        Me.AdvOTHasta.ViewName = "tbMntoOT"
        '
        'lblOTHasta
        '
        Me.lblOTHasta.Location = New System.Drawing.Point(208, 24)
        Me.lblOTHasta.Name = "lblOTHasta"
        Me.lblOTHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblOTHasta.TabIndex = 133
        Me.lblOTHasta.Tag = ""
        Me.lblOTHasta.Text = "- Hasta"
        '
        'lblClienteHasta
        '
        Me.lblClienteHasta.Location = New System.Drawing.Point(208, 49)
        Me.lblClienteHasta.Name = "lblClienteHasta"
        Me.lblClienteHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblClienteHasta.TabIndex = 136
        Me.lblClienteHasta.Tag = ""
        Me.lblClienteHasta.Text = "- Hasta"
        '
        'AdvClienteHasta
        '
        Me.AdvClienteHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClienteHasta.EntityName = "Cliente"
        Me.AdvClienteHasta.Location = New System.Drawing.Point(261, 49)
        Me.AdvClienteHasta.Name = "AdvClienteHasta"
        Me.AdvClienteHasta.PrimaryDataFields = "IDCliente"
        Me.AdvClienteHasta.SecondaryDataFields = "IDCliente"
        Me.AdvClienteHasta.Size = New System.Drawing.Size(99, 23)
        Me.AdvClienteHasta.TabIndex = 6
        Me.AdvClienteHasta.ViewName = "tbMaestroCliente"
        '
        'lblClienteDesde
        '
        Me.lblClienteDesde.Location = New System.Drawing.Point(11, 49)
        Me.lblClienteDesde.Name = "lblClienteDesde"
        Me.lblClienteDesde.Size = New System.Drawing.Size(87, 13)
        Me.lblClienteDesde.TabIndex = 137
        Me.lblClienteDesde.Tag = ""
        Me.lblClienteDesde.Text = "Cliente Desde"
        '
        'AdvClienteDesde
        '
        Me.AdvClienteDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClienteDesde.EntityName = "Cliente"
        Me.AdvClienteDesde.Location = New System.Drawing.Point(102, 49)
        Me.AdvClienteDesde.Name = "AdvClienteDesde"
        Me.AdvClienteDesde.PrimaryDataFields = "IDCliente"
        Me.AdvClienteDesde.SecondaryDataFields = "IDCliente"
        Me.AdvClienteDesde.Size = New System.Drawing.Size(99, 23)
        Me.AdvClienteDesde.TabIndex = 5
        Me.AdvClienteDesde.ViewName = "tbMaestroCliente"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(11, 74)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(88, 13)
        Me.lblFechaDesde.TabIndex = 140
        Me.lblFechaDesde.Tag = ""
        Me.lblFechaDesde.Text = "Fecha  Desde."
        '
        'cbxFechaDesde
        '
        Me.cbxFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaDesde.Location = New System.Drawing.Point(102, 74)
        Me.cbxFechaDesde.Name = "cbxFechaDesde"
        Me.cbxFechaDesde.Size = New System.Drawing.Size(99, 21)
        Me.cbxFechaDesde.TabIndex = 7
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(208, 74)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(48, 13)
        Me.lblFechaHasta.TabIndex = 141
        Me.lblFechaHasta.Tag = ""
        Me.lblFechaHasta.Text = "- Hasta"
        '
        'cbxFechaHasta
        '
        Me.cbxFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaHasta.Location = New System.Drawing.Point(261, 74)
        Me.cbxFechaHasta.Name = "cbxFechaHasta"
        Me.cbxFechaHasta.Size = New System.Drawing.Size(99, 21)
        Me.cbxFechaHasta.TabIndex = 8
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(384, 24)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 143
        Me.lblArticulo.Tag = "IdRec=4377;"
        Me.lblArticulo.Text = "Artículo"
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(463, 24)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(114, 23)
        Me.AdvIDArticulo.TabIndex = 9
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'cbxEstadoOT
        '
        cbxEstadoOT_DesignTimeLayout.LayoutString = resources.GetString("cbxEstadoOT_DesignTimeLayout.LayoutString")
        Me.cbxEstadoOT.DesignTimeLayout = cbxEstadoOT_DesignTimeLayout
        Me.cbxEstadoOT.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstadoOT.Location = New System.Drawing.Point(463, 49)
        Me.cbxEstadoOT.Name = "cbxEstadoOT"
        Me.cbxEstadoOT.SelectedIndex = -1
        Me.cbxEstadoOT.SelectedItem = Nothing
        Me.cbxEstadoOT.Size = New System.Drawing.Size(114, 21)
        Me.cbxEstadoOT.TabIndex = 10
        '
        'lblEstadoOT
        '
        Me.lblEstadoOT.Location = New System.Drawing.Point(384, 49)
        Me.lblEstadoOT.Name = "lblEstadoOT"
        Me.lblEstadoOT.Size = New System.Drawing.Size(71, 13)
        Me.lblEstadoOT.TabIndex = 145
        Me.lblEstadoOT.Tag = ""
        Me.lblEstadoOT.Text = "Estado O.T."
        '
        'cbxTipoOT
        '
        cbxTipoOT_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoOT_DesignTimeLayout.LayoutString")
        Me.cbxTipoOT.DesignTimeLayout = cbxTipoOT_DesignTimeLayout
        Me.cbxTipoOT.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoOT.Location = New System.Drawing.Point(463, 73)
        Me.cbxTipoOT.Name = "cbxTipoOT"
        Me.cbxTipoOT.SelectedIndex = -1
        Me.cbxTipoOT.SelectedItem = Nothing
        Me.cbxTipoOT.Size = New System.Drawing.Size(114, 21)
        Me.cbxTipoOT.TabIndex = 11
        '
        'lblTipoOT
        '
        Me.lblTipoOT.Location = New System.Drawing.Point(384, 73)
        Me.lblTipoOT.Name = "lblTipoOT"
        Me.lblTipoOT.Size = New System.Drawing.Size(57, 13)
        Me.lblTipoOT.TabIndex = 147
        Me.lblTipoOT.Tag = ""
        Me.lblTipoOT.Text = "Tipo O.T."
        '
        'cbxFacturado
        '
        cbxFacturado_DesignTimeLayout.LayoutString = resources.GetString("cbxFacturado_DesignTimeLayout.LayoutString")
        Me.cbxFacturado.DesignTimeLayout = cbxFacturado_DesignTimeLayout
        Me.cbxFacturado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFacturado.Location = New System.Drawing.Point(668, 46)
        Me.cbxFacturado.Name = "cbxFacturado"
        Me.cbxFacturado.SelectedIndex = -1
        Me.cbxFacturado.SelectedItem = Nothing
        Me.cbxFacturado.Size = New System.Drawing.Size(84, 21)
        Me.cbxFacturado.TabIndex = 149
        '
        'lblFacturado
        '
        Me.lblFacturado.Location = New System.Drawing.Point(597, 46)
        Me.lblFacturado.Name = "lblFacturado"
        Me.lblFacturado.Size = New System.Drawing.Size(62, 13)
        Me.lblFacturado.TabIndex = 151
        Me.lblFacturado.Tag = ""
        Me.lblFacturado.Text = "Facturado"
        '
        'cbxFacturable
        '
        cbxFacturable_DesignTimeLayout.LayoutString = resources.GetString("cbxFacturable_DesignTimeLayout.LayoutString")
        Me.cbxFacturable.DesignTimeLayout = cbxFacturable_DesignTimeLayout
        Me.cbxFacturable.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFacturable.Location = New System.Drawing.Point(668, 22)
        Me.cbxFacturable.Name = "cbxFacturable"
        Me.cbxFacturable.SelectedIndex = -1
        Me.cbxFacturable.SelectedItem = Nothing
        Me.cbxFacturable.Size = New System.Drawing.Size(84, 21)
        Me.cbxFacturable.TabIndex = 148
        '
        'lblFacturable
        '
        Me.lblFacturable.Location = New System.Drawing.Point(597, 22)
        Me.lblFacturable.Name = "lblFacturable"
        Me.lblFacturable.Size = New System.Drawing.Size(65, 13)
        Me.lblFacturable.TabIndex = 150
        Me.lblFacturable.Tag = ""
        Me.lblFacturable.Text = "Facturable"
        '
        'CIFacturacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(770, 509)
        Me.EntityName = "MntoOTControlLinea"
        Me.KeyField = "IDMntoOTControl"
        Me.Name = "CIFacturacion"
        Me.UseCheck = True
        Me.ViewName = "vCIFacturacionOT"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTotales.ResumeLayout(False)
        Me.pnlTotales.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.cbxAño, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstadoOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxTipoOT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxFacturado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxFacturable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
