<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UsrPanelPpalAuto
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel3 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel3Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents PGrid1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PGridFiltros3 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TabFiltros As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents PGridPropAbajo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PGridEntAbajo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblFwiIDTipoDocumento2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TabPageGenerales As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabPageEntidades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlEntidadesTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents docToPrint As System.Drawing.Printing.PrintDocument
    Public WithEvents GridEntidadesSearch As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents AdvIDTipoDocumento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDTipoDocumento3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ulDescTipoDocumento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescTipoDocumento3 As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblTipoDocumento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents VistaPrevia As System.Windows.Forms.WebBrowser
    Friend WithEvents txtDir As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSelDir As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbSubDir As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblEntidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BDir As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents cbEntidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim cbEntidad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.Image")
        Dim Grid_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim Grid_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim GridEntidadesSearch_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UsrPanelPpalAuto))
        Grid_DesignTimeLayout_Reference_1 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.HeaderImage")
        Grid_DesignTimeLayout_Reference_2 = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.Image")
        cbEntidad_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        GridEntidadesSearch_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.PGrid1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.uiPanel3 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel3Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.PGridFiltros3 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.TabFiltros = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.TabPageGenerales = New Janus.Windows.UI.Tab.UITabPage()
        Me.cbEntidad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.BDir = New Cyrinex.Expertis.Engine.UI.Button()
        Me.lblEntidad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbSubDir = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblSelDir = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDir = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.ulDescTipoDocumento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.lblTipoDocumento = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoDocumento = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.TabPageEntidades = New Janus.Windows.UI.Tab.UITabPage()
        Me.PGridEntAbajo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridEntidadesSearch = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.pnlEntidadesTop = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.lblFwiIDTipoDocumento2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDTipoDocumento3 = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ulDescTipoDocumento3 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.VistaPrevia = New System.Windows.Forms.WebBrowser()
        Me.PGridPropAbajo = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.docToPrint = New System.Drawing.Printing.PrintDocument()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        Me.PGrid1.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel3.SuspendLayout()
        Me.uiPanel3Container.SuspendLayout()
        Me.PGridFiltros3.suspendlayout()
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFiltros.SuspendLayout()
        Me.TabPageGenerales.SuspendLayout()
        CType(Me.cbEntidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageEntidades.SuspendLayout()
        Me.PGridEntAbajo.suspendlayout()
        CType(Me.GridEntidadesSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEntidadesTop.suspendlayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.uiPanel0.Id = New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070")
        Me.uiPanel0.StaticGroup = True
        Me.uiPanel1.Id = New System.Guid("9b305ce8-fc9c-4d9c-868d-b37eae39bf36")
        Me.uiPanel0.Panels.Add(Me.uiPanel1)
        Me.uiPanel3.Id = New System.Guid("08434026-37fd-4d96-8eb9-9317c5f7687e")
        Me.uiPanel0.Panels.Add(Me.uiPanel3)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(674, 450), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("9b305ce8-fc9c-4d9c-868d-b37eae39bf36"), New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), 302, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("08434026-37fd-4d96-8eb9-9317c5f7687e"), New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), 144, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("f2991916-a5fc-45ae-8097-ea01c1b80070"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("9b305ce8-fc9c-4d9c-868d-b37eae39bf36"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("12c73459-ac41-4b49-8d00-36d8a1ff8806"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("08434026-37fd-4d96-8eb9-9317c5f7687e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(674, 450)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel1
        '
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(674, 302)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.PGrid1)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(672, 300)
        Me.uiPanel1Container.TabIndex = 0
        '
        'PGrid1
        '
        Me.PGrid1.Controls.Add(Me.Grid)
        Me.PGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGrid1.Location = New System.Drawing.Point(0, 0)
        Me.PGrid1.Name = "PGrid1"
        Me.PGrid1.Size = New System.Drawing.Size(672, 300)
        Me.PGrid1.TabIndex = 0
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoDocumento", "DcmTipoDocumento", "IDTipoDocumento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoDocuemnto", "DescTipoDocumento"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IdTipoDocumento", "Tipo2")}), "tbDcmTipoDocumento")})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_1.Instance"), Object)
        Grid_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_2.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0, Grid_DesignTimeLayout_Reference_1, Grid_DesignTimeLayout_Reference_2})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.Grid.EntityName = Nothing
        Me.Grid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(672, 300)
        Me.Grid.TabIndex = 0
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.Standard
        Me.Grid.ViewName = Nothing
        '
        'uiPanel3
        '
        Me.uiPanel3.InnerContainer = Me.uiPanel3Container
        Me.uiPanel3.Location = New System.Drawing.Point(0, 306)
        Me.uiPanel3.Name = "uiPanel3"
        Me.uiPanel3.Size = New System.Drawing.Size(674, 144)
        Me.uiPanel3.TabIndex = 4
        Me.uiPanel3.Text = "Configuración"
        '
        'uiPanel3Container
        '
        Me.uiPanel3Container.Controls.Add(Me.PGridFiltros3)
        Me.uiPanel3Container.Location = New System.Drawing.Point(1, 23)
        Me.uiPanel3Container.Name = "uiPanel3Container"
        Me.uiPanel3Container.Size = New System.Drawing.Size(672, 120)
        Me.uiPanel3Container.TabIndex = 0
        '
        'PGridFiltros3
        '
        Me.PGridFiltros3.Controls.Add(Me.TabFiltros)
        Me.PGridFiltros3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGridFiltros3.Location = New System.Drawing.Point(0, 0)
        Me.PGridFiltros3.Name = "PGridFiltros3"
        Me.PGridFiltros3.Size = New System.Drawing.Size(672, 120)
        Me.PGridFiltros3.TabIndex = 0
        '
        'TabFiltros
        '
        Me.TabFiltros.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFiltros.Location = New System.Drawing.Point(0, 0)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Size = New System.Drawing.Size(672, 120)
        Me.TabFiltros.TabIndex = 4
        Me.TabFiltros.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageGenerales, Me.TabPageEntidades})
        Me.TabFiltros.UseThemes = True
        '
        'TabPageGenerales
        '
        Me.TabPageGenerales.Controls.Add(Me.cbEntidad)
        Me.TabPageGenerales.Controls.Add(Me.BDir)
        Me.TabPageGenerales.Controls.Add(Me.lblEntidad)
        Me.TabPageGenerales.Controls.Add(Me.cbSubDir)
        Me.TabPageGenerales.Controls.Add(Me.lblSelDir)
        Me.TabPageGenerales.Controls.Add(Me.txtDir)
        Me.TabPageGenerales.Controls.Add(Me.ulDescTipoDocumento)
        Me.TabPageGenerales.Controls.Add(Me.lblTipoDocumento)
        Me.TabPageGenerales.Controls.Add(Me.AdvIDTipoDocumento)
        Me.TabPageGenerales.Key = "Generales"
        Me.TabPageGenerales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageGenerales.Name = "TabPageGenerales"
        Me.TabPageGenerales.Size = New System.Drawing.Size(670, 98)
        Me.TabPageGenerales.TabStop = True
        Me.TabPageGenerales.Text = "Generales"
        '
        'cbEntidad
        '
        cbEntidad_DesignTimeLayout.LayoutString = resources.GetString("cbEntidad_DesignTimeLayout.LayoutString")
        Me.cbEntidad.DesignTimeLayout = cbEntidad_DesignTimeLayout
        Me.cbEntidad.DisabledBackColor = System.Drawing.Color.White
        Me.cbEntidad.DisplayMember = "Entidad"
        Me.cbEntidad.Location = New System.Drawing.Point(272, 48)
        Me.cbEntidad.Name = "cbEntidad"
        Me.cbEntidad.SelectedIndex = -1
        Me.cbEntidad.SelectedItem = Nothing
        Me.cbEntidad.Size = New System.Drawing.Size(232, 21)
        Me.cbEntidad.TabIndex = 110
        Me.cbEntidad.ValueMember = "Entidad"
        '
        'BDir
        '
        Me.BDir.Image = CType(resources.GetObject("BDir.Image"), System.Drawing.Image)
        Me.BDir.Location = New System.Drawing.Point(624, 8)
        Me.BDir.Name = "BDir"
        Me.BDir.Size = New System.Drawing.Size(24, 24)
        Me.BDir.TabIndex = 109
        '
        'lblEntidad
        '
        Me.lblEntidad.Location = New System.Drawing.Point(216, 48)
        Me.lblEntidad.Name = "lblEntidad"
        Me.lblEntidad.Size = New System.Drawing.Size(49, 13)
        Me.lblEntidad.TabIndex = 107
        Me.lblEntidad.Text = "Entidad"
        '
        'cbSubDir
        '
        Me.cbSubDir.Location = New System.Drawing.Point(16, 40)
        Me.cbSubDir.Name = "cbSubDir"
        Me.cbSubDir.Size = New System.Drawing.Size(168, 23)
        Me.cbSubDir.TabIndex = 105
        Me.cbSubDir.Text = "Incluir Subdirectorios"
        '
        'lblSelDir
        '
        Me.lblSelDir.Location = New System.Drawing.Point(13, 12)
        Me.lblSelDir.Name = "lblSelDir"
        Me.lblSelDir.Size = New System.Drawing.Size(133, 13)
        Me.lblSelDir.TabIndex = 104
        Me.lblSelDir.Text = "Seleccionar Directorio"
        '
        'txtDir
        '
        Me.txtDir.DisabledBackColor = System.Drawing.Color.White
        Me.txtDir.Location = New System.Drawing.Point(152, 8)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(464, 21)
        Me.txtDir.TabIndex = 103
        '
        'ulDescTipoDocumento
        '
        Me.ulDescTipoDocumento.Location = New System.Drawing.Point(368, 72)
        Me.ulDescTipoDocumento.Name = "ulDescTipoDocumento"
        Me.ulDescTipoDocumento.Size = New System.Drawing.Size(136, 21)
        Me.ulDescTipoDocumento.TabIndex = 102
        '
        'lblTipoDocumento
        '
        Me.lblTipoDocumento.Location = New System.Drawing.Point(96, 80)
        Me.lblTipoDocumento.Name = "lblTipoDocumento"
        Me.lblTipoDocumento.Size = New System.Drawing.Size(169, 13)
        Me.lblTipoDocumento.TabIndex = 100
        Me.lblTipoDocumento.Text = "Tipo Documento por defecto"
        '
        'AdvIDTipoDocumento
        '
        Me.AdvIDTipoDocumento.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoDocuemnto", Me.ulDescTipoDocumento)})
        Me.AdvIDTipoDocumento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoDocumento.EntityName = "DcmTipoDocumento"
        Me.AdvIDTipoDocumento.Location = New System.Drawing.Point(272, 72)
        Me.AdvIDTipoDocumento.Name = "AdvIDTipoDocumento"
        Me.AdvIDTipoDocumento.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDTipoDocumento.TabIndex = 9
        '
        'TabPageEntidades
        '
        Me.TabPageEntidades.Controls.Add(Me.PGridEntAbajo)
        Me.TabPageEntidades.Controls.Add(Me.pnlEntidadesTop)
        Me.TabPageEntidades.Key = "Entidades"
        Me.TabPageEntidades.Location = New System.Drawing.Point(1, 22)
        Me.TabPageEntidades.Name = "TabPageEntidades"
        Me.TabPageEntidades.Size = New System.Drawing.Size(670, 72)
        Me.TabPageEntidades.TabStop = True
        Me.TabPageEntidades.TabVisible = False
        Me.TabPageEntidades.Text = "Entidades"
        '
        'PGridEntAbajo
        '
        Me.PGridEntAbajo.Controls.Add(Me.GridEntidadesSearch)
        Me.PGridEntAbajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGridEntAbajo.Location = New System.Drawing.Point(0, 32)
        Me.PGridEntAbajo.Name = "PGridEntAbajo"
        Me.PGridEntAbajo.Size = New System.Drawing.Size(670, 40)
        Me.PGridEntAbajo.TabIndex = 1
        '
        'GridEntidadesSearch
        '
        Me.GridEntidadesSearch.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEntidadesSearch_DesignTimeLayout.LayoutString = resources.GetString("GridEntidadesSearch_DesignTimeLayout.LayoutString")
        Me.GridEntidadesSearch.DesignTimeLayout = GridEntidadesSearch_DesignTimeLayout
        Me.GridEntidadesSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEntidadesSearch.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        Me.GridEntidadesSearch.EntityName = "DcmDocumentoEntidad"
        Me.GridEntidadesSearch.Location = New System.Drawing.Point(0, 0)
        Me.GridEntidadesSearch.Name = "GridEntidadesSearch"
        Me.GridEntidadesSearch.PrimaryDataFields = "IdDocumento"
        Me.GridEntidadesSearch.SecondaryDataFields = "IdDocumento"
        Me.GridEntidadesSearch.Size = New System.Drawing.Size(670, 40)
        Me.GridEntidadesSearch.TabIndex = 34
        Me.GridEntidadesSearch.UpdateMode = Janus.Windows.GridEX.UpdateMode.Standard
        Me.GridEntidadesSearch.ViewName = ""
        '
        'pnlEntidadesTop
        '
        Me.pnlEntidadesTop.Controls.Add(Me.lblFwiIDTipoDocumento2)
        Me.pnlEntidadesTop.Controls.Add(Me.AdvIDTipoDocumento3)
        Me.pnlEntidadesTop.Controls.Add(Me.ulDescTipoDocumento3)
        Me.pnlEntidadesTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEntidadesTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlEntidadesTop.Name = "pnlEntidadesTop"
        Me.pnlEntidadesTop.Size = New System.Drawing.Size(670, 32)
        Me.pnlEntidadesTop.TabIndex = 0
        '
        'lblFwiIDTipoDocumento2
        '
        Me.lblFwiIDTipoDocumento2.Location = New System.Drawing.Point(8, 6)
        Me.lblFwiIDTipoDocumento2.Name = "lblFwiIDTipoDocumento2"
        Me.lblFwiIDTipoDocumento2.Size = New System.Drawing.Size(100, 13)
        Me.lblFwiIDTipoDocumento2.TabIndex = 37
        Me.lblFwiIDTipoDocumento2.Text = "Tipo Documento"
        '
        'AdvIDTipoDocumento3
        '
        Me.AdvIDTipoDocumento3.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescTipoDocuemnto", Me.ulDescTipoDocumento3)})
        Me.AdvIDTipoDocumento3.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoDocumento3.EntityName = "DcmTipoDocumento"
        Me.AdvIDTipoDocumento3.Location = New System.Drawing.Point(112, 6)
        Me.AdvIDTipoDocumento3.Name = "AdvIDTipoDocumento3"
        Me.AdvIDTipoDocumento3.PrimaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento3.SecondaryDataFields = "IdTipoDocumento"
        Me.AdvIDTipoDocumento3.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDTipoDocumento3.TabIndex = 36
        '
        'ulDescTipoDocumento3
        '
        Me.ulDescTipoDocumento3.Location = New System.Drawing.Point(206, 6)
        Me.ulDescTipoDocumento3.Name = "ulDescTipoDocumento3"
        Me.ulDescTipoDocumento3.Size = New System.Drawing.Size(352, 21)
        Me.ulDescTipoDocumento3.TabIndex = 38
        '
        'VistaPrevia
        '
        Me.VistaPrevia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VistaPrevia.Location = New System.Drawing.Point(0, 0)
        Me.VistaPrevia.Name = "VistaPrevia"
        Me.VistaPrevia.Size = New System.Drawing.Size(670, 98)
        Me.VistaPrevia.TabIndex = 1
        '
        'PGridPropAbajo
        '
        Me.PGridPropAbajo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PGridPropAbajo.Location = New System.Drawing.Point(0, 0)
        Me.PGridPropAbajo.Name = "PGridPropAbajo"
        Me.PGridPropAbajo.Size = New System.Drawing.Size(670, 122)
        Me.PGridPropAbajo.TabIndex = 1
        '
        'UsrPanelPpalAuto
        '
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "UsrPanelPpalAuto"
        Me.Size = New System.Drawing.Size(680, 456)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        Me.PGrid1.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel3.ResumeLayout(False)
        Me.uiPanel3Container.ResumeLayout(False)
        Me.PGridFiltros3.ResumeLayout(False)
        CType(Me.TabFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFiltros.ResumeLayout(False)
        Me.TabPageGenerales.ResumeLayout(False)
        Me.TabPageGenerales.PerformLayout()
        CType(Me.cbEntidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageEntidades.ResumeLayout(False)
        Me.PGridEntAbajo.ResumeLayout(False)
        CType(Me.GridEntidadesSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEntidadesTop.ResumeLayout(False)
        Me.pnlEntidadesTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
