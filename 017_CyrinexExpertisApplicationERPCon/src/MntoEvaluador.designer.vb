Option Compare Text

Partial Public Class MntoEvaluador
    Inherits Engine.UI.SimpleMnto

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout2 = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        GridEXLayout4 = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoEvaluador))
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkLoadEstructura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.AdvIDRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDEstructura = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIdArticuloConfigurado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblArticuloConfigurado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbContRadical = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblContRadical = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDArticuloConfigurable = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticuloConfigurable = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDArticuloAConfigurar = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblArticuloAConfigurar = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxFechaCreacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaCreacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cttNEvaluador = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblNEvaluador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabEvaluador = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageCaracteristicas = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCaracteristicas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkNoVerFilasQuitadas = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageCondiciones = New Janus.Windows.UI.Tab.UITabPage
        Me.GridCondiciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLeyendaCondiciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkVerCondicionesRuta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVerCondicionesEstructura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageAcciones = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAcciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlLeyendaAcciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.chkVerAccionRuta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkVerAccionEstructura = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.TabPageEvaluacion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridEvaluacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageEstructura = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlEstructura = New Cyrinex.Expertis.Engine.UI.Panel
        Me.treeEstructura = New System.Windows.Forms.TreeView
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.pnlCosteEstructura = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridCaracteristicasEstructura = New Cyrinex.Expertis.Engine.UI.Grid
        Me.lblCosteEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.GridRutas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageEstructuraFinal = New Janus.Windows.UI.Tab.UITabPage
        Me.treeEstructuraFinal = New System.Windows.Forms.TreeView
        Me.Caracteristicas = New Janus.Windows.UI.CommandBars.UICommand("Caracteristicas")
        Me.Guardar = New Janus.Windows.UI.CommandBars.UICommand("Guardar")
        Me.Execute = New Janus.Windows.UI.CommandBars.UICommand("Execute")
        Me.Caracteristicas1 = New Janus.Windows.UI.CommandBars.UICommand("Caracteristicas")
        Me.Execute1 = New Janus.Windows.UI.CommandBars.UICommand("Execute")
        Me.Guardar1 = New Janus.Windows.UI.CommandBars.UICommand("Guardar")
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CondicionAccion = New Janus.Windows.UI.CommandBars.UICommand("CondicionAccion")
        Me.CondicionAccion1 = New Janus.Windows.UI.CommandBars.UICommand("CondicionAccion")
        Me.ctxmnuTreeEstructura = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.AbrirArticulo1 = New Janus.Windows.UI.CommandBars.UICommand("AbrirArticulo")
        Me.AbrirArticuloConfig1 = New Janus.Windows.UI.CommandBars.UICommand("AbrirArticuloConfig")
        Me.AbrirArticulo = New Janus.Windows.UI.CommandBars.UICommand("AbrirArticulo")
        Me.AbrirArticuloConfig = New Janus.Windows.UI.CommandBars.UICommand("AbrirArticuloConfig")
        Me.CopiarEvaluacion = New Janus.Windows.UI.CommandBars.UICommand("CopiarEvaluacion")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CopiarEvaluacion1 = New Janus.Windows.UI.CommandBars.UICommand("CopiarEvaluacion")
        Me.XML = New Janus.Windows.UI.CommandBars.UICommand("XML")
        Me.XML1 = New Janus.Windows.UI.CommandBars.UICommand("XML")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.pnlCabecera.suspendlayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabEvaluador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEvaluador.SuspendLayout()
        Me.TabPageCaracteristicas.SuspendLayout()
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        Me.TabPageCondiciones.SuspendLayout()
        CType(Me.GridCondiciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeyendaCondiciones.suspendlayout()
        Me.TabPageAcciones.SuspendLayout()
        CType(Me.GridAcciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeyendaAcciones.suspendlayout()
        Me.TabPageEvaluacion.SuspendLayout()
        CType(Me.GridEvaluacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEstructura.SuspendLayout()
        Me.pnlEstructura.suspendlayout()
        Me.pnlCosteEstructura.suspendlayout()
        CType(Me.GridCaracteristicasEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRutas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEstructuraFinal.SuspendLayout()
        CType(Me.ctxmnuTreeEstructura, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Caracteristicas1, Me.CondicionAccion1, Me.Execute1, Me.Guardar1, Me.Separator4, Me.CopiarEvaluacion1, Me.XML1})
        Me.ToolBar.Size = New System.Drawing.Size(651, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Caracteristicas, Me.CondicionAccion, Me.Execute, Me.Guardar, Me.AbrirArticulo, Me.AbrirArticuloConfig, Me.CopiarEvaluacion, Me.XML})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctxmnuTreeEstructura})
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabEvaluador)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(643, 381)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.cttNEvaluador)
        Me.pnlCabecera.Controls.Add(Me.Frame1)
        Me.pnlCabecera.Controls.Add(Me.txtIDArticuloAConfigurar)
        Me.pnlCabecera.Controls.Add(Me.lblArticuloAConfigurar)
        Me.pnlCabecera.Controls.Add(Me.cbxEstado)
        Me.pnlCabecera.Controls.Add(Me.cbxFechaCreacion)
        Me.pnlCabecera.Controls.Add(Me.lblFechaCreacion)
        Me.pnlCabecera.Controls.Add(Me.lblNEvaluador)
        Me.pnlCabecera.Controls.Add(Me.lblEstado)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(643, 128)
        Me.pnlCabecera.TabIndex = 0
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.chkLoadEstructura)
        Me.Frame1.Controls.Add(Me.AdvIDRuta)
        Me.Frame1.Controls.Add(Me.lblRuta)
        Me.Frame1.Controls.Add(Me.AdvIDEstructura)
        Me.Frame1.Controls.Add(Me.lblEstructura)
        Me.Frame1.Controls.Add(Me.txtIdArticuloConfigurado)
        Me.Frame1.Controls.Add(Me.lblArticuloConfigurado)
        Me.Frame1.Controls.Add(Me.ntbContRadical)
        Me.Frame1.Controls.Add(Me.lblContRadical)
        Me.Frame1.Controls.Add(Me.advIDArticuloConfigurable)
        Me.Frame1.Controls.Add(Me.lblArticuloConfigurable)
        Me.Frame1.Location = New System.Drawing.Point(4, 28)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(636, 69)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        '
        'chkLoadEstructura
        '
        Me.chkLoadEstructura.Checked = True
        CType(Me.chkLoadEstructura, Janus.Windows.EditControls.UICheckBox).CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLoadEstructura.Location = New System.Drawing.Point(463, 41)
        Me.chkLoadEstructura.Name = "chkLoadEstructura"
        Me.chkLoadEstructura.Size = New System.Drawing.Size(159, 18)
        Me.chkLoadEstructura.TabIndex = 7
        Me.chkLoadEstructura.Text = "Cargar Estructura"
        '
        'AdvIDRuta
        '
        Me.TryDataBinding(Me.AdvIDRuta, New System.Windows.Forms.Binding("Text", Me, "IDRuta", True))
        Me.AdvIDRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDRuta.EntityName = "ArticuloRuta"
        Me.AdvIDRuta.Location = New System.Drawing.Point(320, 40)
        Me.AdvIDRuta.Name = "AdvIDRuta"
        Me.AdvIDRuta.PrimaryDataFields = "IDRuta"
        Me.AdvIDRuta.SecondaryDataFields = "IDRuta"
        Me.AdvIDRuta.Size = New System.Drawing.Size(124, 23)
        Me.AdvIDRuta.TabIndex = 6
        '
        'lblRuta
        '
        Me.lblRuta.Location = New System.Drawing.Point(236, 42)
        Me.lblRuta.Name = "lblRuta"
        Me.lblRuta.Size = New System.Drawing.Size(33, 13)
        Me.lblRuta.TabIndex = 29
        Me.lblRuta.Text = "Ruta"
        '
        'AdvIDEstructura
        '
        Me.TryDataBinding(Me.AdvIDEstructura, New System.Windows.Forms.Binding("Text", Me, "IDEstructura", True))
        Me.AdvIDEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEstructura.EntityName = "ArticuloEstructura"
        Me.AdvIDEstructura.Location = New System.Drawing.Point(92, 40)
        Me.AdvIDEstructura.Name = "AdvIDEstructura"
        Me.AdvIDEstructura.PrimaryDataFields = "IDEstructura"
        Me.AdvIDEstructura.SecondaryDataFields = "IDEstructura"
        Me.AdvIDEstructura.Size = New System.Drawing.Size(121, 23)
        Me.AdvIDEstructura.TabIndex = 5
        '
        'lblEstructura
        '
        Me.lblEstructura.Location = New System.Drawing.Point(2, 42)
        Me.lblEstructura.Name = "lblEstructura"
        Me.lblEstructura.Size = New System.Drawing.Size(65, 13)
        Me.lblEstructura.TabIndex = 28
        Me.lblEstructura.Text = "Estructura"
        '
        'txtIdArticuloConfigurado
        '
        Me.TryDataBinding(Me.txtIdArticuloConfigurado, New System.Windows.Forms.Binding("Text", Me, "IdArticuloConfigurado", True))
        Me.txtIdArticuloConfigurado.DisabledBackColor = System.Drawing.Color.White
        Me.txtIdArticuloConfigurado.Enabled = False
        Me.txtIdArticuloConfigurado.Location = New System.Drawing.Point(320, 15)
        Me.txtIdArticuloConfigurado.Name = "txtIdArticuloConfigurado"
        Me.txtIdArticuloConfigurado.Size = New System.Drawing.Size(124, 21)
        Me.txtIdArticuloConfigurado.TabIndex = 25
        Me.txtIdArticuloConfigurado.TabStop = False
        '
        'lblArticuloConfigurado
        '
        Me.lblArticuloConfigurado.AutoSize = False
        Me.lblArticuloConfigurado.Location = New System.Drawing.Point(236, 12)
        Me.lblArticuloConfigurado.Name = "lblArticuloConfigurado"
        Me.lblArticuloConfigurado.Size = New System.Drawing.Size(87, 27)
        Me.lblArticuloConfigurado.TabIndex = 24
        Me.lblArticuloConfigurado.Text = "Artículo Configurado"
        '
        'ntbContRadical
        '
        Me.TryDataBinding(Me.ntbContRadical, New System.Windows.Forms.Binding("Value", Me, "ContRadical", True))
        Me.ntbContRadical.DecimalDigits = 0
        Me.ntbContRadical.DisabledBackColor = System.Drawing.Color.White
        Me.ntbContRadical.Enabled = False
        Me.ntbContRadical.Location = New System.Drawing.Point(526, 15)
        Me.ntbContRadical.Name = "ntbContRadical"
        Me.ntbContRadical.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.UseEmptyStringForNull
        Me.ntbContRadical.Size = New System.Drawing.Size(104, 21)
        Me.ntbContRadical.TabIndex = 22
        Me.ntbContRadical.TabStop = False
        '
        'lblContRadical
        '
        Me.lblContRadical.AutoSize = False
        Me.lblContRadical.Location = New System.Drawing.Point(463, 11)
        Me.lblContRadical.Name = "lblContRadical"
        Me.lblContRadical.Size = New System.Drawing.Size(61, 29)
        Me.lblContRadical.TabIndex = 23
        Me.lblContRadical.Text = "Contador Radical"
        '
        'advIDArticuloConfigurable
        '
        Me.TryDataBinding(Me.advIDArticuloConfigurable, New System.Windows.Forms.Binding("Text", Me, "IDArticuloConfigurable", True))
        Me.advIDArticuloConfigurable.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticuloConfigurable.EntityName = "Articulo"
        Me.advIDArticuloConfigurable.Location = New System.Drawing.Point(92, 15)
        Me.advIDArticuloConfigurable.Name = "advIDArticuloConfigurable"
        Me.advIDArticuloConfigurable.PrimaryDataFields = "IDArticuloConfigurable"
        Me.advIDArticuloConfigurable.SecondaryDataFields = "IDArticulo"
        Me.advIDArticuloConfigurable.Size = New System.Drawing.Size(121, 23)
        Me.advIDArticuloConfigurable.TabIndex = 4
        '
        'lblArticuloConfigurable
        '
        Me.lblArticuloConfigurable.AutoSize = False
        Me.lblArticuloConfigurable.Location = New System.Drawing.Point(2, 12)
        Me.lblArticuloConfigurable.Name = "lblArticuloConfigurable"
        Me.lblArticuloConfigurable.Size = New System.Drawing.Size(87, 27)
        Me.lblArticuloConfigurable.TabIndex = 21
        Me.lblArticuloConfigurable.Text = "Artículo Configurable"
        '
        'txtIDArticuloAConfigurar
        '
        Me.TryDataBinding(Me.txtIDArticuloAConfigurar, New System.Windows.Forms.Binding("Text", Me, "IDArticuloAConfigurar", True))
        Me.txtIDArticuloAConfigurar.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticuloAConfigurar.Enabled = False
        Me.txtIDArticuloAConfigurar.Location = New System.Drawing.Point(138, 101)
        Me.txtIDArticuloAConfigurar.Name = "txtIDArticuloAConfigurar"
        Me.txtIDArticuloAConfigurar.Size = New System.Drawing.Size(121, 21)
        Me.txtIDArticuloAConfigurar.TabIndex = 8
        '
        'lblArticuloAConfigurar
        '
        Me.lblArticuloAConfigurar.Location = New System.Drawing.Point(6, 103)
        Me.lblArticuloAConfigurar.Name = "lblArticuloAConfigurar"
        Me.lblArticuloAConfigurar.Size = New System.Drawing.Size(126, 13)
        Me.lblArticuloAConfigurar.TabIndex = 14
        Me.lblArticuloAConfigurar.Text = "Artículo a Configurar"
        '
        'cbxEstado
        '
        Me.TryDataBinding(Me.cbxEstado, New System.Windows.Forms.Binding("Value", Me, "Estado", True))
        GridEXLayout1.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout1
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Enabled = False
        Me.cbxEstado.Location = New System.Drawing.Point(530, 6)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(104, 21)
        Me.cbxEstado.TabIndex = 2
        '
        'cbxFechaCreacion
        '
        Me.TryDataBinding(Me.cbxFechaCreacion, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCreacion", True))
        Me.cbxFechaCreacion.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCreacion.Location = New System.Drawing.Point(344, 6)
        Me.cbxFechaCreacion.Name = "cbxFechaCreacion"
        Me.cbxFechaCreacion.Size = New System.Drawing.Size(104, 21)
        Me.cbxFechaCreacion.TabIndex = 1
        '
        'lblFechaCreacion
        '
        Me.lblFechaCreacion.Enabled = False
        Me.lblFechaCreacion.Location = New System.Drawing.Point(240, 8)
        Me.lblFechaCreacion.Name = "lblFechaCreacion"
        Me.lblFechaCreacion.Size = New System.Drawing.Size(95, 13)
        Me.lblFechaCreacion.TabIndex = 4
        Me.lblFechaCreacion.Text = "Fecha Creación"
        '
        'cttNEvaluador
        '
        Me.TryDataBinding(Me.cttNEvaluador, New System.Windows.Forms.Binding("Text", Me, "NEvaluador", True))
        Me.cttNEvaluador.DisabledBackColor = System.Drawing.Color.White
        Me.cttNEvaluador.Location = New System.Drawing.Point(96, 6)
        Me.cttNEvaluador.Name = "cttNEvaluador"
        Me.cttNEvaluador.Size = New System.Drawing.Size(121, 23)
        Me.cttNEvaluador.TabIndex = 0
        '
        'lblNEvaluador
        '
        Me.lblNEvaluador.Location = New System.Drawing.Point(6, 8)
        Me.lblNEvaluador.Name = "lblNEvaluador"
        Me.lblNEvaluador.Size = New System.Drawing.Size(86, 13)
        Me.lblNEvaluador.TabIndex = 0
        Me.lblNEvaluador.Text = "Nº. Evaluador"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(467, 8)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 6
        Me.lblEstado.Text = "Estado"
        '
        'TabEvaluador
        '
        Me.TabEvaluador.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabEvaluador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabEvaluador.Location = New System.Drawing.Point(0, 128)
        Me.TabEvaluador.Name = "TabEvaluador"
        Me.TabEvaluador.Size = New System.Drawing.Size(643, 253)
        Me.TabEvaluador.TabIndex = 9
        Me.TabEvaluador.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageCaracteristicas, Me.TabPageCondiciones, Me.TabPageAcciones, Me.TabPageEvaluacion, Me.TabPageEstructura, Me.TabPageEstructuraFinal})
        Me.TabEvaluador.UseThemes = True
        '
        'TabPageCaracteristicas
        '
        Me.TabPageCaracteristicas.Controls.Add(Me.GridCaracteristicas)
        Me.TabPageCaracteristicas.Controls.Add(Me.Panel1)
        Me.TabPageCaracteristicas.Key = "Caracteristicas"
        Me.TabPageCaracteristicas.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCaracteristicas.Name = "TabPageCaracteristicas"
        Me.TabPageCaracteristicas.Size = New System.Drawing.Size(641, 231)
        Me.TabPageCaracteristicas.TabStop = True
        Me.TabPageCaracteristicas.Text = "Características"
        '
        'GridCaracteristicas
        '
        Me.GridCaracteristicas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCaracteristicas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout3.LayoutString = resources.GetString("GridCaracteristicas_DesignTimeLayout.LayoutString")
        Me.GridCaracteristicas.DesignTimeLayout = GridEXLayout3
        Me.GridCaracteristicas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCaracteristicas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCaracteristicas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNewCellOrProcessUpdate
        Me.GridCaracteristicas.EntityName = "CfgEvaluadorCaracteristica"
        Me.GridCaracteristicas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCaracteristicas.FrozenColumns = 3
        Me.GridCaracteristicas.Location = New System.Drawing.Point(0, 25)
        Me.GridCaracteristicas.Name = "GridCaracteristicas"
        Me.GridCaracteristicas.PrimaryDataFields = "IDEvaluador"
        Me.GridCaracteristicas.SecondaryDataFields = "IDEvaluador"
        Me.GridCaracteristicas.Size = New System.Drawing.Size(641, 206)
        Me.GridCaracteristicas.TabIndex = 11
        Me.GridCaracteristicas.UpdateMode = Janus.Windows.GridEX.UpdateMode.AtCellUpdate
        Me.GridCaracteristicas.ViewName = "frmMntoEvaluadorCaracteristicas"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkNoVerFilasQuitadas)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(641, 25)
        Me.Panel1.TabIndex = 1
        '
        'chkNoVerFilasQuitadas
        '
        Me.chkNoVerFilasQuitadas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNoVerFilasQuitadas.Location = New System.Drawing.Point(473, 4)
        Me.chkNoVerFilasQuitadas.Name = "chkNoVerFilasQuitadas"
        Me.chkNoVerFilasQuitadas.Size = New System.Drawing.Size(159, 18)
        Me.chkNoVerFilasQuitadas.TabIndex = 10
        Me.chkNoVerFilasQuitadas.Text = "No ver las filas quitadas"
        '
        'TabPageCondiciones
        '
        Me.TabPageCondiciones.Controls.Add(Me.GridCondiciones)
        Me.TabPageCondiciones.Controls.Add(Me.pnlLeyendaCondiciones)
        Me.TabPageCondiciones.Key = "Condiciones"
        Me.TabPageCondiciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageCondiciones.Name = "TabPageCondiciones"
        Me.TabPageCondiciones.Size = New System.Drawing.Size(641, 231)
        Me.TabPageCondiciones.TabStop = True
        Me.TabPageCondiciones.Text = "Condiciones"
        '
        'GridCondiciones
        '
        Me.GridCondiciones.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCondiciones.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout5.LayoutString = resources.GetString("GridCondiciones_DesignTimeLayout.LayoutString")
        Me.GridCondiciones.DesignTimeLayout = GridEXLayout5
        Me.GridCondiciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCondiciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCondiciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNewCellOrProcessUpdate
        Me.GridCondiciones.EntityName = "CfgEvaluadorCondicion"
        Me.GridCondiciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCondiciones.Location = New System.Drawing.Point(0, 0)
        Me.GridCondiciones.Name = "GridCondiciones"
        Me.GridCondiciones.PrimaryDataFields = "IDEvaluador"
        Me.GridCondiciones.SecondaryDataFields = "IDEvaluador"
        Me.GridCondiciones.Size = New System.Drawing.Size(641, 201)
        Me.GridCondiciones.TabIndex = 3
        Me.GridCondiciones.UpdateMode = Janus.Windows.GridEX.UpdateMode.AtCellUpdate
        Me.GridCondiciones.ViewName = "frmMntoEvaluadorCondiciones"
        '
        'pnlLeyendaCondiciones
        '
        Me.pnlLeyendaCondiciones.Controls.Add(Me.chkVerCondicionesRuta)
        Me.pnlLeyendaCondiciones.Controls.Add(Me.chkVerCondicionesEstructura)
        Me.pnlLeyendaCondiciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLeyendaCondiciones.Location = New System.Drawing.Point(0, 201)
        Me.pnlLeyendaCondiciones.Name = "pnlLeyendaCondiciones"
        Me.pnlLeyendaCondiciones.Size = New System.Drawing.Size(641, 30)
        Me.pnlLeyendaCondiciones.TabIndex = 1
        '
        'chkVerCondicionesRuta
        '
        Me.chkVerCondicionesRuta.Checked = True
        CType(Me.chkVerCondicionesRuta, Janus.Windows.EditControls.UICheckBox).CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVerCondicionesRuta.Location = New System.Drawing.Point(357, 6)
        Me.chkVerCondicionesRuta.Name = "chkVerCondicionesRuta"
        Me.chkVerCondicionesRuta.Size = New System.Drawing.Size(130, 17)
        Me.chkVerCondicionesRuta.TabIndex = 3
        Me.chkVerCondicionesRuta.Text = "CONDICION RUTA"
        '
        'chkVerCondicionesEstructura
        '
        Me.chkVerCondicionesEstructura.Checked = True
        CType(Me.chkVerCondicionesEstructura, Janus.Windows.EditControls.UICheckBox).CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVerCondicionesEstructura.Location = New System.Drawing.Point(152, 6)
        Me.chkVerCondicionesEstructura.Name = "chkVerCondicionesEstructura"
        Me.chkVerCondicionesEstructura.Size = New System.Drawing.Size(179, 17)
        Me.chkVerCondicionesEstructura.TabIndex = 2
        Me.chkVerCondicionesEstructura.Text = "CONDICION ESTRUCTURA"
        '
        'TabPageAcciones
        '
        Me.TabPageAcciones.Controls.Add(Me.GridAcciones)
        Me.TabPageAcciones.Controls.Add(Me.pnlLeyendaAcciones)
        Me.TabPageAcciones.Key = "Acciones"
        Me.TabPageAcciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPageAcciones.Name = "TabPageAcciones"
        Me.TabPageAcciones.Size = New System.Drawing.Size(641, 231)
        Me.TabPageAcciones.TabStop = True
        Me.TabPageAcciones.Text = "Acciones"
        '
        'GridAcciones
        '
        Me.GridAcciones.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridAcciones.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout2.LayoutString = resources.GetString("GridAcciones_DesignTimeLayout.LayoutString")
        Me.GridAcciones.DesignTimeLayout = GridEXLayout2
        Me.GridAcciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAcciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNewCellOrProcessUpdate
        Me.GridAcciones.EntityName = "CfgEvaluadorAccion"
        Me.GridAcciones.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.GridAcciones.Location = New System.Drawing.Point(0, 0)
        Me.GridAcciones.Name = "GridAcciones"
        Me.GridAcciones.PrimaryDataFields = "IDEvaluador"
        Me.GridAcciones.SecondaryDataFields = "IDEvaluador"
        Me.GridAcciones.Size = New System.Drawing.Size(641, 201)
        Me.GridAcciones.TabIndex = 3
        Me.GridAcciones.UpdateMode = Janus.Windows.GridEX.UpdateMode.AtCellUpdate
        Me.GridAcciones.ViewName = "frmMntoEvaluadorAcciones"
        '
        'pnlLeyendaAcciones
        '
        Me.pnlLeyendaAcciones.Controls.Add(Me.chkVerAccionRuta)
        Me.pnlLeyendaAcciones.Controls.Add(Me.chkVerAccionEstructura)
        Me.pnlLeyendaAcciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLeyendaAcciones.Location = New System.Drawing.Point(0, 201)
        Me.pnlLeyendaAcciones.Name = "pnlLeyendaAcciones"
        Me.pnlLeyendaAcciones.Size = New System.Drawing.Size(641, 30)
        Me.pnlLeyendaAcciones.TabIndex = 2
        '
        'chkVerAccionRuta
        '
        Me.chkVerAccionRuta.Checked = True
        CType(Me.chkVerAccionRuta, Janus.Windows.EditControls.UICheckBox).CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVerAccionRuta.Location = New System.Drawing.Point(357, 6)
        Me.chkVerAccionRuta.Name = "chkVerAccionRuta"
        Me.chkVerAccionRuta.Size = New System.Drawing.Size(105, 17)
        Me.chkVerAccionRuta.TabIndex = 5
        Me.chkVerAccionRuta.Text = "ACCION RUTA"
        '
        'chkVerAccionEstructura
        '
        Me.chkVerAccionEstructura.Checked = True
        CType(Me.chkVerAccionEstructura, Janus.Windows.EditControls.UICheckBox).CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVerAccionEstructura.Location = New System.Drawing.Point(152, 6)
        Me.chkVerAccionEstructura.Name = "chkVerAccionEstructura"
        Me.chkVerAccionEstructura.Size = New System.Drawing.Size(154, 17)
        Me.chkVerAccionEstructura.TabIndex = 4
        Me.chkVerAccionEstructura.Text = "ACCION ESTRUCTURA"
        '
        'TabPageEvaluacion
        '
        Me.TabPageEvaluacion.Controls.Add(Me.GridEvaluacion)
        Me.TabPageEvaluacion.Key = "Evaluacion"
        Me.TabPageEvaluacion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEvaluacion.Name = "TabPageEvaluacion"
        Me.TabPageEvaluacion.Size = New System.Drawing.Size(641, 231)
        Me.TabPageEvaluacion.TabStop = True
        Me.TabPageEvaluacion.Text = "Evaluación"
        '
        'GridEvaluacion
        '
        Me.GridEvaluacion.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEvaluacion.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEvaluacion.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout6.LayoutString = resources.GetString("GridEvaluacion_DesignTimeLayout.LayoutString")
        Me.GridEvaluacion.DesignTimeLayout = GridEXLayout6
        Me.GridEvaluacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEvaluacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNewCellOrProcessUpdate
        Me.GridEvaluacion.EntityName = Nothing
        Me.GridEvaluacion.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.GridEvaluacion.Location = New System.Drawing.Point(0, 0)
        Me.GridEvaluacion.Name = "GridEvaluacion"
        Me.GridEvaluacion.PrimaryDataFields = Nothing
        Me.GridEvaluacion.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OR
        Me.GridEvaluacion.RequeryManually = True
        Me.GridEvaluacion.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEvaluacion.SecondaryDataFields = Nothing
        Me.GridEvaluacion.Size = New System.Drawing.Size(641, 231)
        Me.GridEvaluacion.TabIndex = 2
        Me.GridEvaluacion.UpdateMode = Janus.Windows.GridEX.UpdateMode.AtCellUpdate
        Me.GridEvaluacion.ViewName = Nothing
        '
        'TabPageEstructura
        '
        Me.TabPageEstructura.Controls.Add(Me.pnlEstructura)
        Me.TabPageEstructura.Controls.Add(Me.Splitter2)
        Me.TabPageEstructura.Controls.Add(Me.pnlCosteEstructura)
        Me.TabPageEstructura.Controls.Add(Me.Splitter1)
        Me.TabPageEstructura.Controls.Add(Me.GridRutas)
        Me.TabPageEstructura.Key = "Estructura"
        Me.TabPageEstructura.Location = New System.Drawing.Point(1, 21)
        Me.TabPageEstructura.Name = "TabPageEstructura"
        Me.TabPageEstructura.Size = New System.Drawing.Size(641, 231)
        Me.TabPageEstructura.TabStop = True
        Me.TabPageEstructura.Text = "Estructura"
        '
        'pnlEstructura
        '
        Me.pnlEstructura.Controls.Add(Me.treeEstructura)
        Me.pnlEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEstructura.Location = New System.Drawing.Point(0, 0)
        Me.pnlEstructura.Name = "pnlEstructura"
        Me.pnlEstructura.Size = New System.Drawing.Size(425, 135)
        Me.pnlEstructura.TabIndex = 14
        '
        'treeEstructura
        '
        Me.treeEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeEstructura.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.treeEstructura.Location = New System.Drawing.Point(0, 0)
        Me.treeEstructura.Name = "treeEstructura"
        Me.treeEstructura.Size = New System.Drawing.Size(425, 135)
        Me.treeEstructura.TabIndex = 11
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter2.Location = New System.Drawing.Point(0, 135)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(425, 3)
        Me.Splitter2.TabIndex = 13
        Me.Splitter2.TabStop = False
        '
        'pnlCosteEstructura
        '
        Me.pnlCosteEstructura.Controls.Add(Me.GridCaracteristicasEstructura)
        Me.pnlCosteEstructura.Controls.Add(Me.lblCosteEstructura)
        Me.pnlCosteEstructura.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCosteEstructura.Location = New System.Drawing.Point(0, 138)
        Me.pnlCosteEstructura.Name = "pnlCosteEstructura"
        Me.pnlCosteEstructura.Size = New System.Drawing.Size(425, 93)
        Me.pnlCosteEstructura.TabIndex = 9
        '
        'GridCaracteristicasEstructura
        '
        Me.GridCaracteristicasEstructura.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCaracteristicasEstructura.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridCaracteristicasEstructura.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout4.LayoutString = resources.GetString("GridCaracteristicasEstructura_DesignTimeLayout.LayoutString")
        Me.GridCaracteristicasEstructura.DesignTimeLayout = GridEXLayout4
        Me.GridCaracteristicasEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCaracteristicasEstructura.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCaracteristicasEstructura.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNewCellOrProcessUpdate
        Me.GridCaracteristicasEstructura.EntityName = ""
        Me.GridCaracteristicasEstructura.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCaracteristicasEstructura.Location = New System.Drawing.Point(0, 0)
        Me.GridCaracteristicasEstructura.Name = "GridCaracteristicasEstructura"
        Me.GridCaracteristicasEstructura.PrimaryDataFields = Nothing
        Me.GridCaracteristicasEstructura.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OR
        Me.GridCaracteristicasEstructura.RequeryManually = True
        Me.GridCaracteristicasEstructura.SecondaryDataFields = Nothing
        Me.GridCaracteristicasEstructura.Size = New System.Drawing.Size(425, 80)
        Me.GridCaracteristicasEstructura.TabIndex = 6
        Me.GridCaracteristicasEstructura.UpdateMode = Janus.Windows.GridEX.UpdateMode.AtCellUpdate
        Me.GridCaracteristicasEstructura.ViewName = ""
        '
        'lblCosteEstructura
        '
        Me.lblCosteEstructura.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblCosteEstructura.Location = New System.Drawing.Point(0, 80)
        Me.lblCosteEstructura.Name = "lblCosteEstructura"
        Me.lblCosteEstructura.Size = New System.Drawing.Size(59, 13)
        Me.lblCosteEstructura.TabIndex = 5
        Me.lblCosteEstructura.Text = "Precio = "
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(425, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 231)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'GridRutas
        '
        Me.GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridRutas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridRutas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout7.LayoutString = resources.GetString("GridRutas_DesignTimeLayout.LayoutString")
        Me.GridRutas.DesignTimeLayout = GridEXLayout7
        Me.GridRutas.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridRutas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNewCellOrProcessUpdate
        Me.GridRutas.EntityName = ""
        Me.GridRutas.Location = New System.Drawing.Point(428, 0)
        Me.GridRutas.Name = "GridRutas"
        Me.GridRutas.PrimaryDataFields = Nothing
        Me.GridRutas.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OR
        Me.GridRutas.RequeryManually = True
        Me.GridRutas.SecondaryDataFields = Nothing
        Me.GridRutas.Size = New System.Drawing.Size(213, 231)
        Me.GridRutas.TabIndex = 0
        Me.GridRutas.UpdateMode = Janus.Windows.GridEX.UpdateMode.AtCellUpdate
        Me.GridRutas.ViewName = ""
        '
        'TabPageEstructuraFinal
        '
        Me.TabPageEstructuraFinal.Controls.Add(Me.treeEstructuraFinal)
        Me.TabPageEstructuraFinal.Key = "EstructuraFinal"
        Me.TabPageEstructuraFinal.Location = New System.Drawing.Point(1, 22)
        Me.TabPageEstructuraFinal.Name = "TabPageEstructuraFinal"
        Me.TabPageEstructuraFinal.Size = New System.Drawing.Size(641, 203)
        Me.TabPageEstructuraFinal.TabStop = True
        Me.TabPageEstructuraFinal.Text = "Estructura final"
        '
        'treeEstructuraFinal
        '
        Me.treeEstructuraFinal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeEstructuraFinal.Location = New System.Drawing.Point(0, 0)
        Me.treeEstructuraFinal.Name = "treeEstructuraFinal"
        Me.treeEstructuraFinal.Size = New System.Drawing.Size(641, 203)
        Me.treeEstructuraFinal.TabIndex = 0
        '
        'Caracteristicas
        '
        Me.Caracteristicas.Icon = CType(resources.GetObject("Caracteristicas.Icon"), System.Drawing.Icon)
        Me.Caracteristicas.Key = "Caracteristicas"
        Me.Caracteristicas.Name = "Caracteristicas"
        Me.Caracteristicas.ToolTipText = "Ver Características"
        '
        'Guardar
        '
        Me.Guardar.Icon = CType(resources.GetObject("Guardar.Icon"), System.Drawing.Icon)
        Me.Guardar.Key = "Guardar"
        Me.Guardar.Name = "Guardar"
        Me.Guardar.ToolTipText = "Guardar"
        '
        'Execute
        '
        Me.Execute.Icon = CType(resources.GetObject("Execute.Icon"), System.Drawing.Icon)
        Me.Execute.Key = "Execute"
        Me.Execute.Name = "Execute"
        Me.Execute.ToolTipText = "Evaluar"
        '
        'Caracteristicas1
        '
        Me.Caracteristicas1.Key = "Caracteristicas"
        Me.Caracteristicas1.Name = "Caracteristicas1"
        '
        'Execute1
        '
        Me.Execute1.Key = "Execute"
        Me.Execute1.Name = "Execute1"
        '
        'Guardar1
        '
        Me.Guardar1.Key = "Guardar"
        Me.Guardar1.Name = "Guardar1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "text_code_colored.ico")
        '
        'CondicionAccion
        '
        Me.CondicionAccion.Image = CType(resources.GetObject("CondicionAccion.Image"), System.Drawing.Image)
        Me.CondicionAccion.Key = "CondicionAccion"
        Me.CondicionAccion.Name = "CondicionAccion"
        Me.CondicionAccion.ToolTipText = "Actualizar Condiciones y Acciones"
        '
        'CondicionAccion1
        '
        Me.CondicionAccion1.Key = "CondicionAccion"
        Me.CondicionAccion1.Name = "CondicionAccion1"
        '
        'ctxmnuTreeEstructura
        '
        Me.ctxmnuTreeEstructura.CommandManager = Me.UiCommandManager1
        Me.ctxmnuTreeEstructura.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AbrirArticulo1, Me.AbrirArticuloConfig1})
        Me.ctxmnuTreeEstructura.Key = "ctxmnuTreeEstructura"
        '
        'AbrirArticulo1
        '
        Me.AbrirArticulo1.Key = "AbrirArticulo"
        Me.AbrirArticulo1.Name = "AbrirArticulo1"
        '
        'AbrirArticuloConfig1
        '
        Me.AbrirArticuloConfig1.Key = "AbrirArticuloConfig"
        Me.AbrirArticuloConfig1.Name = "AbrirArticuloConfig1"
        '
        'AbrirArticulo
        '
        Me.AbrirArticulo.Image = CType(resources.GetObject("AbrirArticulo.Image"), System.Drawing.Image)
        Me.AbrirArticulo.Key = "AbrirArticulo"
        Me.AbrirArticulo.Name = "AbrirArticulo"
        Me.AbrirArticulo.Text = "Abrir Artículo"
        '
        'AbrirArticuloConfig
        '
        Me.AbrirArticuloConfig.Image = CType(resources.GetObject("AbrirArticuloConfig.Image"), System.Drawing.Image)
        Me.AbrirArticuloConfig.Key = "AbrirArticuloConfig"
        Me.AbrirArticuloConfig.Name = "AbrirArticuloConfig"
        Me.AbrirArticuloConfig.Text = "Abrir Artículo Configuración"
        '
        'CopiarEvaluacion
        '
        Me.CopiarEvaluacion.Image = CType(resources.GetObject("CopiarEvaluacion.Image"), System.Drawing.Image)
        Me.CopiarEvaluacion.Key = "CopiarEvaluacion"
        Me.CopiarEvaluacion.Name = "CopiarEvaluacion"
        Me.CopiarEvaluacion.Text = "Copiar Evaluación"
        Me.CopiarEvaluacion.ToolTipText = "Copiar Evaluación"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'CopiarEvaluacion1
        '
        Me.CopiarEvaluacion1.Key = "CopiarEvaluacion"
        Me.CopiarEvaluacion1.Name = "CopiarEvaluacion1"
        '
        'XML
        '
        Me.XML.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.XML.Image = CType(resources.GetObject("XML.Image"), System.Drawing.Image)
        Me.XML.Key = "XML"
        Me.XML.Name = "XML"
        Me.XML.Text = "XML"
        Me.XML.ToolTipText = "Generar XML"
        '
        'XML1
        '
        Me.XML1.Key = "XML"
        Me.XML1.Name = "XML1"
        Me.XML1.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MntoEvaluador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(651, 454)
        Me.CreateTransaction = True
        Me.EntityName = "cfgEvaluadorCabecera"
        Me.Name = "MntoEvaluador"
        Me.NavigationFields = "NEvaluador"
        Me.Text = "Evaluador"
        Me.ViewName = "frmMntoEvaluadorCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabEvaluador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEvaluador.ResumeLayout(False)
        Me.TabPageCaracteristicas.ResumeLayout(False)
        CType(Me.GridCaracteristicas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TabPageCondiciones.ResumeLayout(False)
        CType(Me.GridCondiciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeyendaCondiciones.ResumeLayout(False)
        Me.TabPageAcciones.ResumeLayout(False)
        CType(Me.GridAcciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeyendaAcciones.ResumeLayout(False)
        Me.TabPageEvaluacion.ResumeLayout(False)
        CType(Me.GridEvaluacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEstructura.ResumeLayout(False)
        Me.pnlEstructura.ResumeLayout(False)
        Me.pnlCosteEstructura.ResumeLayout(False)
        Me.pnlCosteEstructura.PerformLayout()
        CType(Me.GridCaracteristicasEstructura, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRutas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEstructuraFinal.ResumeLayout(False)
        CType(Me.ctxmnuTreeEstructura, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
