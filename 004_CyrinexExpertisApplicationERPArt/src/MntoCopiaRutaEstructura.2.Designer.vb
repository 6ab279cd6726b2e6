Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Tab
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoCopiaRutaEstructura
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridRutas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridRutas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEstructuras_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridSustitucionComp_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCopiaRutaEstructura))
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.txtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.pnlArboles = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlRutas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.tvwRutas = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlLblRutas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblRutas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlEstructuras = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.tvwEstructuras = New System.Windows.Forms.TreeView()
        Me.pnlLblEstructuras = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblEstructuras = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPageDetalles = New Janus.Windows.UI.Tab.UITabPage()
        Me.pnlDetalleRutas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridRutas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblDetalleRuta = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblDetalleRuta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.pnlDetalleEstructura = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridEstructuras = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlLblDetalleEstructura = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblDetalleEstructura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.UiTabPageCopiaEstructuras = New Janus.Windows.UI.Tab.UITabPage()
        Me.tvwCopiarEstructura = New System.Windows.Forms.TreeView()
        Me.pnlCopiarEstructuraTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblArticuloOrigenEstructura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvArticuloOrigenEstructura = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.UiTabPageImplosion = New Janus.Windows.UI.Tab.UITabPage()
        Me.trwImplosion = New System.Windows.Forms.TreeView()
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.AdvArticuloOrigenImplosion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblArticuloOrigenImplosion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.UiTabPageCopiarRutas = New Janus.Windows.UI.Tab.UITabPage()
        Me.tvwCopiarRuta = New System.Windows.Forms.TreeView()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.AdvArticuloOrigenRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblArticuloOrigenRuta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridSustitucionComp = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlSusCompCab = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.ulblComponenteNuevo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulblComponenteAnterior = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.advComponenteNuevo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblComponenteNuevo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advComponenteAnterior = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblComponenteAnterior = New Cyrinex.Expertis.Engine.UI.Label()
        Me.mnuAbrirComponente = New Janus.Windows.UI.CommandBars.UICommand("mnuAbrirComponente")
        Me.mnuAddEstructura = New Janus.Windows.UI.CommandBars.UICommand("mnuAddEstructura")
        Me.mnuEstructuraPrincipal = New Janus.Windows.UI.CommandBars.UICommand("mnuEstructuraPrincipal")
        Me.mnuBorrarEstructura = New Janus.Windows.UI.CommandBars.UICommand("mnuBorrarEstructura")
        Me.mnuEnviarCopiarEstructuras = New Janus.Windows.UI.CommandBars.UICommand("mnuEnviarCopiarEstructuras")
        Me.mnuEnviarImplosion = New Janus.Windows.UI.CommandBars.UICommand("mnuEnviarImplosion")
        Me.mnuAddRuta = New Janus.Windows.UI.CommandBars.UICommand("mnuAddRuta")
        Me.mnuRutaPrincipal = New Janus.Windows.UI.CommandBars.UICommand("mnuRutaPrincipal")
        Me.mnuBorrarRuta = New Janus.Windows.UI.CommandBars.UICommand("mnuBorrarRuta")
        Me.MenuEstructuras = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.mnuAbrirComponente1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAbrirComponente")
        Me.mnuSeparadorEstructura = New Janus.Windows.UI.CommandBars.UICommand("mnuSeparadorEstructura")
        Me.mnuAddEstructura1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAddEstructura")
        Me.mnuEstructuraPrincipal1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEstructuraPrincipal")
        Me.mnuBorrarEstructura1 = New Janus.Windows.UI.CommandBars.UICommand("mnuBorrarEstructura")
        Me.mnuSeparadorEstructura2 = New Janus.Windows.UI.CommandBars.UICommand("mnuSeparadorEstructura2")
        Me.mnuEnviarCopiarEstructuras1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEnviarCopiarEstructuras")
        Me.mnuEnviarImplosion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEnviarImplosion")
        Me.MenuRutas = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.mnuAddRuta1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAddRuta")
        Me.mnuRutaPrincipal1 = New Janus.Windows.UI.CommandBars.UICommand("mnuRutaPrincipal")
        Me.mnuBorrarRuta1 = New Janus.Windows.UI.CommandBars.UICommand("mnuBorrarRuta")
        Me.MenuImplosion = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.mnuAbrirComponente3 = New Janus.Windows.UI.CommandBars.UICommand("mnuAbrirComponente")
        Me.CheckAll = New Janus.Windows.UI.CommandBars.UICommand("CheckAll")
        Me.UncheckAll = New Janus.Windows.UI.CommandBars.UICommand("UncheckAll")
        Me.CheckAll1 = New Janus.Windows.UI.CommandBars.UICommand("CheckAll")
        Me.UncheckAll1 = New Janus.Windows.UI.CommandBars.UICommand("UncheckAll")
        Me.ulblArticuloOrigenEstructura = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulblArticuloOrigenImplosion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.ulblArticuloOrigenRuta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlCabecera.SuspendLayout()
        Me.pnlArboles.SuspendLayout()
        Me.pnlRutas.SuspendLayout()
        Me.pnlLblRutas.SuspendLayout()
        Me.pnlEstructuras.SuspendLayout()
        Me.pnlLblEstructuras.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiTabPageDetalles.SuspendLayout()
        Me.pnlDetalleRutas.SuspendLayout()
        CType(Me.GridRutas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblDetalleRuta.SuspendLayout()
        Me.pnlDetalleEstructura.SuspendLayout()
        CType(Me.GridEstructuras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLblDetalleEstructura.SuspendLayout()
        Me.UiTabPageCopiaEstructuras.SuspendLayout()
        Me.pnlCopiarEstructuraTop.SuspendLayout()
        Me.UiTabPageImplosion.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.UiTabPageCopiarRutas.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.GridSustitucionComp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSusCompCab.SuspendLayout()
        CType(Me.MenuEstructuras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuRutas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuImplosion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CheckAll1, Me.UncheckAll1})
        Me.ToolBar.Size = New System.Drawing.Size(809, 39)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAbrirComponente, Me.mnuAddEstructura, Me.mnuEstructuraPrincipal, Me.mnuBorrarEstructura, Me.mnuEnviarCopiarEstructuras, Me.mnuEnviarImplosion, Me.mnuAddRuta, Me.mnuRutaPrincipal, Me.mnuBorrarRuta, Me.CheckAll, Me.UncheckAll})
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.MenuEstructuras, Me.MenuRutas, Me.MenuImplosion})
        Me.UiCommandManager1.ImageList = Me.ImageList1
        '
        'GoFirst
        '
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Print
        '
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'Find
        '
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Requery
        '
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Tab1)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlArboles)
        Me.MainPanel.Controls.Add(Me.pnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(929, 415)
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.txtDescArticulo)
        Me.pnlCabecera.Controls.Add(Me.lblArticulo)
        Me.pnlCabecera.Controls.Add(Me.txtIDArticulo)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(929, 32)
        Me.pnlCabecera.TabIndex = 0
        '
        'txtDescArticulo
        '
        Me.TryDataBinding(Me.txtDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.txtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescArticulo.Enabled = False
        Me.txtDescArticulo.Location = New System.Drawing.Point(173, 6)
        Me.txtDescArticulo.Name = "txtDescArticulo"
        Me.txtDescArticulo.Size = New System.Drawing.Size(443, 21)
        Me.txtDescArticulo.TabIndex = 24
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(6, 10)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 25
        Me.lblArticulo.Text = "Artículo"
        '
        'txtIDArticulo
        '
        Me.TryDataBinding(Me.txtIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.txtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDArticulo.Enabled = False
        Me.txtIDArticulo.Location = New System.Drawing.Point(58, 6)
        Me.txtIDArticulo.Name = "txtIDArticulo"
        Me.txtIDArticulo.Size = New System.Drawing.Size(112, 21)
        Me.txtIDArticulo.TabIndex = 23
        '
        'pnlArboles
        '
        Me.pnlArboles.Controls.Add(Me.Splitter2)
        Me.pnlArboles.Controls.Add(Me.pnlRutas)
        Me.pnlArboles.Controls.Add(Me.pnlEstructuras)
        Me.pnlArboles.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlArboles.Location = New System.Drawing.Point(0, 32)
        Me.pnlArboles.Name = "pnlArboles"
        Me.pnlArboles.Size = New System.Drawing.Size(336, 383)
        Me.pnlArboles.TabIndex = 1
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Splitter2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Splitter2.Location = New System.Drawing.Point(0, 263)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(336, 3)
        Me.Splitter2.TabIndex = 124
        Me.Splitter2.TabStop = False
        '
        'pnlRutas
        '
        Me.pnlRutas.Controls.Add(Me.tvwRutas)
        Me.pnlRutas.Controls.Add(Me.pnlLblRutas)
        Me.pnlRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRutas.Location = New System.Drawing.Point(0, 263)
        Me.pnlRutas.Name = "pnlRutas"
        Me.pnlRutas.Size = New System.Drawing.Size(336, 120)
        Me.pnlRutas.TabIndex = 1
        '
        'tvwRutas
        '
        Me.tvwRutas.AllowDrop = True
        Me.tvwRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwRutas.ImageIndex = 0
        Me.tvwRutas.ImageList = Me.ImageList1
        Me.tvwRutas.Location = New System.Drawing.Point(0, 23)
        Me.tvwRutas.Name = "tvwRutas"
        Me.tvwRutas.SelectedImageIndex = 0
        Me.tvwRutas.Size = New System.Drawing.Size(336, 97)
        Me.tvwRutas.TabIndex = 46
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
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "")
        Me.ImageList1.Images.SetKeyName(12, "clock.ico")
        Me.ImageList1.Images.SetKeyName(13, "gear_preferences.ico")
        Me.ImageList1.Images.SetKeyName(14, "businessman_find.ico")
        Me.ImageList1.Images.SetKeyName(15, "row_add_before.ico")
        Me.ImageList1.Images.SetKeyName(16, "document_dirty.ico")
        '
        'pnlLblRutas
        '
        Me.pnlLblRutas.Controls.Add(Me.lblRutas)
        Me.pnlLblRutas.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblRutas.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblRutas.Name = "pnlLblRutas"
        Me.pnlLblRutas.Size = New System.Drawing.Size(336, 23)
        Me.pnlLblRutas.TabIndex = 1
        '
        'lblRutas
        '
        Me.lblRutas.Location = New System.Drawing.Point(4, 3)
        Me.lblRutas.Name = "lblRutas"
        Me.lblRutas.Size = New System.Drawing.Size(112, 13)
        Me.lblRutas.TabIndex = 1
        Me.lblRutas.Text = "Tipo Rutas / Rutas"
        '
        'pnlEstructuras
        '
        Me.pnlEstructuras.Controls.Add(Me.tvwEstructuras)
        Me.pnlEstructuras.Controls.Add(Me.pnlLblEstructuras)
        Me.pnlEstructuras.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEstructuras.Location = New System.Drawing.Point(0, 0)
        Me.pnlEstructuras.Name = "pnlEstructuras"
        Me.pnlEstructuras.Size = New System.Drawing.Size(336, 263)
        Me.pnlEstructuras.TabIndex = 0
        '
        'tvwEstructuras
        '
        Me.tvwEstructuras.AllowDrop = True
        Me.tvwEstructuras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwEstructuras.ImageIndex = 0
        Me.tvwEstructuras.ImageList = Me.ImageList1
        Me.tvwEstructuras.Location = New System.Drawing.Point(0, 23)
        Me.tvwEstructuras.Name = "tvwEstructuras"
        Me.tvwEstructuras.SelectedImageIndex = 0
        Me.tvwEstructuras.Size = New System.Drawing.Size(336, 240)
        Me.tvwEstructuras.TabIndex = 46
        '
        'pnlLblEstructuras
        '
        Me.pnlLblEstructuras.Controls.Add(Me.lblEstructuras)
        Me.pnlLblEstructuras.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblEstructuras.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblEstructuras.Name = "pnlLblEstructuras"
        Me.pnlLblEstructuras.Size = New System.Drawing.Size(336, 23)
        Me.pnlLblEstructuras.TabIndex = 0
        '
        'lblEstructuras
        '
        Me.lblEstructuras.Location = New System.Drawing.Point(4, 3)
        Me.lblEstructuras.Name = "lblEstructuras"
        Me.lblEstructuras.Size = New System.Drawing.Size(176, 13)
        Me.lblEstructuras.TabIndex = 0
        Me.lblEstructuras.Text = "Tipo Estructuras / Estructuras"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(336, 32)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 383)
        Me.Splitter1.TabIndex = 47
        Me.Splitter1.TabStop = False
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(341, 32)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(588, 383)
        Me.Tab1.TabIndex = 48
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageDetalles, Me.UiTabPageCopiaEstructuras, Me.UiTabPageImplosion, Me.UiTabPageCopiarRutas, Me.UiTabPage1})
        Me.Tab1.UseThemes = True
        '
        'UiTabPageDetalles
        '
        Me.UiTabPageDetalles.Controls.Add(Me.pnlDetalleRutas)
        Me.UiTabPageDetalles.Controls.Add(Me.Splitter3)
        Me.UiTabPageDetalles.Controls.Add(Me.pnlDetalleEstructura)
        Me.UiTabPageDetalles.Key = "Detalles"
        Me.UiTabPageDetalles.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageDetalles.Name = "UiTabPageDetalles"
        Me.UiTabPageDetalles.Size = New System.Drawing.Size(586, 361)
        Me.UiTabPageDetalles.TabStop = True
        Me.UiTabPageDetalles.Text = "Detalles"
        '
        'pnlDetalleRutas
        '
        Me.pnlDetalleRutas.Controls.Add(Me.GridRutas)
        Me.pnlDetalleRutas.Controls.Add(Me.pnlLblDetalleRuta)
        Me.pnlDetalleRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetalleRutas.Location = New System.Drawing.Point(0, 244)
        Me.pnlDetalleRutas.Name = "pnlDetalleRutas"
        Me.pnlDetalleRutas.Size = New System.Drawing.Size(586, 117)
        Me.pnlDetalleRutas.TabIndex = 126
        '
        'GridRutas
        '
        Me.GridRutas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperacion", "Operacion", "IDOperacion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperacion", "DescOperacion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("TipoCentro", "TipoOperacion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDDocumentoEspecificacion", "DcmDocumentoEntidad", "IDDocumento")})
        Me.GridRutas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridRutas_DesignTimeLayout_Reference_0.Instance = resources.GetObject("GridRutas_DesignTimeLayout_Reference_0.Instance")
        GridRutas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridRutas_DesignTimeLayout_Reference_0})
        GridRutas_DesignTimeLayout.LayoutString = resources.GetString("GridRutas_DesignTimeLayout.LayoutString")
        Me.GridRutas.DesignTimeLayout = GridRutas_DesignTimeLayout
        Me.GridRutas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRutas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridRutas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRutas.EntityName = "Ruta"
        Me.GridRutas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridRutas.FrozenColumns = 9
        Me.GridRutas.ImageList = Me.ImageList1
        Me.GridRutas.Location = New System.Drawing.Point(0, 22)
        Me.GridRutas.Name = "GridRutas"
        Me.GridRutas.PrimaryDataFields = "IDArticulo"
        Me.GridRutas.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Cabecera
        Me.GridRutas.RequeryManually = True
        Me.GridRutas.SecondaryDataFields = "IDArticulo"
        Me.GridRutas.Size = New System.Drawing.Size(586, 95)
        Me.GridRutas.TabIndex = 101
        Me.GridRutas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridRutas.ViewName = "vFrmArticuloRuta"
        '
        'pnlLblDetalleRuta
        '
        Me.pnlLblDetalleRuta.Controls.Add(Me.lblDetalleRuta)
        Me.pnlLblDetalleRuta.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblDetalleRuta.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblDetalleRuta.Name = "pnlLblDetalleRuta"
        Me.pnlLblDetalleRuta.Size = New System.Drawing.Size(586, 22)
        Me.pnlLblDetalleRuta.TabIndex = 0
        '
        'lblDetalleRuta
        '
        Me.lblDetalleRuta.Location = New System.Drawing.Point(4, 3)
        Me.lblDetalleRuta.Name = "lblDetalleRuta"
        Me.lblDetalleRuta.Size = New System.Drawing.Size(39, 13)
        Me.lblDetalleRuta.TabIndex = 0
        Me.lblDetalleRuta.Text = "Rutas"
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Splitter3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.Splitter3.Location = New System.Drawing.Point(0, 241)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(586, 3)
        Me.Splitter3.TabIndex = 125
        Me.Splitter3.TabStop = False
        '
        'pnlDetalleEstructura
        '
        Me.pnlDetalleEstructura.Controls.Add(Me.GridEstructuras)
        Me.pnlDetalleEstructura.Controls.Add(Me.pnlLblDetalleEstructura)
        Me.pnlDetalleEstructura.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDetalleEstructura.Location = New System.Drawing.Point(0, 0)
        Me.pnlDetalleEstructura.Name = "pnlDetalleEstructura"
        Me.pnlDetalleEstructura.Size = New System.Drawing.Size(586, 241)
        Me.pnlDetalleEstructura.TabIndex = 0
        '
        'GridEstructuras
        '
        Me.GridEstructuras.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdComponente", "Articulo", "IdArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTipo", "IDTipo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdInterna", "IDUdInterna")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Secuencia", "Ruta", "Secuencia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdUdMedidaProduccion", "UdMedida", "IdUdMedida")})
        Me.GridEstructuras.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEstructuras_DesignTimeLayout.LayoutString = resources.GetString("GridEstructuras_DesignTimeLayout.LayoutString")
        Me.GridEstructuras.DesignTimeLayout = GridEstructuras_DesignTimeLayout
        Me.GridEstructuras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEstructuras.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridEstructuras.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridEstructuras.EntityName = "Estructura"
        Me.GridEstructuras.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridEstructuras.FrozenColumns = 5
        Me.GridEstructuras.Location = New System.Drawing.Point(0, 23)
        Me.GridEstructuras.Name = "GridEstructuras"
        Me.GridEstructuras.PrimaryDataFields = "IDArticulo"
        Me.GridEstructuras.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Cabecera
        Me.GridEstructuras.RequeryManually = True
        Me.GridEstructuras.SecondaryDataFields = "IDArticulo"
        Me.GridEstructuras.Size = New System.Drawing.Size(586, 218)
        Me.GridEstructuras.TabIndex = 106
        Me.GridEstructuras.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridEstructuras.ViewName = "vFrmArticuloEstructura"
        '
        'pnlLblDetalleEstructura
        '
        Me.pnlLblDetalleEstructura.Controls.Add(Me.lblDetalleEstructura)
        Me.pnlLblDetalleEstructura.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlLblDetalleEstructura.Location = New System.Drawing.Point(0, 0)
        Me.pnlLblDetalleEstructura.Name = "pnlLblDetalleEstructura"
        Me.pnlLblDetalleEstructura.Size = New System.Drawing.Size(586, 23)
        Me.pnlLblDetalleEstructura.TabIndex = 1
        '
        'lblDetalleEstructura
        '
        Me.lblDetalleEstructura.Location = New System.Drawing.Point(4, 3)
        Me.lblDetalleEstructura.Name = "lblDetalleEstructura"
        Me.lblDetalleEstructura.Size = New System.Drawing.Size(71, 13)
        Me.lblDetalleEstructura.TabIndex = 0
        Me.lblDetalleEstructura.Text = "Estructuras"
        '
        'UiTabPageCopiaEstructuras
        '
        Me.UiTabPageCopiaEstructuras.Controls.Add(Me.tvwCopiarEstructura)
        Me.UiTabPageCopiaEstructuras.Controls.Add(Me.pnlCopiarEstructuraTop)
        Me.UiTabPageCopiaEstructuras.Key = "CopiaEstructuras"
        Me.UiTabPageCopiaEstructuras.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageCopiaEstructuras.Name = "UiTabPageCopiaEstructuras"
        Me.UiTabPageCopiaEstructuras.Size = New System.Drawing.Size(586, 361)
        Me.UiTabPageCopiaEstructuras.TabStop = True
        Me.UiTabPageCopiaEstructuras.Text = "Copiar Estructuras"
        '
        'tvwCopiarEstructura
        '
        Me.tvwCopiarEstructura.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwCopiarEstructura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwCopiarEstructura.ImageIndex = 0
        Me.tvwCopiarEstructura.ImageList = Me.ImageList1
        Me.tvwCopiarEstructura.Location = New System.Drawing.Point(0, 32)
        Me.tvwCopiarEstructura.Name = "tvwCopiarEstructura"
        Me.tvwCopiarEstructura.SelectedImageIndex = 0
        Me.tvwCopiarEstructura.Size = New System.Drawing.Size(586, 329)
        Me.tvwCopiarEstructura.TabIndex = 1
        '
        'pnlCopiarEstructuraTop
        '
        Me.pnlCopiarEstructuraTop.Controls.Add(Me.ulblArticuloOrigenEstructura)
        Me.pnlCopiarEstructuraTop.Controls.Add(Me.lblArticuloOrigenEstructura)
        Me.pnlCopiarEstructuraTop.Controls.Add(Me.AdvArticuloOrigenEstructura)
        Me.pnlCopiarEstructuraTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCopiarEstructuraTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlCopiarEstructuraTop.Name = "pnlCopiarEstructuraTop"
        Me.pnlCopiarEstructuraTop.Size = New System.Drawing.Size(586, 32)
        Me.pnlCopiarEstructuraTop.TabIndex = 0
        '
        'lblArticuloOrigenEstructura
        '
        Me.lblArticuloOrigenEstructura.Location = New System.Drawing.Point(7, 10)
        Me.lblArticuloOrigenEstructura.Name = "lblArticuloOrigenEstructura"
        Me.lblArticuloOrigenEstructura.Size = New System.Drawing.Size(90, 13)
        Me.lblArticuloOrigenEstructura.TabIndex = 1
        Me.lblArticuloOrigenEstructura.Text = "Artículo origen"
        '
        'AdvArticuloOrigenEstructura
        '
        Me.AdvArticuloOrigenEstructura.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ulblArticuloOrigenEstructura)})
        Me.AdvArticuloOrigenEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloOrigenEstructura.EntityName = "Articulo"
        Me.AdvArticuloOrigenEstructura.Location = New System.Drawing.Point(100, 5)
        Me.AdvArticuloOrigenEstructura.Name = "AdvArticuloOrigenEstructura"
        Me.AdvArticuloOrigenEstructura.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloOrigenEstructura.Size = New System.Drawing.Size(106, 23)
        Me.AdvArticuloOrigenEstructura.TabIndex = 0
        '
        'UiTabPageImplosion
        '
        Me.UiTabPageImplosion.Controls.Add(Me.trwImplosion)
        Me.UiTabPageImplosion.Controls.Add(Me.Panel2)
        Me.UiTabPageImplosion.Key = "Implosion"
        Me.UiTabPageImplosion.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageImplosion.Name = "UiTabPageImplosion"
        Me.UiTabPageImplosion.Size = New System.Drawing.Size(586, 361)
        Me.UiTabPageImplosion.TabStop = True
        Me.UiTabPageImplosion.Text = "Implosión Artículo"
        '
        'trwImplosion
        '
        Me.trwImplosion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trwImplosion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trwImplosion.ImageIndex = 0
        Me.trwImplosion.ImageList = Me.ImageList1
        Me.trwImplosion.Location = New System.Drawing.Point(0, 32)
        Me.trwImplosion.Name = "trwImplosion"
        Me.trwImplosion.SelectedImageIndex = 0
        Me.trwImplosion.Size = New System.Drawing.Size(586, 329)
        Me.trwImplosion.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ulblArticuloOrigenImplosion)
        Me.Panel2.Controls.Add(Me.AdvArticuloOrigenImplosion)
        Me.Panel2.Controls.Add(Me.lblArticuloOrigenImplosion)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(586, 32)
        Me.Panel2.TabIndex = 0
        '
        'AdvArticuloOrigenImplosion
        '
        Me.AdvArticuloOrigenImplosion.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ulblArticuloOrigenImplosion)})
        Me.AdvArticuloOrigenImplosion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloOrigenImplosion.EntityName = "Articulo"
        Me.AdvArticuloOrigenImplosion.Location = New System.Drawing.Point(100, 5)
        Me.AdvArticuloOrigenImplosion.Name = "AdvArticuloOrigenImplosion"
        Me.AdvArticuloOrigenImplosion.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloOrigenImplosion.Size = New System.Drawing.Size(106, 23)
        Me.AdvArticuloOrigenImplosion.TabIndex = 1
        '
        'lblArticuloOrigenImplosion
        '
        Me.lblArticuloOrigenImplosion.Location = New System.Drawing.Point(7, 10)
        Me.lblArticuloOrigenImplosion.Name = "lblArticuloOrigenImplosion"
        Me.lblArticuloOrigenImplosion.Size = New System.Drawing.Size(90, 13)
        Me.lblArticuloOrigenImplosion.TabIndex = 0
        Me.lblArticuloOrigenImplosion.Text = "Artículo origen"
        '
        'UiTabPageCopiarRutas
        '
        Me.UiTabPageCopiarRutas.Controls.Add(Me.tvwCopiarRuta)
        Me.UiTabPageCopiarRutas.Controls.Add(Me.Panel1)
        Me.UiTabPageCopiarRutas.Key = "CopiarRutas"
        Me.UiTabPageCopiarRutas.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageCopiarRutas.Name = "UiTabPageCopiarRutas"
        Me.UiTabPageCopiarRutas.Size = New System.Drawing.Size(586, 361)
        Me.UiTabPageCopiarRutas.TabStop = True
        Me.UiTabPageCopiarRutas.Text = "Copiar Rutas"
        '
        'tvwCopiarRuta
        '
        Me.tvwCopiarRuta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tvwCopiarRuta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwCopiarRuta.ImageIndex = 0
        Me.tvwCopiarRuta.ImageList = Me.ImageList1
        Me.tvwCopiarRuta.Location = New System.Drawing.Point(0, 32)
        Me.tvwCopiarRuta.Name = "tvwCopiarRuta"
        Me.tvwCopiarRuta.SelectedImageIndex = 0
        Me.tvwCopiarRuta.Size = New System.Drawing.Size(586, 329)
        Me.tvwCopiarRuta.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ulblArticuloOrigenRuta)
        Me.Panel1.Controls.Add(Me.AdvArticuloOrigenRuta)
        Me.Panel1.Controls.Add(Me.lblArticuloOrigenRuta)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(586, 32)
        Me.Panel1.TabIndex = 0
        '
        'AdvArticuloOrigenRuta
        '
        Me.AdvArticuloOrigenRuta.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ulblArticuloOrigenRuta)})
        Me.AdvArticuloOrigenRuta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticuloOrigenRuta.EntityName = "Articulo"
        Me.AdvArticuloOrigenRuta.Location = New System.Drawing.Point(100, 5)
        Me.AdvArticuloOrigenRuta.Name = "AdvArticuloOrigenRuta"
        Me.AdvArticuloOrigenRuta.SecondaryDataFields = "IDArticulo"
        Me.AdvArticuloOrigenRuta.Size = New System.Drawing.Size(106, 23)
        Me.AdvArticuloOrigenRuta.TabIndex = 1
        '
        'lblArticuloOrigenRuta
        '
        Me.lblArticuloOrigenRuta.Location = New System.Drawing.Point(7, 10)
        Me.lblArticuloOrigenRuta.Name = "lblArticuloOrigenRuta"
        Me.lblArticuloOrigenRuta.Size = New System.Drawing.Size(90, 13)
        Me.lblArticuloOrigenRuta.TabIndex = 0
        Me.lblArticuloOrigenRuta.Text = "Artículo origen"
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.GridSustitucionComp)
        Me.UiTabPage1.Controls.Add(Me.pnlSusCompCab)
        Me.UiTabPage1.Key = "SustituirComponente"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(586, 361)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Sustituir Componente"
        '
        'GridSustitucionComp
        '
        Me.GridSustitucionComp.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridSustitucionComp.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridSustitucionComp_DesignTimeLayout.LayoutString = resources.GetString("GridSustitucionComp_DesignTimeLayout.LayoutString")
        Me.GridSustitucionComp.DesignTimeLayout = GridSustitucionComp_DesignTimeLayout
        Me.GridSustitucionComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSustitucionComp.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridSustitucionComp.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSustitucionComp.EntityName = ""
        Me.GridSustitucionComp.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridSustitucionComp.Location = New System.Drawing.Point(0, 61)
        Me.GridSustitucionComp.Name = "GridSustitucionComp"
        Me.GridSustitucionComp.PrimaryDataFields = ""
        Me.GridSustitucionComp.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Cabecera
        Me.GridSustitucionComp.RequeryManually = True
        Me.GridSustitucionComp.SecondaryDataFields = ""
        Me.GridSustitucionComp.Size = New System.Drawing.Size(586, 300)
        Me.GridSustitucionComp.TabIndex = 15
        Me.GridSustitucionComp.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSustitucionComp.UseCheck = True
        Me.GridSustitucionComp.ViewName = "vFrmMntoSustituirComponente"
        '
        'pnlSusCompCab
        '
        Me.pnlSusCompCab.Controls.Add(Me.ulblComponenteNuevo)
        Me.pnlSusCompCab.Controls.Add(Me.ulblComponenteAnterior)
        Me.pnlSusCompCab.Controls.Add(Me.advComponenteNuevo)
        Me.pnlSusCompCab.Controls.Add(Me.lblComponenteNuevo)
        Me.pnlSusCompCab.Controls.Add(Me.advComponenteAnterior)
        Me.pnlSusCompCab.Controls.Add(Me.lblComponenteAnterior)
        Me.pnlSusCompCab.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSusCompCab.Location = New System.Drawing.Point(0, 0)
        Me.pnlSusCompCab.Name = "pnlSusCompCab"
        Me.pnlSusCompCab.Size = New System.Drawing.Size(586, 61)
        Me.pnlSusCompCab.TabIndex = 10
        '
        'ulblComponenteNuevo
        '
        Me.ulblComponenteNuevo.Location = New System.Drawing.Point(241, 34)
        Me.ulblComponenteNuevo.Name = "ulblComponenteNuevo"
        Me.ulblComponenteNuevo.Size = New System.Drawing.Size(338, 23)
        Me.ulblComponenteNuevo.TabIndex = 11
        Me.ulblComponenteNuevo.UseMnemonic = False
        '
        'ulblComponenteAnterior
        '
        Me.ulblComponenteAnterior.Location = New System.Drawing.Point(241, 8)
        Me.ulblComponenteAnterior.Name = "ulblComponenteAnterior"
        Me.ulblComponenteAnterior.Size = New System.Drawing.Size(338, 23)
        Me.ulblComponenteAnterior.TabIndex = 10
        Me.ulblComponenteAnterior.UseMnemonic = False
        '
        'advComponenteNuevo
        '
        Me.advComponenteNuevo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ulblComponenteNuevo)})
        Me.advComponenteNuevo.DisabledBackColor = System.Drawing.Color.White
        Me.advComponenteNuevo.EntityName = "Articulo"
        Me.advComponenteNuevo.Location = New System.Drawing.Point(132, 34)
        Me.advComponenteNuevo.Name = "advComponenteNuevo"
        Me.advComponenteNuevo.SecondaryDataFields = "IDArticulo"
        Me.advComponenteNuevo.Size = New System.Drawing.Size(106, 23)
        Me.advComponenteNuevo.TabIndex = 9
        Me.advComponenteNuevo.ViewName = "tbMaestroArticulo"
        '
        'lblComponenteNuevo
        '
        Me.lblComponenteNuevo.Location = New System.Drawing.Point(4, 39)
        Me.lblComponenteNuevo.Name = "lblComponenteNuevo"
        Me.lblComponenteNuevo.Size = New System.Drawing.Size(120, 13)
        Me.lblComponenteNuevo.TabIndex = 8
        Me.lblComponenteNuevo.Text = "Componente Nuevo"
        '
        'advComponenteAnterior
        '
        Me.advComponenteAnterior.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ulblComponenteAnterior)})
        Me.advComponenteAnterior.DisabledBackColor = System.Drawing.Color.White
        Me.advComponenteAnterior.EntityName = "Articulo"
        Me.advComponenteAnterior.Location = New System.Drawing.Point(132, 8)
        Me.advComponenteAnterior.Name = "advComponenteAnterior"
        Me.advComponenteAnterior.SecondaryDataFields = "IDArticulo"
        Me.advComponenteAnterior.Size = New System.Drawing.Size(106, 23)
        Me.advComponenteAnterior.TabIndex = 7
        Me.advComponenteAnterior.ViewName = "tbMaestroArticulo"
        '
        'lblComponenteAnterior
        '
        Me.lblComponenteAnterior.Location = New System.Drawing.Point(4, 13)
        Me.lblComponenteAnterior.Name = "lblComponenteAnterior"
        Me.lblComponenteAnterior.Size = New System.Drawing.Size(130, 13)
        Me.lblComponenteAnterior.TabIndex = 6
        Me.lblComponenteAnterior.Text = "Componente Anterior"
        '
        'mnuAbrirComponente
        '
        Me.mnuAbrirComponente.Icon = CType(resources.GetObject("mnuAbrirComponente.Icon"), System.Drawing.Icon)
        Me.mnuAbrirComponente.Key = "mnuAbrirComponente"
        Me.mnuAbrirComponente.Name = "mnuAbrirComponente"
        Me.mnuAbrirComponente.Text = "Abrir componente"
        '
        'mnuAddEstructura
        '
        Me.mnuAddEstructura.Icon = CType(resources.GetObject("mnuAddEstructura.Icon"), System.Drawing.Icon)
        Me.mnuAddEstructura.Key = "mnuAddEstructura"
        Me.mnuAddEstructura.Name = "mnuAddEstructura"
        Me.mnuAddEstructura.Text = "Nueva estructura"
        '
        'mnuEstructuraPrincipal
        '
        Me.mnuEstructuraPrincipal.Icon = CType(resources.GetObject("mnuEstructuraPrincipal.Icon"), System.Drawing.Icon)
        Me.mnuEstructuraPrincipal.Key = "mnuEstructuraPrincipal"
        Me.mnuEstructuraPrincipal.Name = "mnuEstructuraPrincipal"
        Me.mnuEstructuraPrincipal.Text = "Establecer como principal"
        '
        'mnuBorrarEstructura
        '
        Me.mnuBorrarEstructura.Icon = CType(resources.GetObject("mnuBorrarEstructura.Icon"), System.Drawing.Icon)
        Me.mnuBorrarEstructura.Key = "mnuBorrarEstructura"
        Me.mnuBorrarEstructura.Name = "mnuBorrarEstructura"
        Me.mnuBorrarEstructura.Text = "Eliminar estructura"
        '
        'mnuEnviarCopiarEstructuras
        '
        Me.mnuEnviarCopiarEstructuras.Icon = CType(resources.GetObject("mnuEnviarCopiarEstructuras.Icon"), System.Drawing.Icon)
        Me.mnuEnviarCopiarEstructuras.Key = "mnuEnviarCopiarEstructuras"
        Me.mnuEnviarCopiarEstructuras.Name = "mnuEnviarCopiarEstructuras"
        Me.mnuEnviarCopiarEstructuras.Text = "Enviar a Copiar Estructuras"
        '
        'mnuEnviarImplosion
        '
        Me.mnuEnviarImplosion.Icon = CType(resources.GetObject("mnuEnviarImplosion.Icon"), System.Drawing.Icon)
        Me.mnuEnviarImplosion.Key = "mnuEnviarImplosion"
        Me.mnuEnviarImplosion.Name = "mnuEnviarImplosion"
        Me.mnuEnviarImplosion.Text = "Enviar a Implosión Artículo"
        '
        'mnuAddRuta
        '
        Me.mnuAddRuta.Icon = CType(resources.GetObject("mnuAddRuta.Icon"), System.Drawing.Icon)
        Me.mnuAddRuta.Key = "mnuAddRuta"
        Me.mnuAddRuta.Name = "mnuAddRuta"
        Me.mnuAddRuta.Text = "Nueva ruta"
        '
        'mnuRutaPrincipal
        '
        Me.mnuRutaPrincipal.Icon = CType(resources.GetObject("mnuRutaPrincipal.Icon"), System.Drawing.Icon)
        Me.mnuRutaPrincipal.Key = "mnuRutaPrincipal"
        Me.mnuRutaPrincipal.Name = "mnuRutaPrincipal"
        Me.mnuRutaPrincipal.Text = "Establecer como principal"
        '
        'mnuBorrarRuta
        '
        Me.mnuBorrarRuta.Icon = CType(resources.GetObject("mnuBorrarRuta.Icon"), System.Drawing.Icon)
        Me.mnuBorrarRuta.Key = "mnuBorrarRuta"
        Me.mnuBorrarRuta.Name = "mnuBorrarRuta"
        Me.mnuBorrarRuta.Text = "Eliminar ruta"
        '
        'MenuEstructuras
        '
        Me.MenuEstructuras.CommandManager = Me.UiCommandManager1
        Me.MenuEstructuras.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAbrirComponente1, Me.mnuSeparadorEstructura, Me.mnuAddEstructura1, Me.mnuEstructuraPrincipal1, Me.mnuBorrarEstructura1, Me.mnuSeparadorEstructura2, Me.mnuEnviarCopiarEstructuras1, Me.mnuEnviarImplosion1})
        Me.MenuEstructuras.Key = "MenuEstructuras"
        '
        'mnuAbrirComponente1
        '
        Me.mnuAbrirComponente1.Key = "mnuAbrirComponente"
        Me.mnuAbrirComponente1.Name = "mnuAbrirComponente1"
        '
        'mnuSeparadorEstructura
        '
        Me.mnuSeparadorEstructura.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.mnuSeparadorEstructura.Key = "mnuSeparadorEstructura"
        Me.mnuSeparadorEstructura.Name = "mnuSeparadorEstructura"
        '
        'mnuAddEstructura1
        '
        Me.mnuAddEstructura1.Key = "mnuAddEstructura"
        Me.mnuAddEstructura1.Name = "mnuAddEstructura1"
        '
        'mnuEstructuraPrincipal1
        '
        Me.mnuEstructuraPrincipal1.Key = "mnuEstructuraPrincipal"
        Me.mnuEstructuraPrincipal1.Name = "mnuEstructuraPrincipal1"
        '
        'mnuBorrarEstructura1
        '
        Me.mnuBorrarEstructura1.Key = "mnuBorrarEstructura"
        Me.mnuBorrarEstructura1.Name = "mnuBorrarEstructura1"
        '
        'mnuSeparadorEstructura2
        '
        Me.mnuSeparadorEstructura2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.mnuSeparadorEstructura2.Key = "mnuSeparadorEstructura2"
        Me.mnuSeparadorEstructura2.Name = "mnuSeparadorEstructura2"
        '
        'mnuEnviarCopiarEstructuras1
        '
        Me.mnuEnviarCopiarEstructuras1.Key = "mnuEnviarCopiarEstructuras"
        Me.mnuEnviarCopiarEstructuras1.Name = "mnuEnviarCopiarEstructuras1"
        '
        'mnuEnviarImplosion1
        '
        Me.mnuEnviarImplosion1.Key = "mnuEnviarImplosion"
        Me.mnuEnviarImplosion1.Name = "mnuEnviarImplosion1"
        '
        'MenuRutas
        '
        Me.MenuRutas.CommandManager = Me.UiCommandManager1
        Me.MenuRutas.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAddRuta1, Me.mnuRutaPrincipal1, Me.mnuBorrarRuta1})
        Me.MenuRutas.Key = "MenuRutas"
        '
        'mnuAddRuta1
        '
        Me.mnuAddRuta1.Key = "mnuAddRuta"
        Me.mnuAddRuta1.Name = "mnuAddRuta1"
        '
        'mnuRutaPrincipal1
        '
        Me.mnuRutaPrincipal1.Key = "mnuRutaPrincipal"
        Me.mnuRutaPrincipal1.Name = "mnuRutaPrincipal1"
        '
        'mnuBorrarRuta1
        '
        Me.mnuBorrarRuta1.Key = "mnuBorrarRuta"
        Me.mnuBorrarRuta1.Name = "mnuBorrarRuta1"
        '
        'MenuImplosion
        '
        Me.MenuImplosion.CommandManager = Me.UiCommandManager1
        Me.MenuImplosion.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAbrirComponente3})
        Me.MenuImplosion.Key = "MenuImplosion"
        '
        'mnuAbrirComponente3
        '
        Me.mnuAbrirComponente3.Key = "mnuAbrirComponente"
        Me.mnuAbrirComponente3.Name = "mnuAbrirComponente3"
        '
        'CheckAll
        '
        Me.CheckAll.ImageIndex = 10
        Me.CheckAll.Key = "CheckAll"
        Me.CheckAll.Name = "CheckAll"
        Me.CheckAll.Text = "CheckAll"
        Me.CheckAll.ToolTipText = "Marcar Todos"
        '
        'UncheckAll
        '
        Me.UncheckAll.ImageIndex = 11
        Me.UncheckAll.Key = "UncheckAll"
        Me.UncheckAll.Name = "UncheckAll"
        Me.UncheckAll.Text = "UncheckAll"
        Me.UncheckAll.ToolTipText = "Desmarcar Todos"
        '
        'CheckAll1
        '
        Me.CheckAll1.Key = "CheckAll"
        Me.CheckAll1.Name = "CheckAll1"
        '
        'UncheckAll1
        '
        Me.UncheckAll1.Key = "UncheckAll"
        Me.UncheckAll1.Name = "UncheckAll1"
        '
        'ulblArticuloOrigenEstructura
        '
        Me.ulblArticuloOrigenEstructura.Location = New System.Drawing.Point(213, 5)
        Me.ulblArticuloOrigenEstructura.Name = "ulblArticuloOrigenEstructura"
        Me.ulblArticuloOrigenEstructura.Size = New System.Drawing.Size(338, 23)
        Me.ulblArticuloOrigenEstructura.TabIndex = 11
        Me.ulblArticuloOrigenEstructura.UseMnemonic = False
        '
        'ulblArticuloOrigenImplosion
        '
        Me.ulblArticuloOrigenImplosion.Location = New System.Drawing.Point(213, 5)
        Me.ulblArticuloOrigenImplosion.Name = "ulblArticuloOrigenImplosion"
        Me.ulblArticuloOrigenImplosion.Size = New System.Drawing.Size(338, 23)
        Me.ulblArticuloOrigenImplosion.TabIndex = 12
        Me.ulblArticuloOrigenImplosion.UseMnemonic = False
        '
        'ulblArticuloOrigenRuta
        '
        Me.ulblArticuloOrigenRuta.Location = New System.Drawing.Point(212, 5)
        Me.ulblArticuloOrigenRuta.Name = "ulblArticuloOrigenRuta"
        Me.ulblArticuloOrigenRuta.Size = New System.Drawing.Size(338, 23)
        Me.ulblArticuloOrigenRuta.TabIndex = 13
        Me.ulblArticuloOrigenRuta.UseMnemonic = False
        '
        'MntoCopiaRutaEstructura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(937, 488)
        Me.EntityName = "Articulo"
        Me.Name = "MntoCopiaRutaEstructura"
        Me.NavigationFields = "IDArticulo"
        Me.Text = "Estructura de Artículos"
        Me.ViewName = "frmMntoCopiaRutaEstructura"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.pnlArboles.ResumeLayout(False)
        Me.pnlRutas.ResumeLayout(False)
        Me.pnlLblRutas.ResumeLayout(False)
        Me.pnlLblRutas.PerformLayout()
        Me.pnlEstructuras.ResumeLayout(False)
        Me.pnlLblEstructuras.ResumeLayout(False)
        Me.pnlLblEstructuras.PerformLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiTabPageDetalles.ResumeLayout(False)
        Me.pnlDetalleRutas.ResumeLayout(False)
        CType(Me.GridRutas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblDetalleRuta.ResumeLayout(False)
        Me.pnlLblDetalleRuta.PerformLayout()
        Me.pnlDetalleEstructura.ResumeLayout(False)
        CType(Me.GridEstructuras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLblDetalleEstructura.ResumeLayout(False)
        Me.pnlLblDetalleEstructura.PerformLayout()
        Me.UiTabPageCopiaEstructuras.ResumeLayout(False)
        Me.pnlCopiarEstructuraTop.ResumeLayout(False)
        Me.pnlCopiarEstructuraTop.PerformLayout()
        Me.UiTabPageImplosion.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.UiTabPageCopiarRutas.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.GridSustitucionComp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSusCompCab.ResumeLayout(False)
        Me.pnlSusCompCab.PerformLayout()
        CType(Me.MenuEstructuras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuRutas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuImplosion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
