Partial Class SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    'Descartar invalidaciones de formulario reemplazado para limpiar la lista de componentes.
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

    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Protected WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Public WithEvents ToolBar As Janus.Windows.UI.CommandBars.UICommandBar
    Public WithEvents MenuBar As Janus.Windows.UI.CommandBars.UICommandBar
    Public WithEvents GoFirst As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents GoPrevious As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents GoNext As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents GoLast As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents FindText As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Find As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents [Search] As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents LastUsed As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents NewRow As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Duplicate As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Delete As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Ok As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Cancel As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Requery As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Print As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ExecuteActions As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoFirst1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoPrevious1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoNext1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GoLast1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FindText1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Find1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Search1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents LastUsed1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents NewRow1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Duplicate1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Delete1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Ok1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Cancel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Requery1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Print1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExecuteActions1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExecuteActions2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiAdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiSearch As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiBasePanel As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiBasePanelContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents AdvancedSearchUtility1 As Cyrinex.Expertis.Engine.UI.AdvancedSearchUtility
    Public WithEvents MainPanel As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UiCommandCategory1 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory
        Dim UiCommandCategory2 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ToolBar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.MenuBar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.GoFirst1 = New Janus.Windows.UI.CommandBars.UICommand("GoFirst")
        Me.GoPrevious1 = New Janus.Windows.UI.CommandBars.UICommand("GoPrevious")
        Me.GoNext1 = New Janus.Windows.UI.CommandBars.UICommand("GoNext")
        Me.GoLast1 = New Janus.Windows.UI.CommandBars.UICommand("GoLast")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.FindText1 = New Janus.Windows.UI.CommandBars.UICommand("FindText")
        Me.Find1 = New Janus.Windows.UI.CommandBars.UICommand("Find")
        Me.Search1 = New Janus.Windows.UI.CommandBars.UICommand("Search")
        Me.LastUsed1 = New Janus.Windows.UI.CommandBars.UICommand("LastUsed")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.NewRow1 = New Janus.Windows.UI.CommandBars.UICommand("NewRow")
        Me.Duplicate1 = New Janus.Windows.UI.CommandBars.UICommand("Duplicate")
        Me.Delete1 = New Janus.Windows.UI.CommandBars.UICommand("Delete")
        Me.Ok1 = New Janus.Windows.UI.CommandBars.UICommand("Ok")
        Me.Cancel1 = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Requery1 = New Janus.Windows.UI.CommandBars.UICommand("Requery")
        Me.Print1 = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ExecuteActions1 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteActions")
        Me.ExecuteActions2 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteActions")
        Me.GoFirst = New Janus.Windows.UI.CommandBars.UICommand("GoFirst")
        Me.GoPrevious = New Janus.Windows.UI.CommandBars.UICommand("GoPrevious")
        Me.GoNext = New Janus.Windows.UI.CommandBars.UICommand("GoNext")
        Me.GoLast = New Janus.Windows.UI.CommandBars.UICommand("GoLast")
        Me.FindText = New Janus.Windows.UI.CommandBars.UICommand("FindText")
        Me.Find = New Janus.Windows.UI.CommandBars.UICommand("Find")
        Me.[Search] = New Janus.Windows.UI.CommandBars.UICommand("Search")
        Me.LastUsed = New Janus.Windows.UI.CommandBars.UICommand("LastUsed")
        Me.NewRow = New Janus.Windows.UI.CommandBars.UICommand("NewRow")
        Me.Duplicate = New Janus.Windows.UI.CommandBars.UICommand("Duplicate")
        Me.Delete = New Janus.Windows.UI.CommandBars.UICommand("Delete")
        Me.Ok = New Janus.Windows.UI.CommandBars.UICommand("Ok")
        Me.Cancel = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
        Me.Requery = New Janus.Windows.UI.CommandBars.UICommand("Requery")
        Me.Print = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.ExecuteActions = New Janus.Windows.UI.CommandBars.UICommand("ExecuteActions")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiAdditionalPanel = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiSearch = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiBasePanel = New Janus.Windows.UI.Dock.UIPanel
        Me.uiBasePanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.AdvancedSearchUtility1 = New Cyrinex.Expertis.Engine.UI.AdvancedSearchUtility
        Me.MainPanel = New System.Windows.Forms.Panel
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAdditionalPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiAdditionalPanel.SuspendLayout()
        CType(Me.uiSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSearch.SuspendLayout()
        CType(Me.uiBasePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBasePanel.SuspendLayout()
        Me.uiBasePanelContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        UiCommandCategory1.CategoryName = "Navegación"
        UiCommandCategory2.CategoryName = "Edición"
        Me.UiCommandManager1.Categories.AddRange(New Janus.Windows.UI.CommandBars.UICommandCategory() {UiCommandCategory1, UiCommandCategory2})
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar, Me.MenuBar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.GoFirst, Me.GoPrevious, Me.GoNext, Me.GoLast, Me.FindText, Me.Find, Me.[Search], Me.LastUsed, Me.NewRow, Me.Duplicate, Me.Delete, Me.Ok, Me.Cancel, Me.Requery, Me.Print, Me.ExecuteActions})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("3b0c2d4e-5a61-4f7e-9c82-1d6e4a7b9f30")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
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
        'ToolBar
        '
        Me.ToolBar.CommandManager = Me.UiCommandManager1
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.GoFirst1, Me.GoPrevious1, Me.GoNext1, Me.GoLast1, Me.Separator1, Me.FindText1, Me.Find1, Me.Search1, Me.LastUsed1, Me.Separator2, Me.NewRow1, Me.Duplicate1, Me.Delete1, Me.Ok1, Me.Cancel1, Me.Separator3, Me.Requery1, Me.Print1, Me.Separator4, Me.ExecuteActions1})
        Me.ToolBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.ToolBar.Key = "ToolBar"
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RowIndex = 0
        Me.ToolBar.Size = New System.Drawing.Size(600, 28)
        Me.ToolBar.Text = "ToolBar"
        '
        'GoFirst1
        '
        Me.GoFirst1.Key = "GoFirst"
        Me.GoFirst1.Name = "GoFirst1"
        '
        'GoPrevious1
        '
        Me.GoPrevious1.Key = "GoPrevious"
        Me.GoPrevious1.Name = "GoPrevious1"
        '
        'GoNext1
        '
        Me.GoNext1.Key = "GoNext"
        Me.GoNext1.Name = "GoNext1"
        '
        'GoLast1
        '
        Me.GoLast1.Key = "GoLast"
        Me.GoLast1.Name = "GoLast1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'FindText1
        '
        Me.FindText1.Key = "FindText"
        Me.FindText1.Name = "FindText1"
        '
        'Find1
        '
        Me.Find1.Key = "Find"
        Me.Find1.Name = "Find1"
        '
        'Search1
        '
        Me.Search1.Key = "Search"
        Me.Search1.Name = "Search1"
        '
        'LastUsed1
        '
        Me.LastUsed1.Key = "LastUsed"
        Me.LastUsed1.Name = "LastUsed1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'NewRow1
        '
        Me.NewRow1.Key = "NewRow"
        Me.NewRow1.Name = "NewRow1"
        '
        'Duplicate1
        '
        Me.Duplicate1.Key = "Duplicate"
        Me.Duplicate1.Name = "Duplicate1"
        '
        'Delete1
        '
        Me.Delete1.Key = "Delete"
        Me.Delete1.Name = "Delete1"
        '
        'Ok1
        '
        Me.Ok1.Key = "Ok"
        Me.Ok1.Name = "Ok1"
        '
        'Cancel1
        '
        Me.Cancel1.Key = "Cancel"
        Me.Cancel1.Name = "Cancel1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'Requery1
        '
        Me.Requery1.Key = "Requery"
        Me.Requery1.Name = "Requery1"
        '
        'Print1
        '
        Me.Print1.Key = "Print"
        Me.Print1.Name = "Print1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'ExecuteActions1
        '
        Me.ExecuteActions1.Key = "ExecuteActions"
        Me.ExecuteActions1.Name = "ExecuteActions1"
        '
        'ExecuteActions2
        '
        Me.ExecuteActions2.Key = "ExecuteActions"
        Me.ExecuteActions2.Name = "ExecuteActions2"
        '
        'MenuBar
        '
        Me.MenuBar.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.Menu
        Me.MenuBar.CommandManager = Me.UiCommandManager1
        Me.MenuBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ExecuteActions2})
        Me.MenuBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.MenuBar.Key = "MenuBar"
        Me.MenuBar.Location = New System.Drawing.Point(0, 28)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.RowIndex = 1
        Me.MenuBar.Size = New System.Drawing.Size(600, 26)
        Me.MenuBar.Text = "MenuBar"
        '
        'GoFirst
        '
        Me.GoFirst.CategoryName = "Navegación"
        Me.GoFirst.Key = "GoFirst"
        Me.GoFirst.Name = "GoFirst"
        Me.GoFirst.Text = "Primero"
        Me.GoFirst.ToolTipText = "Primer registro"
        '
        'GoPrevious
        '
        Me.GoPrevious.CategoryName = "Navegación"
        Me.GoPrevious.Key = "GoPrevious"
        Me.GoPrevious.Name = "GoPrevious"
        Me.GoPrevious.Text = "Anterior"
        Me.GoPrevious.ToolTipText = "Registro anterior"
        '
        'GoNext
        '
        Me.GoNext.CategoryName = "Navegación"
        Me.GoNext.Key = "GoNext"
        Me.GoNext.Name = "GoNext"
        Me.GoNext.Text = "Siguiente"
        Me.GoNext.ToolTipText = "Registro siguiente"
        '
        'GoLast
        '
        Me.GoLast.CategoryName = "Navegación"
        Me.GoLast.Key = "GoLast"
        Me.GoLast.Name = "GoLast"
        Me.GoLast.Text = "Último"
        Me.GoLast.ToolTipText = "Último registro"
        '
        'FindText
        '
        Me.FindText.CategoryName = "Edición"
        Me.FindText.CommandType = Janus.Windows.UI.CommandBars.CommandType.TextBoxCommand
        Me.FindText.ControlValue = ""
        Me.FindText.IsEditableControl = Janus.Windows.UI.InheritableBoolean.True
        Me.FindText.Key = "FindText"
        Me.FindText.Name = "FindText"
        Me.FindText.Text = "Buscar"
        Me.FindText.ToolTipText = "Buscar"
        '
        'Find
        '
        Me.Find.CategoryName = "Edición"
        Me.Find.Key = "Find"
        Me.Find.Name = "Find"
        Me.Find.Text = "Buscar registro"
        Me.Find.ToolTipText = "Buscar registro"
        '
        'Search
        '
        Me.[Search].CategoryName = "Edición"
        Me.[Search].Key = "Search"
        Me.[Search].Name = "Search"
        Me.[Search].Text = "Búsqueda avanzada"
        Me.[Search].ToolTipText = "Búsqueda avanzada (F2)"
        '
        'LastUsed
        '
        Me.LastUsed.CategoryName = "Edición"
        Me.LastUsed.Key = "LastUsed"
        Me.LastUsed.Name = "LastUsed"
        Me.LastUsed.Text = "Últimos usados"
        Me.LastUsed.ToolTipText = "Ir a últimos usados"
        '
        'NewRow
        '
        Me.NewRow.CategoryName = "Edición"
        Me.NewRow.Key = "NewRow"
        Me.NewRow.Name = "NewRow"
        Me.NewRow.Text = "Nuevo"
        Me.NewRow.ToolTipText = "Nuevo registro (F6)"
        '
        'Duplicate
        '
        Me.Duplicate.CategoryName = "Edición"
        Me.Duplicate.Key = "Duplicate"
        Me.Duplicate.Name = "Duplicate"
        Me.Duplicate.Text = "Duplicar"
        Me.Duplicate.ToolTipText = "Duplicar el registro"
        '
        'Delete
        '
        Me.Delete.CategoryName = "Edición"
        Me.Delete.Key = "Delete"
        Me.Delete.Name = "Delete"
        Me.Delete.Text = "Eliminar"
        Me.Delete.ToolTipText = "Eliminar el registro (F8)"
        '
        'Ok
        '
        Me.Ok.CategoryName = "Edición"
        Me.Ok.Key = "Ok"
        Me.Ok.Name = "Ok"
        Me.Ok.Text = "Aceptar los cambios"
        Me.Ok.ToolTipText = "Aceptar los cambios (F9)"
        '
        'Cancel
        '
        Me.Cancel.CategoryName = "Edición"
        Me.Cancel.Key = "Cancel"
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Text = "Cancelar los cambios"
        Me.Cancel.ToolTipText = "Cancelar los cambios (F10)"
        '
        'Requery
        '
        Me.Requery.CategoryName = "Edición"
        Me.Requery.Key = "Requery"
        Me.Requery.Name = "Requery"
        Me.Requery.Text = "Refrescar"
        Me.Requery.ToolTipText = "Refrescar (F5)"
        '
        'Print
        '
        Me.Print.CategoryName = "Edición"
        Me.Print.Key = "Print"
        Me.Print.Name = "Print"
        Me.Print.Text = "Imprimir"
        Me.Print.ToolTipText = "Imprimir"
        '
        'ExecuteActions
        '
        Me.ExecuteActions.CategoryName = "Edición"
        Me.ExecuteActions.Key = "ExecuteActions"
        Me.ExecuteActions.Name = "ExecuteActions"
        Me.ExecuteActions.Text = "Ejecutar Proceso"
        Me.ExecuteActions.ToolTipText = "Ejecutar Proceso"
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar, Me.MenuBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Controls.Add(Me.MenuBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(600, 54)
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.AllowPanelDrag = False
        Me.UiPanelManager1.AllowPanelDrop = False
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.None
        Me.UiPanelManager1.DefaultPanelSettings.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Dark
        Me.uiAdditionalPanel.Id = New System.Guid("8c3e1f52-7d04-4b6a-a2e9-5f1b0c7d3e61")
        Me.uiAdditionalPanel.StaticGroup = True
        Me.uiSearch.Id = New System.Guid("1e9a4c27-3b58-4d0f-8e16-72a5c9d0b4f3")
        Me.uiSearch.StaticGroup = True
        Me.uiBasePanel.Id = New System.Guid("5d27b8e4-0c93-4a1f-b6d5-e8f3a2c10947")
        Me.uiSearch.Panels.Add(Me.uiBasePanel)
        Me.uiAdditionalPanel.Panels.Add(Me.uiSearch)
        Me.UiPanelManager1.Panels.Add(Me.uiAdditionalPanel)
        'Design Time Panel Info:
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8c3e1f52-7d04-4b6a-a2e9-5f1b0c7d3e61"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, Janus.Windows.UI.Dock.PanelDockStyle.Right, True, New System.Drawing.Size(240, 340), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("1e9a4c27-3b58-4d0f-8e16-72a5c9d0b4f3"), New System.Guid("8c3e1f52-7d04-4b6a-a2e9-5f1b0c7d3e61"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("5d27b8e4-0c93-4a1f-b6d5-e8f3a2c10947"), New System.Guid("1e9a4c27-3b58-4d0f-8e16-72a5c9d0b4f3"), 275, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8c3e1f52-7d04-4b6a-a2e9-5f1b0c7d3e61"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(500, 500), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiAdditionalPanel
        '
        Me.uiAdditionalPanel.FloatingSize = New System.Drawing.Size(500, 500)
        Me.uiAdditionalPanel.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator
        Me.uiAdditionalPanel.Location = New System.Drawing.Point(357, 57)
        Me.uiAdditionalPanel.Name = "uiAdditionalPanel"
        Me.uiAdditionalPanel.SelectedPanel = Me.uiSearch
        Me.uiAdditionalPanel.Size = New System.Drawing.Size(240, 340)
        Me.uiAdditionalPanel.TabIndex = 4
        Me.uiAdditionalPanel.Text = "Panel 0"
        Me.uiAdditionalPanel.VisibleOutlookButtons = 0
        '
        'uiSearch
        '
        Me.uiSearch.Location = New System.Drawing.Point(4, 0)
        Me.uiSearch.Name = "uiSearch"
        Me.uiSearch.Size = New System.Drawing.Size(236, 302)
        Me.uiSearch.TabIndex = 4
        Me.uiSearch.Text = "Búsqueda Avanzada"
        '
        'uiBasePanel
        '
        Me.uiBasePanel.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiBasePanel.InnerContainer = Me.uiBasePanelContainer
        Me.uiBasePanel.Location = New System.Drawing.Point(0, 27)
        Me.uiBasePanel.Name = "uiBasePanel"
        Me.uiBasePanel.Size = New System.Drawing.Size(236, 275)
        Me.uiBasePanel.TabIndex = 4
        Me.uiBasePanel.Text = "Panel 0"
        '
        'uiBasePanelContainer
        '
        Me.uiBasePanelContainer.Controls.Add(Me.AdvancedSearchUtility1)
        Me.uiBasePanelContainer.Location = New System.Drawing.Point(1, 1)
        Me.uiBasePanelContainer.Name = "uiBasePanelContainer"
        Me.uiBasePanelContainer.Size = New System.Drawing.Size(234, 273)
        Me.uiBasePanelContainer.TabIndex = 0
        '
        'AdvancedSearchUtility1
        '
        Me.AdvancedSearchUtility1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedSearchUtility1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedSearchUtility1.Name = "AdvancedSearchUtility1"
        Me.AdvancedSearchUtility1.Size = New System.Drawing.Size(234, 273)
        Me.AdvancedSearchUtility1.TabIndex = 0
        '
        'MainPanel
        '
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 54)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(600, 346)
        Me.MainPanel.TabIndex = 2
        '
        'SimpleMnto
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.MainPanel)
        Me.Controls.Add(Me.uiAdditionalPanel)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "SimpleMnto"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAdditionalPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiAdditionalPanel.ResumeLayout(False)
        CType(Me.uiSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSearch.ResumeLayout(False)
        CType(Me.uiBasePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBasePanel.ResumeLayout(False)
        Me.uiBasePanelContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
