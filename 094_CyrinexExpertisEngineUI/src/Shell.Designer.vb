Partial Class Shell
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Shell))
        Dim UiCommandCategory1 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory()
        Dim UiCommandCategory2 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory()
        Dim UiCommandCategory3 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory()
        Dim UiCommandCategory4 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory()
        Dim UiCommandCategory5 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory()
        Dim UiStatusBarPanel1 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel2 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel3 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel4 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel5 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel6 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel7 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel8 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Dim UiStatusBarPanel9 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel()
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.MenuBar = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.mnuFile1 = New Janus.Windows.UI.CommandBars.UICommand("mnuFile")
        Me.mnuView1 = New Janus.Windows.UI.CommandBars.UICommand("mnuView")
        Me.mnuWindow1 = New Janus.Windows.UI.CommandBars.UICommand("mnuWindow")
        Me.mnuHelp1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHelp")
        Me.ToolBar = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.ViewMenuBar2 = New Janus.Windows.UI.CommandBars.UICommand("ViewMenuBar")
        Me.ViewButtonBar2 = New Janus.Windows.UI.CommandBars.UICommand("ViewButtonBar")
        Me.mnuSearch1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSearch")
        Me.mnuFile = New Janus.Windows.UI.CommandBars.UICommand("mnuFile")
        Me.mnuOpen1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpen")
        Me.mnuEnterprise1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEnterprise")
        Me.mnuJobs1 = New Janus.Windows.UI.CommandBars.UICommand("mnuJobs")
        Me.mnuSaveShellLayout2 = New Janus.Windows.UI.CommandBars.UICommand("mnuSaveShellLayout")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuNewUser1 = New Janus.Windows.UI.CommandBars.UICommand("mnuNewUser")
        Me.mnuNewPwd1 = New Janus.Windows.UI.CommandBars.UICommand("mnuNewPwd")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuExit1 = New Janus.Windows.UI.CommandBars.UICommand("mnuExit")
        Me.mnuExit = New Janus.Windows.UI.CommandBars.UICommand("mnuExit")
        Me.mnuView = New Janus.Windows.UI.CommandBars.UICommand("mnuView")
        Me.ViewMenuBar1 = New Janus.Windows.UI.CommandBars.UICommand("ViewMenuBar")
        Me.ViewButtonBar1 = New Janus.Windows.UI.CommandBars.UICommand("ViewButtonBar")
        Me.ViewButtonBar = New Janus.Windows.UI.CommandBars.UICommand("ViewButtonBar")
        Me.ViewMenuBar = New Janus.Windows.UI.CommandBars.UICommand("ViewMenuBar")
        Me.mnuWindow = New Janus.Windows.UI.CommandBars.UICommand("mnuWindow")
        Me.mnuViewProgramsBar1 = New Janus.Windows.UI.CommandBars.UICommand("mnuViewProgramsBar")
        Me.mnuCascade1 = New Janus.Windows.UI.CommandBars.UICommand("mnuCascade")
        Me.mnuHorizontally1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHorizontally")
        Me.mnuVertical1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVertical")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSetInitialProgram1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSetInitialProgram")
        Me.mnuEnterprise = New Janus.Windows.UI.CommandBars.UICommand("mnuEnterprise")
        Me.mnuJobs = New Janus.Windows.UI.CommandBars.UICommand("mnuJobs")
        Me.mnuJobsViewer1 = New Janus.Windows.UI.CommandBars.UICommand("mnuJobsViewer")
        Me.mnuJobsViewer = New Janus.Windows.UI.CommandBars.UICommand("mnuJobsViewer")
        Me.mnuCascade = New Janus.Windows.UI.CommandBars.UICommand("mnuCascade")
        Me.mnuHorizontally = New Janus.Windows.UI.CommandBars.UICommand("mnuHorizontally")
        Me.mnuVertical = New Janus.Windows.UI.CommandBars.UICommand("mnuVertical")
        Me.mnuSaveShellLayout = New Janus.Windows.UI.CommandBars.UICommand("mnuSaveShellLayout")
        Me.mnuSearch = New Janus.Windows.UI.CommandBars.UICommand("mnuSearch")
        Me.cmdAddToFavorite = New Janus.Windows.UI.CommandBars.UICommand("cmdAddToFavorite")
        Me.mnuHelp = New Janus.Windows.UI.CommandBars.UICommand("mnuHelp")
        Me.mnuTranslation1 = New Janus.Windows.UI.CommandBars.UICommand("mnuTranslation")
        Me.mnuAbout1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAbout")
        Me.mnuAbout = New Janus.Windows.UI.CommandBars.UICommand("mnuAbout")
        Me.mnuNewUser = New Janus.Windows.UI.CommandBars.UICommand("mnuNewUser")
        Me.mnuNewPwd = New Janus.Windows.UI.CommandBars.UICommand("mnuNewPwd")
        Me.cmdSetInitialProgram = New Janus.Windows.UI.CommandBars.UICommand("cmdSetInitialProgram")
        Me.mnuOpen = New Janus.Windows.UI.CommandBars.UICommand("mnuOpen")
        Me.mnuTranslation = New Janus.Windows.UI.CommandBars.UICommand("mnuTranslation")
        Me.mnuViewProgramsBar = New Janus.Windows.UI.CommandBars.UICommand("mnuViewProgramsBar")
        Me.ctmOutlookBar = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.mnuSaveShellLayout1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSaveShellLayout")
        Me.ctmFavorite = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.cmdAddToFavorite1 = New Janus.Windows.UI.CommandBars.UICommand("cmdAddToFavorite")
        Me.cmdSetInitialProgram2 = New Janus.Windows.UI.CommandBars.UICommand("cmdSetInitialProgram")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.UiStatusBar = New Janus.Windows.UI.StatusBar.UIStatusBar()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.MenuGroupPanel = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.MenuSearchPanel = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uipSearchDoc = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.Panel1 = New Panel()
        Me.DocSearch1 = New Cyrinex.Expertis.Engine.UI.DocSearch()
        Me.NewAlertToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.openFormsPanel = New Cyrinex.Expertis.Engine.UI.OpenFormsPanel()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmOutlookBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctmFavorite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuGroupPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuSearchPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuSearchPanel.SuspendLayout()
        CType(Me.uipSearchDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uipSearchDoc.SuspendLayout()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.AllowCustomize = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        UiCommandCategory1.CategoryName = "Archivos"
        UiCommandCategory2.CategoryName = "Edición"
        UiCommandCategory3.CategoryName = "Ver"
        UiCommandCategory4.CategoryName = "Ventanas"
        UiCommandCategory5.CategoryName = "Ayuda"
        Me.UiCommandManager1.Categories.AddRange(New Janus.Windows.UI.CommandBars.UICommandCategory() {UiCommandCategory1, UiCommandCategory2, UiCommandCategory3, UiCommandCategory4, UiCommandCategory5})
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.MenuBar, Me.ToolBar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuFile, Me.mnuExit, Me.mnuView, Me.ViewButtonBar, Me.ViewMenuBar, Me.mnuWindow, Me.mnuEnterprise, Me.mnuJobs, Me.mnuJobsViewer, Me.mnuCascade, Me.mnuHorizontally, Me.mnuVertical, Me.mnuSaveShellLayout, Me.mnuSearch, Me.cmdAddToFavorite, Me.mnuHelp, Me.mnuAbout, Me.mnuNewUser, Me.mnuNewPwd, Me.cmdSetInitialProgram, Me.mnuOpen, Me.mnuTranslation, Me.mnuViewProgramsBar})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctmOutlookBar, Me.ctmFavorite})
        Me.UiCommandManager1.Id = New System.Guid("5650093f-08ad-4e7a-9914-acbc0adc202c")
        Me.UiCommandManager1.KeepMergeSettings = False
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandManager1.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'MenuBar
        '
        Me.MenuBar.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.Menu
        Me.MenuBar.CommandManager = Me.UiCommandManager1
        Me.MenuBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuFile1, Me.mnuView1, Me.mnuWindow1, Me.mnuHelp1})
        Me.MenuBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.MenuBar.Key = "MenuBar"
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.RowIndex = 0
        Me.MenuBar.Size = New System.Drawing.Size(808, 26)
        Me.MenuBar.Text = "MenuBar"
        '
        'mnuFile1
        '
        Me.mnuFile1.Key = "mnuFile"
        Me.mnuFile1.Name = "mnuFile1"
        '
        'mnuView1
        '
        Me.mnuView1.Key = "mnuView"
        Me.mnuView1.Name = "mnuView1"
        '
        'mnuWindow1
        '
        Me.mnuWindow1.Key = "mnuWindow"
        Me.mnuWindow1.Name = "mnuWindow1"
        '
        'mnuHelp1
        '
        Me.mnuHelp1.Key = "mnuHelp"
        Me.mnuHelp1.Name = "mnuHelp1"
        '
        'ToolBar
        '
        Me.ToolBar.CommandManager = Me.UiCommandManager1
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ViewMenuBar2, Me.ViewButtonBar2, Me.mnuSearch1})
        Me.ToolBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.ToolBar.Key = "ToolBar"
        Me.ToolBar.Location = New System.Drawing.Point(0, 26)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RowIndex = 1
        Me.ToolBar.Size = New System.Drawing.Size(277, 28)
        Me.ToolBar.Text = "ToolBar"
        '
        'ViewMenuBar2
        '
        Me.ViewMenuBar2.Key = "ViewMenuBar"
        Me.ViewMenuBar2.Name = "ViewMenuBar2"
        '
        'ViewButtonBar2
        '
        Me.ViewButtonBar2.Key = "ViewButtonBar"
        Me.ViewButtonBar2.Name = "ViewButtonBar2"
        '
        'mnuSearch1
        '
        Me.mnuSearch1.Key = "mnuSearch"
        Me.mnuSearch1.Name = "mnuSearch1"
        '
        'mnuFile
        '
        Me.mnuFile.CategoryName = "Archivos"
        Me.mnuFile.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuOpen1, Me.mnuEnterprise1, Me.mnuJobs1, Me.mnuSaveShellLayout2, Me.Separator2, Me.mnuNewUser1, Me.mnuNewPwd1, Me.Separator3, Me.Separator1, Me.mnuExit1})
        Me.mnuFile.Key = "mnuFile"
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "Archivo"
        '
        'mnuOpen1
        '
        Me.mnuOpen1.Key = "mnuOpen"
        Me.mnuOpen1.Name = "mnuOpen1"
        '
        'mnuEnterprise1
        '
        Me.mnuEnterprise1.Key = "mnuEnterprise"
        Me.mnuEnterprise1.Name = "mnuEnterprise1"
        '
        'mnuJobs1
        '
        Me.mnuJobs1.Key = "mnuJobs"
        Me.mnuJobs1.Name = "mnuJobs1"
        '
        'mnuSaveShellLayout2
        '
        Me.mnuSaveShellLayout2.Key = "mnuSaveShellLayout"
        Me.mnuSaveShellLayout2.Name = "mnuSaveShellLayout2"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'mnuNewUser1
        '
        Me.mnuNewUser1.Key = "mnuNewUser"
        Me.mnuNewUser1.Name = "mnuNewUser1"
        '
        'mnuNewPwd1
        '
        Me.mnuNewPwd1.Key = "mnuNewPwd"
        Me.mnuNewPwd1.Name = "mnuNewPwd1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'mnuExit1
        '
        Me.mnuExit1.Key = "mnuExit"
        Me.mnuExit1.Name = "mnuExit1"
        '
        'mnuExit
        '
        Me.mnuExit.CategoryName = "Archivos"
        Me.mnuExit.Key = "mnuExit"
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Salir"
        Me.mnuExit.ToolTipText = "Salir"
        '
        'mnuView
        '
        Me.mnuView.CategoryName = "Ver"
        Me.mnuView.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ViewMenuBar1, Me.ViewButtonBar1})
        Me.mnuView.Key = "mnuView"
        Me.mnuView.MergeOrder = 1
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Text = "Ver"
        '
        'ViewMenuBar1
        '
        Me.ViewMenuBar1.Key = "ViewMenuBar"
        Me.ViewMenuBar1.Name = "ViewMenuBar1"
        '
        'ViewButtonBar1
        '
        Me.ViewButtonBar1.Key = "ViewButtonBar"
        Me.ViewButtonBar1.Name = "ViewButtonBar1"
        '
        'ViewButtonBar
        '
        Me.ViewButtonBar.CategoryName = "Ver"
        Me.ViewButtonBar.CommandType = CType(2, Janus.Windows.UI.CommandBars.CommandType)
        Me.ViewButtonBar.Key = "ViewButtonBar"
        Me.ViewButtonBar.Name = "ViewButtonBar"
        Me.ViewButtonBar.Text = "Ver barra de botones"
        Me.ViewButtonBar.ToolTipText = "Ver barra de botones"
        '
        'ViewMenuBar
        '
        Me.ViewMenuBar.CategoryName = "Ver"
        Me.ViewMenuBar.CommandType = CType(2, Janus.Windows.UI.CommandBars.CommandType)
        Me.ViewMenuBar.Key = "ViewMenuBar"
        Me.ViewMenuBar.Name = "ViewMenuBar"
        Me.ViewMenuBar.Text = "Ver barra de menú"
        Me.ViewMenuBar.ToolTipText = "Ver barra de menú"
        '
        'mnuWindow
        '
        Me.mnuWindow.CategoryName = "Ventanas"
        Me.mnuWindow.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuViewProgramsBar1, Me.mnuCascade1, Me.mnuHorizontally1, Me.mnuVertical1, Me.Separator4, Me.cmdSetInitialProgram1})
        Me.mnuWindow.CommandType = CType(4, Janus.Windows.UI.CommandBars.CommandType)
        Me.mnuWindow.Key = "mnuWindow"
        Me.mnuWindow.MdiList = Janus.Windows.UI.InheritableBoolean.[True]
        Me.mnuWindow.MergeOrder = 9
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Text = "Ventana"
        '
        'mnuViewProgramsBar1
        '
        Me.mnuViewProgramsBar1.Key = "mnuViewProgramsBar"
        Me.mnuViewProgramsBar1.Name = "mnuViewProgramsBar1"
        '
        'mnuCascade1
        '
        Me.mnuCascade1.Key = "mnuCascade"
        Me.mnuCascade1.Name = "mnuCascade1"
        '
        'mnuHorizontally1
        '
        Me.mnuHorizontally1.Key = "mnuHorizontally"
        Me.mnuHorizontally1.Name = "mnuHorizontally1"
        '
        'mnuVertical1
        '
        Me.mnuVertical1.Key = "mnuVertical"
        Me.mnuVertical1.Name = "mnuVertical1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'cmdSetInitialProgram1
        '
        Me.cmdSetInitialProgram1.Key = "cmdSetInitialProgram"
        Me.cmdSetInitialProgram1.Name = "cmdSetInitialProgram1"
        '
        'mnuEnterprise
        '
        Me.mnuEnterprise.Icon = CType(resources.GetObject("mnuEnterprise.Icon"), System.Drawing.Icon)
        Me.mnuEnterprise.Key = "mnuEnterprise"
        Me.mnuEnterprise.Name = "mnuEnterprise"
        Me.mnuEnterprise.Text = "Empresas"
        '
        'mnuJobs
        '
        Me.mnuJobs.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuJobsViewer1})
        Me.mnuJobs.Icon = CType(resources.GetObject("mnuJobs.Icon"), System.Drawing.Icon)
        Me.mnuJobs.Key = "mnuJobs"
        Me.mnuJobs.Name = "mnuJobs"
        Me.mnuJobs.Text = "Tareas"
        Me.mnuJobs.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'mnuJobsViewer1
        '
        Me.mnuJobsViewer1.Key = "mnuJobsViewer"
        Me.mnuJobsViewer1.Name = "mnuJobsViewer1"
        '
        'mnuJobsViewer
        '
        Me.mnuJobsViewer.Icon = CType(resources.GetObject("mnuJobsViewer.Icon"), System.Drawing.Icon)
        Me.mnuJobsViewer.Key = "mnuJobsViewer"
        Me.mnuJobsViewer.Name = "mnuJobsViewer"
        Me.mnuJobsViewer.Text = "Visualizador de Tareas"
        '
        'mnuCascade
        '
        Me.mnuCascade.Key = "mnuCascade"
        Me.mnuCascade.Name = "mnuCascade"
        Me.mnuCascade.Text = "Cascada"
        '
        'mnuHorizontally
        '
        Me.mnuHorizontally.Key = "mnuHorizontally"
        Me.mnuHorizontally.Name = "mnuHorizontally"
        Me.mnuHorizontally.Text = "Mosaico Horizontal"
        '
        'mnuVertical
        '
        Me.mnuVertical.Key = "mnuVertical"
        Me.mnuVertical.Name = "mnuVertical"
        Me.mnuVertical.Text = "Mosaico Vertical"
        '
        'mnuSaveShellLayout
        '
        Me.mnuSaveShellLayout.Key = "mnuSaveShellLayout"
        Me.mnuSaveShellLayout.Name = "mnuSaveShellLayout"
        Me.mnuSaveShellLayout.Text = "Guardar configuración Shell"
        '
        'mnuSearch
        '
        Me.mnuSearch.Key = "mnuSearch"
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Text = "Búsqueda"
        '
        'cmdAddToFavorite
        '
        Me.cmdAddToFavorite.Icon = CType(resources.GetObject("cmdAddToFavorite.Icon"), System.Drawing.Icon)
        Me.cmdAddToFavorite.Key = "cmdAddToFavorite"
        Me.cmdAddToFavorite.Name = "cmdAddToFavorite"
        Me.cmdAddToFavorite.Text = "Añadir a favoritos"
        '
        'mnuHelp
        '
        Me.mnuHelp.CategoryName = "Ayuda"
        Me.mnuHelp.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuTranslation1, Me.mnuAbout1})
        Me.mnuHelp.Key = "mnuHelp"
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&?"
        '
        'mnuTranslation1
        '
        Me.mnuTranslation1.Key = "mnuTranslation"
        Me.mnuTranslation1.Name = "mnuTranslation1"
        '
        'mnuAbout1
        '
        Me.mnuAbout1.Key = "mnuAbout"
        Me.mnuAbout1.Name = "mnuAbout1"
        '
        'mnuAbout
        '
        Me.mnuAbout.Key = "mnuAbout"
        Me.mnuAbout.Name = "mnuAbout"
        '
        'mnuNewUser
        '
        Me.mnuNewUser.Icon = CType(resources.GetObject("mnuNewUser.Icon"), System.Drawing.Icon)
        Me.mnuNewUser.Key = "mnuNewUser"
        Me.mnuNewUser.Name = "mnuNewUser"
        Me.mnuNewUser.Text = "Cambio de Usuario"
        Me.mnuNewUser.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'mnuNewPwd
        '
        Me.mnuNewPwd.Key = "mnuNewPwd"
        Me.mnuNewPwd.Name = "mnuNewPwd"
        Me.mnuNewPwd.Text = "Cambio de Contraseña"
        Me.mnuNewPwd.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'cmdSetInitialProgram
        '
        Me.cmdSetInitialProgram.Icon = CType(resources.GetObject("cmdSetInitialProgram.Icon"), System.Drawing.Icon)
        Me.cmdSetInitialProgram.Key = "cmdSetInitialProgram"
        Me.cmdSetInitialProgram.Name = "cmdSetInitialProgram"
        Me.cmdSetInitialProgram.Text = "Establecer programa de inicio"
        '
        'mnuOpen
        '
        Me.mnuOpen.Key = "mnuOpen"
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "Abrir"
        '
        'mnuTranslation
        '
        Me.mnuTranslation.Key = "mnuTranslation"
        Me.mnuTranslation.Name = "mnuTranslation"
        Me.mnuTranslation.Text = "Traducción"
        '
        'mnuViewProgramsBar
        '
        Me.mnuViewProgramsBar.CategoryName = "Ventanas"
        Me.mnuViewProgramsBar.CommandType = CType(2, Janus.Windows.UI.CommandBars.CommandType)
        Me.mnuViewProgramsBar.Key = "mnuViewProgramsBar"
        Me.mnuViewProgramsBar.Name = "mnuViewProgramsBar"
        Me.mnuViewProgramsBar.Text = "Ver barra de programas"
        '
        'ctmOutlookBar
        '
        Me.ctmOutlookBar.CommandManager = Me.UiCommandManager1
        Me.ctmOutlookBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuSaveShellLayout1})
        Me.ctmOutlookBar.Key = "ctmOutlookBar"
        '
        'mnuSaveShellLayout1
        '
        Me.mnuSaveShellLayout1.Key = "mnuSaveShellLayout"
        Me.mnuSaveShellLayout1.Name = "mnuSaveShellLayout1"
        '
        'ctmFavorite
        '
        Me.ctmFavorite.CommandManager = Me.UiCommandManager1
        Me.ctmFavorite.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdAddToFavorite1, Me.cmdSetInitialProgram2})
        Me.ctmFavorite.Key = "ctmFavorite"
        '
        'cmdAddToFavorite1
        '
        Me.cmdAddToFavorite1.Key = "cmdAddToFavorite"
        Me.cmdAddToFavorite1.Name = "cmdAddToFavorite1"
        '
        'cmdSetInitialProgram2
        '
        Me.cmdSetInitialProgram2.Key = "cmdSetInitialProgram"
        Me.cmdSetInitialProgram2.Name = "cmdSetInitialProgram2"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.MenuBar, Me.ToolBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.MenuBar)
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(808, 54)
        '
        'UiStatusBar
        '
        Me.UiStatusBar.Location = New System.Drawing.Point(0, 469)
        Me.UiStatusBar.Name = "UiStatusBar"
        UiStatusBarPanel1.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel1.Key = "pnlHost"
        UiStatusBarPanel1.ProgressBarValue = 0
        UiStatusBarPanel1.Width = 260
        UiStatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        UiStatusBarPanel2.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel2.Key = "pnlDataBaseIcon"
        UiStatusBarPanel2.ProgressBarValue = 0
        UiStatusBarPanel2.Width = 30
        UiStatusBarPanel3.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel3.Key = "pnlDataBase"
        UiStatusBarPanel3.ProgressBarValue = 0
        UiStatusBarPanel3.Width = 180
        UiStatusBarPanel4.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel4.Icon = CType(resources.GetObject("UiStatusBarPanel4.Icon"), System.Drawing.Icon)
        UiStatusBarPanel4.Key = "pnlRole"
        UiStatusBarPanel4.ProgressBarValue = 0
        UiStatusBarPanel4.Width = 180
        UiStatusBarPanel5.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel5.Icon = CType(resources.GetObject("UiStatusBarPanel5.Icon"), System.Drawing.Icon)
        UiStatusBarPanel5.Key = "pnlUser"
        UiStatusBarPanel5.ProgressBarValue = 0
        UiStatusBarPanel5.Width = 180
        UiStatusBarPanel6.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel6.Key = ""
        UiStatusBarPanel6.PanelType = CType(3, Janus.Windows.UI.StatusBar.StatusBarPanelType)
        UiStatusBarPanel6.ProgressBarValue = 0
        UiStatusBarPanel6.Width = 35
        UiStatusBarPanel7.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel7.Key = ""
        UiStatusBarPanel7.PanelType = CType(3, Janus.Windows.UI.StatusBar.StatusBarPanelType)
        UiStatusBarPanel7.ProgressBarValue = 0
        UiStatusBarPanel7.ToggleKeyValue = CType(0, Janus.Windows.UI.StatusBar.ToggleKeyValue)
        UiStatusBarPanel7.Width = 35
        UiStatusBarPanel8.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel8.Key = ""
        UiStatusBarPanel8.PanelType = CType(3, Janus.Windows.UI.StatusBar.StatusBarPanelType)
        UiStatusBarPanel8.ProgressBarValue = 0
        UiStatusBarPanel8.ToggleKeyValue = CType(2, Janus.Windows.UI.StatusBar.ToggleKeyValue)
        UiStatusBarPanel8.Width = 35
        UiStatusBarPanel9.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel9.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel9.Key = "pnlProgress"
        UiStatusBarPanel9.ProgressBarValue = 0
        UiStatusBarPanel9.Width = 10
        Me.UiStatusBar.Panels.AddRange(New Janus.Windows.UI.StatusBar.UIStatusBarPanel() {UiStatusBarPanel1, UiStatusBarPanel2, UiStatusBarPanel3, UiStatusBarPanel4, UiStatusBarPanel5, UiStatusBarPanel6, UiStatusBarPanel7, UiStatusBarPanel8, UiStatusBarPanel9})
        Me.UiStatusBar.PanelsBorderColor = System.Drawing.SystemColors.ControlDark
        Me.UiStatusBar.Size = New System.Drawing.Size(808, 24)
        Me.UiStatusBar.TabIndex = 21
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.UiPanelManager1.DefaultPanelSettings.CaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionStyle = CType(2, Janus.Windows.UI.Dock.PanelCaptionStyle)
        Me.UiPanelManager1.DefaultPanelSettings.CloseButtonVisible = False
        Me.UiPanelManager1.DefaultPanelSettings.ImageSize = New System.Drawing.Size(24, 24)
        Me.UiPanelManager1.DefaultPanelSettings.TabStateStyles.FormatStyle.FontBold = CType(2, Janus.Windows.UI.TriState)
        Me.MenuGroupPanel.Id = New System.Guid("3c9ceb9b-7559-400d-ae81-123aecfe9687")
        Me.MenuGroupPanel.StaticGroup = True
        Me.UiPanelManager1.Panels.Add(Me.MenuGroupPanel)
        Me.MenuSearchPanel.Id = New System.Guid("929024d6-b393-405d-afa0-5dfb30c6b8e1")
        Me.MenuSearchPanel.StaticGroup = True
        Me.uipSearchDoc.Id = New System.Guid("3758d339-12b5-4548-b6b1-e736d75f5f7e")
        Me.uipSearchDoc.StaticGroup = True
        Me.uiPanel0.Id = New System.Guid("4df80f82-1f82-4152-a65e-8fe32bd9d914")
        Me.uipSearchDoc.Panels.Add(Me.uiPanel0)
        Me.MenuSearchPanel.Panels.Add(Me.uipSearchDoc)
        Me.UiPanelManager1.Panels.Add(Me.MenuSearchPanel)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("3c9ceb9b-7559-400d-ae81-123aecfe9687"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, Janus.Windows.UI.Dock.PanelDockStyle.Left, True, New System.Drawing.Size(149, 409), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("929024d6-b393-405d-afa0-5dfb30c6b8e1"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, Janus.Windows.UI.Dock.PanelDockStyle.Right, True, New System.Drawing.Size(300, 409), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("3758d339-12b5-4548-b6b1-e736d75f5f7e"), New System.Guid("929024d6-b393-405d-afa0-5dfb30c6b8e1"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("4df80f82-1f82-4152-a65e-8fe32bd9d914"), New System.Guid("3758d339-12b5-4548-b6b1-e736d75f5f7e"), 315, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("3c9ceb9b-7559-400d-ae81-123aecfe9687"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("929024d6-b393-405d-afa0-5dfb30c6b8e1"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, True, New System.Drawing.Point(320, 274), New System.Drawing.Size(387, 383), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("3758d339-12b5-4548-b6b1-e736d75f5f7e"), New System.Guid("929024d6-b393-405d-afa0-5dfb30c6b8e1"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("4df80f82-1f82-4152-a65e-8fe32bd9d914"), New System.Guid("3758d339-12b5-4548-b6b1-e736d75f5f7e"), 100, False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'MenuGroupPanel
        '
        Me.MenuGroupPanel.ActiveCaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MenuGroupPanel.ActiveCaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.MenuGroupPanel.CaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.MenuGroupPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuGroupPanel.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator
        Me.MenuGroupPanel.InfoTextFormatStyle.FontBold = CType(2, Janus.Windows.UI.TriState)
        Me.MenuGroupPanel.Location = New System.Drawing.Point(3, 57)
        Me.MenuGroupPanel.Name = "MenuGroupPanel"
        Me.MenuGroupPanel.Size = New System.Drawing.Size(149, 409)
        Me.MenuGroupPanel.TabIndex = 4
        '
        'MenuSearchPanel
        '
        Me.MenuSearchPanel.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.MenuSearchPanel.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.MenuSearchPanel.FloatingLocation = New System.Drawing.Point(320, 274)
        Me.MenuSearchPanel.FloatingSize = New System.Drawing.Size(387, 383)
        Me.MenuSearchPanel.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator
        Me.MenuSearchPanel.Location = New System.Drawing.Point(505, 57)
        Me.MenuSearchPanel.Name = "MenuSearchPanel"
        Me.MenuSearchPanel.SelectedPanel = Me.uipSearchDoc
        Me.MenuSearchPanel.Size = New System.Drawing.Size(300, 409)
        Me.MenuSearchPanel.TabIndex = 4
        Me.MenuSearchPanel.VisibleOutlookButtons = 0
        '
        'uipSearchDoc
        '
        Me.uipSearchDoc.Location = New System.Drawing.Point(4, 0)
        Me.uipSearchDoc.Name = "uipSearchDoc"
        Me.uipSearchDoc.Size = New System.Drawing.Size(296, 371)
        Me.uipSearchDoc.TabIndex = 4
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(0, 31)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(296, 340)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.Panel1)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(294, 338)
        Me.uiPanel0Container.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DocSearch1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(294, 338)
        Me.Panel1.TabIndex = 0
        '
        'DocSearch1
        '
        Me.DocSearch1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DocSearch1.Location = New System.Drawing.Point(0, 0)
        Me.DocSearch1.Name = "DocSearch1"
        Me.DocSearch1.Size = New System.Drawing.Size(294, 338)
        Me.DocSearch1.TabIndex = 0
        '
        'NewAlertToolTip
        '
        Me.NewAlertToolTip.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        '
        'openFormsPanel
        '
        Me.openFormsPanel.AutoSize = True
        Me.openFormsPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.openFormsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.openFormsPanel.Enabled = False
        Me.openFormsPanel.Location = New System.Drawing.Point(0, 54)
        Me.openFormsPanel.Name = "openedFormsPanel"
        Me.openFormsPanel.Size = New System.Drawing.Size(808, 0)
        Me.openFormsPanel.TabIndex = 5
        '
        'Shell
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(808, 493)
        Me.Controls.Add(Me.MenuSearchPanel)
        Me.Controls.Add(Me.MenuGroupPanel)
        Me.Controls.Add(Me.openFormsPanel)
        Me.Controls.Add(Me.UiStatusBar)
        Me.Controls.Add(Me.TopRebar1)
        Me.IsMdiContainer = True
        Me.Name = "Shell"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmOutlookBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctmFavorite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuGroupPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuSearchPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuSearchPanel.ResumeLayout(False)
        CType(Me.uipSearchDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uipSearchDoc.ResumeLayout(False)
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents MenuBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents ToolBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents mnuFile As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExit As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExit1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuView As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ViewButtonBar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ViewButtonBar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ViewMenuBar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ViewMenuBar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ViewMenuBar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ViewButtonBar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuWindow As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEnterprise As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEnterprise1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiStatusBar As Janus.Windows.UI.StatusBar.UIStatusBar
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents MenuGroupPanel As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents mnuJobs As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuJobsViewer As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuJobsViewer1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuJobs1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCascade As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorizontally As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVertical As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCascade1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorizontally1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVertical1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctmOutlookBar As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuSaveShellLayout As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSaveShellLayout1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MenuSearchPanel As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uipSearchDoc As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents Panel1 As Panel
    Public WithEvents DocSearch1 As Cyrinex.Expertis.Engine.UI.DocSearch
    Friend WithEvents mnuSearch As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSearch1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdAddToFavorite As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctmFavorite As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents cmdAddToFavorite1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSaveShellLayout2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHelp As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAbout As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAbout1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuNewUser1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuNewUser As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuNewPwd1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuNewPwd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSetInitialProgram1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSetInitialProgram As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdSetInitialProgram2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFile1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuView1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuWindow1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHelp1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpen1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpen As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTranslation1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTranslation As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents openFormsPanel As OpenFormsPanel
    Friend WithEvents mnuViewProgramsBar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuViewProgramsBar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents NewAlertToolTip As System.Windows.Forms.ToolTip

#End Region

End Class
