Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel

Partial Public Class MntoPrevisionCTF
    Inherits SimpleMnto

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPrevisionCTF))
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
        Dim JanusLayoutReference2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim JanusLayoutReference3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim JanusLayoutReference4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.ButtonImage")
        Dim JanusLayoutReference5 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column8.ButtonImage")
        Dim JanusLayoutReference6 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column10.ButtonImage")
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ChkPlanMaestro = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.CmbTipoPrevision = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoPrevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDPrevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDPrevision = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.FwiDescPrevision = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiFechaPrevision = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaPrevision = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.frmCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ULblDescFormatoEnvase = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvFormatoEnvase = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescSubFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescZona = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblcfwiCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.FilterExec = New Janus.Windows.UI.CommandBars.UICommand("FilterExec")
        Me.FilterDel = New Janus.Windows.UI.CommandBars.UICommand("FilterDel")
        Me.FilterExec1 = New Janus.Windows.UI.CommandBars.UICommand("FilterExec")
        Me.FilterDel1 = New Janus.Windows.UI.CommandBars.UICommand("FilterDel")
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PicCabecera.SuspendLayout()
        CType(Me.CmbTipoPrevision, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmCriterios.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Icon = CType(resources.GetObject("Duplicate.Icon"), System.Drawing.Icon)
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator8, Me.FilterExec1, Me.FilterDel1})
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.FilterExec, Me.FilterDel})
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
        '
        'Ok
        '
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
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
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Controls.Add(Me.frmCriterios)
        Me.MainPanel.Size = New System.Drawing.Size(688, 476)
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.ChkPlanMaestro)
        Me.PicCabecera.Controls.Add(Me.CmbTipoPrevision)
        Me.PicCabecera.Controls.Add(Me.LblTipoPrevision)
        Me.PicCabecera.Controls.Add(Me.lblFwiIDPrevision)
        Me.PicCabecera.Controls.Add(Me.FwiIDPrevision)
        Me.PicCabecera.Controls.Add(Me.FwiDescPrevision)
        Me.PicCabecera.Controls.Add(Me.lblFwiFechaPrevision)
        Me.PicCabecera.Controls.Add(Me.FwiFechaPrevision)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 64)
        Me.PicCabecera.TabIndex = 6
        '
        'ChkPlanMaestro
        '
        Me.ChkPlanMaestro.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkPlanMaestro, New System.Windows.Forms.Binding("BindableValue", Me, "PlanMaestro", True))
        Me.ChkPlanMaestro.Location = New System.Drawing.Point(261, 32)
        Me.ChkPlanMaestro.Name = "ChkPlanMaestro"
        Me.ChkPlanMaestro.Size = New System.Drawing.Size(64, 23)
        Me.ChkPlanMaestro.TabIndex = 9
        Me.ChkPlanMaestro.Text = "P.M.P."
        Me.ChkPlanMaestro.Visible = False
        '
        'CmbTipoPrevision
        '
        Me.TryDataBinding(Me.CmbTipoPrevision, New System.Windows.Forms.Binding("Value", Me, "TipoPrevision", True))
        GridEXLayout5.LayoutString = resources.GetString("CmbTipoPrevision_DesignTimeLayout.LayoutString")
        Me.CmbTipoPrevision.DesignTimeLayout = GridEXLayout5
        Me.CmbTipoPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoPrevision.DisplayMember = "Text"
        Me.CmbTipoPrevision.Enabled = False
        Me.CmbTipoPrevision.Location = New System.Drawing.Point(480, 32)
        Me.CmbTipoPrevision.Name = "CmbTipoPrevision"
        Me.CmbTipoPrevision.SelectedIndex = -1
        Me.CmbTipoPrevision.SelectedItem = Nothing
        Me.CmbTipoPrevision.Size = New System.Drawing.Size(200, 21)
        Me.CmbTipoPrevision.TabIndex = 8
        Me.CmbTipoPrevision.ValueMember = "Value"
        '
        'LblTipoPrevision
        '
        Me.LblTipoPrevision.Location = New System.Drawing.Point(376, 32)
        Me.LblTipoPrevision.Name = "LblTipoPrevision"
        Me.LblTipoPrevision.Size = New System.Drawing.Size(105, 13)
        Me.LblTipoPrevision.TabIndex = 7
        Me.LblTipoPrevision.Text = "Tipo de Previsión"
        Me.LblTipoPrevision.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFwiIDPrevision
        '
        Me.lblFwiIDPrevision.Location = New System.Drawing.Point(6, 8)
        Me.lblFwiIDPrevision.Name = "lblFwiIDPrevision"
        Me.lblFwiIDPrevision.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDPrevision.TabIndex = 4
        Me.lblFwiIDPrevision.Text = "Previsión"
        '
        'FwiIDPrevision
        '
        Me.TryDataBinding(Me.FwiIDPrevision, New System.Windows.Forms.Binding("Text", Me, "IDPrevision", True))
        Me.FwiIDPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDPrevision.Location = New System.Drawing.Point(157, 6)
        Me.FwiIDPrevision.MaxLength = 10
        Me.FwiIDPrevision.Name = "FwiIDPrevision"
        Me.FwiIDPrevision.Size = New System.Drawing.Size(98, 23)
        Me.FwiIDPrevision.TabIndex = 0
        '
        'FwiDescPrevision
        '
        Me.TryDataBinding(Me.FwiDescPrevision, New System.Windows.Forms.Binding("Text", Me, "DescPrevision", True))
        Me.FwiDescPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescPrevision.Location = New System.Drawing.Point(261, 6)
        Me.FwiDescPrevision.Name = "FwiDescPrevision"
        Me.FwiDescPrevision.Size = New System.Drawing.Size(419, 21)
        Me.FwiDescPrevision.TabIndex = 1
        '
        'lblFwiFechaPrevision
        '
        Me.lblFwiFechaPrevision.Location = New System.Drawing.Point(6, 34)
        Me.lblFwiFechaPrevision.Name = "lblFwiFechaPrevision"
        Me.lblFwiFechaPrevision.Size = New System.Drawing.Size(122, 13)
        Me.lblFwiFechaPrevision.TabIndex = 5
        Me.lblFwiFechaPrevision.Text = "Fecha Alta Previsión"
        '
        'FwiFechaPrevision
        '
        Me.TryDataBinding(Me.FwiFechaPrevision, New System.Windows.Forms.Binding("BindableValue", Me, "FechaPrevision", True))
        Me.FwiFechaPrevision.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaPrevision.Location = New System.Drawing.Point(157, 32)
        Me.FwiFechaPrevision.Name = "FwiFechaPrevision"
        Me.FwiFechaPrevision.Size = New System.Drawing.Size(98, 21)
        Me.FwiFechaPrevision.TabIndex = 2
        '
        'frmCriterios
        '
        Me.frmCriterios.Controls.Add(Me.ULblDescFormatoEnvase)
        Me.frmCriterios.Controls.Add(Me.AdvFormatoEnvase)
        Me.frmCriterios.Controls.Add(Me.LblFormato)
        Me.frmCriterios.Controls.Add(Me.ULblDescSubFamilia)
        Me.frmCriterios.Controls.Add(Me.fwiIDSubFamilia)
        Me.frmCriterios.Controls.Add(Me.LblSubFamilia)
        Me.frmCriterios.Controls.Add(Me.ULblDescZona)
        Me.frmCriterios.Controls.Add(Me.fwiIDZona)
        Me.frmCriterios.Controls.Add(Me.LblZona)
        Me.frmCriterios.Controls.Add(Me.ULblDescArticulo)
        Me.frmCriterios.Controls.Add(Me.fwiIDArticulo)
        Me.frmCriterios.Controls.Add(Me.LblArticulo)
        Me.frmCriterios.Controls.Add(Me.lblcfwiFamilia)
        Me.frmCriterios.Controls.Add(Me.lblcfwiCliente)
        Me.frmCriterios.Controls.Add(Me.lblCliente)
        Me.frmCriterios.Controls.Add(Me.lblcfwiTipo)
        Me.frmCriterios.Controls.Add(Me.fwiCliente)
        Me.frmCriterios.Controls.Add(Me.fwiFamilia)
        Me.frmCriterios.Controls.Add(Me.lblFamilia)
        Me.frmCriterios.Controls.Add(Me.fwiTipo)
        Me.frmCriterios.Controls.Add(Me.lblTipo)
        Me.frmCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.frmCriterios.Location = New System.Drawing.Point(0, 354)
        Me.frmCriterios.Name = "frmCriterios"
        Me.frmCriterios.Size = New System.Drawing.Size(688, 122)
        Me.frmCriterios.TabIndex = 6
        Me.frmCriterios.TabStop = False
        Me.frmCriterios.Text = "Criterios"
        '
        'ULblDescFormatoEnvase
        '
        Me.ULblDescFormatoEnvase.Location = New System.Drawing.Point(552, 88)
        Me.ULblDescFormatoEnvase.Name = "ULblDescFormatoEnvase"
        Me.ULblDescFormatoEnvase.Size = New System.Drawing.Size(128, 23)
        Me.ULblDescFormatoEnvase.TabIndex = 96
        '
        'AdvFormatoEnvase
        '
        Me.AdvFormatoEnvase.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFormatoEnvase", Me.ULblDescFormatoEnvase)})
        Me.AdvFormatoEnvase.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFormatoEnvase.EntityName = "BdgFormatoEnvase"
        Me.AdvFormatoEnvase.Location = New System.Drawing.Point(472, 88)
        Me.AdvFormatoEnvase.Name = "AdvFormatoEnvase"
        Me.AdvFormatoEnvase.PrimaryDataFields = "IDFormatoEnvase"
        Me.AdvFormatoEnvase.SecondaryDataFields = "IDFormatoEnvase"
        Me.AdvFormatoEnvase.Size = New System.Drawing.Size(72, 23)
        Me.AdvFormatoEnvase.TabIndex = 93
        '
        'LblFormato
        '
        Me.LblFormato.Location = New System.Drawing.Point(400, 88)
        Me.LblFormato.Name = "LblFormato"
        Me.LblFormato.Size = New System.Drawing.Size(54, 13)
        Me.LblFormato.TabIndex = 94
        Me.LblFormato.Text = "Formato"
        Me.LblFormato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescSubFamilia
        '
        Me.ULblDescSubFamilia.Location = New System.Drawing.Point(552, 64)
        Me.ULblDescSubFamilia.Name = "ULblDescSubFamilia"
        Me.ULblDescSubFamilia.Size = New System.Drawing.Size(128, 23)
        Me.ULblDescSubFamilia.TabIndex = 93
        '
        'fwiIDSubFamilia
        '
        Me.fwiIDSubFamilia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubFamilia", Me.ULblDescSubFamilia)})
        Me.fwiIDSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDSubFamilia.EntityName = "Subfamilia"
        Me.fwiIDSubFamilia.Location = New System.Drawing.Point(472, 64)
        Me.fwiIDSubFamilia.Name = "fwiIDSubFamilia"
        Me.fwiIDSubFamilia.PrimaryDataFields = "IDSubFamilia"
        Me.fwiIDSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.fwiIDSubFamilia.Size = New System.Drawing.Size(72, 23)
        Me.fwiIDSubFamilia.TabIndex = 92
        Me.fwiIDSubFamilia.ViewName = "tbMaestroSubfamilia"
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(400, 64)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(64, 13)
        Me.LblSubFamilia.TabIndex = 91
        Me.LblSubFamilia.Text = "Sub. Fam."
        Me.LblSubFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescZona
        '
        Me.ULblDescZona.Location = New System.Drawing.Point(176, 64)
        Me.ULblDescZona.Name = "ULblDescZona"
        Me.ULblDescZona.Size = New System.Drawing.Size(208, 23)
        Me.ULblDescZona.TabIndex = 90
        '
        'fwiIDZona
        '
        Me.fwiIDZona.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescZona", Me.ULblDescZona)})
        Me.fwiIDZona.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDZona.EntityName = "Zona"
        Me.fwiIDZona.Location = New System.Drawing.Point(64, 64)
        Me.fwiIDZona.Name = "fwiIDZona"
        Me.fwiIDZona.PrimaryDataFields = "IDZona"
        Me.fwiIDZona.SecondaryDataFields = "IDZona"
        Me.fwiIDZona.Size = New System.Drawing.Size(104, 23)
        Me.fwiIDZona.TabIndex = 89
        Me.fwiIDZona.ViewName = "tbMaestroZona"
        '
        'LblZona
        '
        Me.LblZona.Location = New System.Drawing.Point(8, 64)
        Me.LblZona.Name = "LblZona"
        Me.LblZona.Size = New System.Drawing.Size(36, 13)
        Me.LblZona.TabIndex = 88
        Me.LblZona.Text = "Zona"
        Me.LblZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescArticulo
        '
        Me.ULblDescArticulo.Location = New System.Drawing.Point(176, 40)
        Me.ULblDescArticulo.Name = "ULblDescArticulo"
        Me.ULblDescArticulo.Size = New System.Drawing.Size(208, 23)
        Me.ULblDescArticulo.TabIndex = 87
        '
        'fwiIDArticulo
        '
        Me.fwiIDArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.ULblDescArticulo)})
        Me.fwiIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDArticulo.EntityName = "Articulo"
        Me.fwiIDArticulo.Location = New System.Drawing.Point(64, 40)
        Me.fwiIDArticulo.Name = "fwiIDArticulo"
        Me.fwiIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiIDArticulo.Size = New System.Drawing.Size(104, 23)
        Me.fwiIDArticulo.TabIndex = 86
        Me.fwiIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 40)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 85
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcfwiFamilia
        '
        Me.lblcfwiFamilia.Location = New System.Drawing.Point(552, 40)
        Me.lblcfwiFamilia.Name = "lblcfwiFamilia"
        Me.lblcfwiFamilia.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiFamilia.TabIndex = 80
        '
        'lblcfwiCliente
        '
        Me.lblcfwiCliente.Location = New System.Drawing.Point(173, 16)
        Me.lblcfwiCliente.Name = "lblcfwiCliente"
        Me.lblcfwiCliente.Size = New System.Drawing.Size(211, 21)
        Me.lblcfwiCliente.TabIndex = 83
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(8, 20)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 82
        Me.lblCliente.Text = "Cliente"
        Me.lblCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblcfwiTipo
        '
        Me.lblcfwiTipo.Location = New System.Drawing.Point(552, 16)
        Me.lblcfwiTipo.Name = "lblcfwiTipo"
        Me.lblcfwiTipo.Size = New System.Drawing.Size(128, 21)
        Me.lblcfwiTipo.TabIndex = 79
        '
        'fwiCliente
        '
        Me.fwiCliente.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescCliente", Me.lblcfwiCliente)})
        Me.fwiCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiCliente.EntityName = "Cliente"
        Me.fwiCliente.Location = New System.Drawing.Point(64, 16)
        Me.fwiCliente.Name = "fwiCliente"
        Me.fwiCliente.PrimaryDataFields = "IDCliente"
        Me.fwiCliente.SecondaryDataFields = "IDCliente"
        Me.fwiCliente.Size = New System.Drawing.Size(104, 23)
        Me.fwiCliente.TabIndex = 3
        Me.fwiCliente.ViewName = "tbMaestroCliente"
        '
        'fwiFamilia
        '
        Me.fwiFamilia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFamilia", Me.lblcfwiFamilia)})
        Me.fwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFamilia.EntityName = "Familia"
        Me.fwiFamilia.Location = New System.Drawing.Point(472, 40)
        Me.fwiFamilia.Name = "fwiFamilia"
        Me.fwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.fwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.fwiFamilia.Size = New System.Drawing.Size(72, 23)
        Me.fwiFamilia.TabIndex = 5
        Me.fwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(400, 40)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 78
        Me.lblFamilia.Text = "Familia"
        Me.lblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fwiTipo
        '
        Me.fwiTipo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipo", Me.lblcfwiTipo)})
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(472, 16)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(72, 23)
        Me.fwiTipo.TabIndex = 4
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(400, 16)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 77
        Me.lblTipo.Text = "Tipo"
        Me.lblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCliente", "DescCliente")}), "tbMaestroCliente"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDZona", "Zona", "IDZona", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescZona", "DescZona")}), "tbMaestroZona"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipo", "TipoArticulo", "IDTipo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipo", "DescTipo")}), "tbMaestroTipoArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFamilia", "Familia", "IDFamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFamilia", "DescFamilia")}), "tbMaestroFamilia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSubfamilia", "Subfamilia", "IDSubfamilia", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescSubfamilia", "DescSubfamilia")}), "tbMaestroSubfamilia"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormatoEnvase", "BdgFormatoEnvase", "IDFormatoEnvase", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFormatoEnvase", "DescFormatoEnvase")}))})
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        JanusLayoutReference1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        JanusLayoutReference2.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_1.Instance"), Object)
        JanusLayoutReference3.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_2.Instance"), Object)
        JanusLayoutReference4.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_3.Instance"), Object)
        JanusLayoutReference5.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_4.Instance"), Object)
        JanusLayoutReference6.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_5.Instance"), Object)
        GridEXLayout6.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1, JanusLayoutReference2, JanusLayoutReference3, JanusLayoutReference4, JanusLayoutReference5, JanusLayoutReference6})
        GridEXLayout6.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout6
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.Grid.EntityName = Nothing
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 64)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.RelationMode = Cyrinex.Expertis.Engine.RelationMode.Indirect
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(688, 290)
        Me.Grid.TabIndex = 6
        Me.Grid.ViewName = "frmMntoPrevisionLineasCTF"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'FilterExec
        '
        Me.FilterExec.Icon = CType(resources.GetObject("FilterExec.Icon"), System.Drawing.Icon)
        Me.FilterExec.Image = CType(resources.GetObject("FilterExec.Image"), System.Drawing.Image)
        Me.FilterExec.Key = "FilterExec"
        Me.FilterExec.Name = "FilterExec"
        '
        'FilterDel
        '
        Me.FilterDel.Icon = CType(resources.GetObject("FilterDel.Icon"), System.Drawing.Icon)
        Me.FilterDel.Key = "FilterDel"
        Me.FilterDel.Name = "FilterDel"
        '
        'FilterExec1
        '
        Me.FilterExec1.Key = "FilterExec"
        Me.FilterExec1.Name = "FilterExec1"
        '
        'FilterDel1
        '
        Me.FilterDel1.Key = "FilterDel"
        Me.FilterDel1.Name = "FilterDel1"
        '
        'MntoPrevisionCTF
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 549)
        Me.EntityName = "PrevisionCabecera"
        Me.Name = "MntoPrevisionCTF"
        Me.NavigationFields = "IDPrevision"
        Me.ViewName = "tbPrevisionCabecera"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.CmbTipoPrevision, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmCriterios.ResumeLayout(False)
        Me.frmCriterios.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
