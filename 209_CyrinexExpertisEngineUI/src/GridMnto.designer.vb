Partial Class GridMnto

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

	'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms. 
	'No lo modifique con el editor de código.
	Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
	Friend WithEvents Search1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Print1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Export1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Excel1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ExcelFormat1 As Janus.Windows.UI.CommandBars.UICommand
	Protected WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
	Public WithEvents Toolbar As Janus.Windows.UI.CommandBars.UICommandBar
	Public WithEvents MenuBar As Janus.Windows.UI.CommandBars.UICommandBar
	Public WithEvents [Search] As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents Print As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents Export As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Ok1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Cancel1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents XML As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Excel As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ExcelFormat As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents CSV As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents ExecuteActions As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents ExecuteActions1 As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Requery1 As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents Requery As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents FindText1 As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents FindText As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents Find1 As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents Find As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents Ok As Janus.Windows.UI.CommandBars.UICommand
	Public WithEvents Cancel As Janus.Windows.UI.CommandBars.UICommand
	Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
	Friend WithEvents uiMainPanelGrid As Janus.Windows.UI.Dock.UIPanelGroup
	Friend WithEvents pnMainPanelGrid As Janus.Windows.UI.Dock.UIPanel
	Friend WithEvents pnMainPanelGridContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
   Public WithEvents MainPanel As System.Windows.Forms.Panel
   Public WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid
	Friend WithEvents uiAdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup
	Friend WithEvents uiSearch As Janus.Windows.UI.Dock.UIPanelGroup
	Friend WithEvents uiBasePanel As Janus.Windows.UI.Dock.UIPanel
	Friend WithEvents uiBasePanelContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
	Friend WithEvents AdvancedSearchUtility1 As Cyrinex.Expertis.Engine.UI.AdvancedSearchUtility

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim UiCommandCategory1 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory
		Dim UiCommandCategory2 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory
		Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
		Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
		Me.Toolbar = New Janus.Windows.UI.CommandBars.UICommandBar
		Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.FindText1 = New Janus.Windows.UI.CommandBars.UICommand("FindText")
		Me.Find1 = New Janus.Windows.UI.CommandBars.UICommand("Find")
		Me.Search1 = New Janus.Windows.UI.CommandBars.UICommand("Search")
		Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.Requery1 = New Janus.Windows.UI.CommandBars.UICommand("Requery")
		Me.Print1 = New Janus.Windows.UI.CommandBars.UICommand("Print")
		Me.Export1 = New Janus.Windows.UI.CommandBars.UICommand("Export")
		Me.Ok1 = New Janus.Windows.UI.CommandBars.UICommand("Ok")
		Me.Cancel1 = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
		Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.ExecuteActions1 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteActions")
		Me.MenuBar = New Janus.Windows.UI.CommandBars.UICommandBar
		Me.FindText = New Janus.Windows.UI.CommandBars.UICommand("FindText")
		Me.Find = New Janus.Windows.UI.CommandBars.UICommand("Find")
		Me.[Search] = New Janus.Windows.UI.CommandBars.UICommand("Search")
		Me.Requery = New Janus.Windows.UI.CommandBars.UICommand("Requery")
		Me.Print = New Janus.Windows.UI.CommandBars.UICommand("Print")
		Me.Export = New Janus.Windows.UI.CommandBars.UICommand("Export")
		Me.Excel1 = New Janus.Windows.UI.CommandBars.UICommand("Excel")
		Me.ExcelFormat1 = New Janus.Windows.UI.CommandBars.UICommand("ExcelFormat")
		Me.XML = New Janus.Windows.UI.CommandBars.UICommand("XML")
		Me.Excel = New Janus.Windows.UI.CommandBars.UICommand("Excel")
		Me.ExcelFormat = New Janus.Windows.UI.CommandBars.UICommand("ExcelFormat")
		Me.CSV = New Janus.Windows.UI.CommandBars.UICommand("CSV")
		Me.Ok = New Janus.Windows.UI.CommandBars.UICommand("Ok")
		Me.Cancel = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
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
		Me.uiMainPanelGrid = New Janus.Windows.UI.Dock.UIPanelGroup
		Me.pnMainPanelGrid = New Janus.Windows.UI.Dock.UIPanel
		Me.pnMainPanelGridContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
		Me.MainPanel = New System.Windows.Forms.Panel
		Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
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
		CType(Me.uiMainPanelGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.uiMainPanelGrid.SuspendLayout()
		CType(Me.pnMainPanelGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnMainPanelGrid.SuspendLayout()
		Me.pnMainPanelGridContainer.SuspendLayout()
		Me.MainPanel.SuspendLayout()
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'UiCommandManager1
		'
		Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
		UiCommandCategory1.CategoryName = "Edición"
		UiCommandCategory2.CategoryName = "Exportar"
		Me.UiCommandManager1.Categories.AddRange(New Janus.Windows.UI.CommandBars.UICommandCategory() {UiCommandCategory1, UiCommandCategory2})
		Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar, Me.MenuBar})
		Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.FindText, Me.Find, Me.[Search], Me.Requery, Me.Print, Me.Export, Me.XML, Me.Excel, Me.ExcelFormat, Me.CSV, Me.Ok, Me.Cancel, Me.ExecuteActions})
		Me.UiCommandManager1.ContainerControl = Me
		Me.UiCommandManager1.Id = New System.Guid("55d56506-e097-4cee-bb25-dbd80d695843")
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
		'Toolbar
		'
		Me.Toolbar.CommandManager = Me.UiCommandManager1
		Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator3, Me.FindText1, Me.Find1, Me.Search1, Me.Separator1, Me.Requery1, Me.Print1, Me.Export1, Me.Ok1, Me.Cancel1, Me.Separator4, Me.ExecuteActions1})
		Me.Toolbar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
		Me.Toolbar.Key = "Toolbar"
		Me.Toolbar.Location = New System.Drawing.Point(0, 0)
		Me.Toolbar.Name = "Toolbar"
		Me.Toolbar.RowIndex = 0
		Me.Toolbar.Size = New System.Drawing.Size(544, 28)
		Me.Toolbar.Text = "Toolbar"
		'
		'Separator3
		'
		Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator3.Key = "Separator"
		Me.Separator3.Name = "Separator3"
		'
		'FindText1
		'
		Me.FindText1.ControlValue = ""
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
		'Separator1
		'
		Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator1.Key = "Separator"
		Me.Separator1.Name = "Separator1"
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
		'Export1
		'
		Me.Export1.Key = "Export"
		Me.Export1.Name = "Export1"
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
		'MenuBar
		'
		Me.MenuBar.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.Menu
		Me.MenuBar.CommandManager = Me.UiCommandManager1
		Me.MenuBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
		Me.MenuBar.Key = "MenuBar"
		Me.MenuBar.Location = New System.Drawing.Point(0, 28)
		Me.MenuBar.Name = "MenuBar"
		Me.MenuBar.RowIndex = 1
		Me.MenuBar.Size = New System.Drawing.Size(544, 26)
		Me.MenuBar.Text = "MenuBar"
		'
		'FindText
		'
		Me.FindText.CategoryName = "Edición"
		Me.FindText.CommandType = Janus.Windows.UI.CommandBars.CommandType.TextBoxCommand
		Me.FindText.ControlValue = ""
		Me.FindText.IsEditableControl = Janus.Windows.UI.InheritableBoolean.True
		Me.FindText.Key = "FindText"
		Me.FindText.Name = "FindText"
		Me.FindText.Text = "Últimos usados"
		'
		'Find
		'
		Me.Find.CategoryName = "Edición"
		Me.Find.Key = "Find"
		Me.Find.Name = "Find"
		Me.Find.Text = "Ir a últimos usados"
		Me.Find.ToolTipText = "Ir a últimos usados"
		'
		'Search
		'
		Me.[Search].CategoryName = "Edición"
		Me.[Search].Key = "Search"
		Me.[Search].Name = "Search"
		Me.[Search].Text = "Búsqueda avanzada"
		Me.[Search].ToolTipText = "Búsqueda avanzada (F2)"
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
		'Export
		'
		Me.Export.CategoryName = "Edición"
		Me.Export.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Excel1, Me.ExcelFormat1})
		Me.Export.Key = "Export"
		Me.Export.Name = "Export"
		Me.Export.Text = "Exportar datos"
		Me.Export.ToolTipText = "Exportar datos"
		'
		'Excel1
		'
		Me.Excel1.Key = "Excel"
		Me.Excel1.Name = "Excel1"
		'
		'ExcelFormat1
		'
		Me.ExcelFormat1.Key = "ExcelFormat"
		Me.ExcelFormat1.Name = "ExcelFormat1"
		'
		'XML
		'
		Me.XML.CategoryName = "Exportar"
		Me.XML.Key = "XML"
		Me.XML.Name = "XML"
		Me.XML.Text = "A XML ..."
		'
		'Excel
		'
		Me.Excel.CategoryName = "Exportar"
		Me.Excel.Key = "Excel"
		Me.Excel.Name = "Excel"
		Me.Excel.Text = "A Excel sin formato..."
		'
		'ExcelFormat
		'
		Me.ExcelFormat.CategoryName = "Exportar"
		Me.ExcelFormat.Key = "ExcelFormat"
		Me.ExcelFormat.Name = "ExcelFormat"
		Me.ExcelFormat.Text = "A Excel con formato..."
		'
		'CSV
		'
		Me.CSV.CategoryName = "Exportar"
		Me.CSV.Key = "CSV"
		Me.CSV.Name = "CSV"
		Me.CSV.Text = "A CSV..."
		'
		'Ok
		'
		Me.Ok.CategoryName = "Edición"
		Me.Ok.Key = "Ok"
		Me.Ok.Name = "Ok"
		Me.Ok.Text = "Aceptar los cambios"
		Me.Ok.ToolTipText = "Aceptar los cambios"
		'
		'Cancel
		'
		Me.Cancel.CategoryName = "Edición"
		Me.Cancel.Key = "Cancel"
		Me.Cancel.Name = "Cancel"
		Me.Cancel.Text = "Cancelar los cambios"
		Me.Cancel.ToolTipText = "Cancelar los cambios"
		'
		'ExecuteActions
		'
		Me.ExecuteActions.Key = "ExecuteActions"
		Me.ExecuteActions.Name = "ExecuteActions"
		Me.ExecuteActions.Text = "Ejecutar Proceso"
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
		Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar, Me.MenuBar})
		Me.TopRebar1.CommandManager = Me.UiCommandManager1
		Me.TopRebar1.Controls.Add(Me.Toolbar)
		Me.TopRebar1.Controls.Add(Me.MenuBar)
		Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
		Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
		Me.TopRebar1.Name = "TopRebar1"
		Me.TopRebar1.Size = New System.Drawing.Size(544, 54)
		'
		'UiPanelManager1
		'
		Me.UiPanelManager1.AllowPanelDrag = False
		Me.UiPanelManager1.AllowPanelDrop = False
		Me.UiPanelManager1.ContainerControl = Me
		Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
		Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.ForeColor = System.Drawing.Color.White
		Me.UiPanelManager1.DefaultPanelSettings.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.None
		Me.UiPanelManager1.DefaultPanelSettings.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Dark
		Me.UiPanelManager1.DefaultPanelSettings.ImageSize = New System.Drawing.Size(20, 20)
		Me.uiAdditionalPanel.Id = New System.Guid("47e7f9cb-e4e5-4d33-9e30-23f74cf7c949")
		Me.uiAdditionalPanel.StaticGroup = True
		Me.uiSearch.Id = New System.Guid("4f35c4b6-600b-44d6-bd85-be54a9eb6608")
		Me.uiSearch.StaticGroup = True
		Me.uiBasePanel.Id = New System.Guid("61174639-fc40-46b4-b09f-c37618e7588e")
		Me.uiSearch.Panels.Add(Me.uiBasePanel)
		Me.uiAdditionalPanel.Panels.Add(Me.uiSearch)
		Me.UiPanelManager1.Panels.Add(Me.uiAdditionalPanel)
		Me.uiMainPanelGrid.Id = New System.Guid("e5f4d97b-aec2-4d42-8b28-fff20a0ebcf0")
		Me.uiMainPanelGrid.StaticGroup = True
		Me.pnMainPanelGrid.Id = New System.Guid("edc77026-8380-4ed1-ae44-49928a1ab3b9")
		Me.uiMainPanelGrid.Panels.Add(Me.pnMainPanelGrid)
		Me.UiPanelManager1.Panels.Add(Me.uiMainPanelGrid)
		'
		'Design Time Panel Info:
		'
		Me.UiPanelManager1.BeginPanelInfo()
		Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e5f4d97b-aec2-4d42-8b28-fff20a0ebcf0"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(298, 281), True)
		Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("edc77026-8380-4ed1-ae44-49928a1ab3b9"), New System.Guid("e5f4d97b-aec2-4d42-8b28-fff20a0ebcf0"), 275, True)
		Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("47e7f9cb-e4e5-4d33-9e30-23f74cf7c949"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, Janus.Windows.UI.Dock.PanelDockStyle.Right, True, New System.Drawing.Size(240, 281), True)
		Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("4f35c4b6-600b-44d6-bd85-be54a9eb6608"), New System.Guid("47e7f9cb-e4e5-4d33-9e30-23f74cf7c949"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, -1, True)
		Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("61174639-fc40-46b4-b09f-c37618e7588e"), New System.Guid("4f35c4b6-600b-44d6-bd85-be54a9eb6608"), 205, True)
		Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e5f4d97b-aec2-4d42-8b28-fff20a0ebcf0"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
		Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("edc77026-8380-4ed1-ae44-49928a1ab3b9"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
		Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("47e7f9cb-e4e5-4d33-9e30-23f74cf7c949"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(500, 500), False)
		Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("4f35c4b6-600b-44d6-bd85-be54a9eb6608"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
		Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("61174639-fc40-46b4-b09f-c37618e7588e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
		Me.UiPanelManager1.EndPanelInfo()
		'
		'uiAdditionalPanel
		'
		Me.uiAdditionalPanel.FloatingSize = New System.Drawing.Size(500, 500)
		Me.uiAdditionalPanel.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator
		Me.uiAdditionalPanel.Location = New System.Drawing.Point(301, 57)
		Me.uiAdditionalPanel.Name = "uiAdditionalPanel"
		Me.uiAdditionalPanel.SelectedPanel = Me.uiSearch
		Me.uiAdditionalPanel.Size = New System.Drawing.Size(240, 281)
		Me.uiAdditionalPanel.TabIndex = 4
		Me.uiAdditionalPanel.Text = "Panel 0"
		Me.uiAdditionalPanel.VisibleOutlookButtons = 0
		'
		'uiSearch
		'
		Me.uiSearch.Location = New System.Drawing.Point(4, 0)
		Me.uiSearch.Name = "uiSearch"
		Me.uiSearch.Size = New System.Drawing.Size(236, 243)
		Me.uiSearch.TabIndex = 4
		Me.uiSearch.Text = "Búsqueda Avanzada"
		'
		'uiBasePanel
		'
		Me.uiBasePanel.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
		Me.uiBasePanel.InnerContainer = Me.uiBasePanelContainer
		Me.uiBasePanel.Location = New System.Drawing.Point(0, 27)
		Me.uiBasePanel.Name = "uiBasePanel"
		Me.uiBasePanel.Size = New System.Drawing.Size(236, 216)
		Me.uiBasePanel.TabIndex = 4
		Me.uiBasePanel.Text = "Panel 0"
		'
		'uiBasePanelContainer
		'
		Me.uiBasePanelContainer.Controls.Add(Me.AdvancedSearchUtility1)
		Me.uiBasePanelContainer.Location = New System.Drawing.Point(1, 1)
		Me.uiBasePanelContainer.Name = "uiBasePanelContainer"
		Me.uiBasePanelContainer.Size = New System.Drawing.Size(234, 214)
		Me.uiBasePanelContainer.TabIndex = 0
		'
		'AdvancedSearchUtility1
		'
		Me.AdvancedSearchUtility1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.AdvancedSearchUtility1.Location = New System.Drawing.Point(0, 0)
		Me.AdvancedSearchUtility1.Name = "AdvancedSearchUtility1"
		Me.AdvancedSearchUtility1.Size = New System.Drawing.Size(234, 214)
		Me.AdvancedSearchUtility1.TabIndex = 0
		'
		'uiMainPanelGrid
		'
		Me.uiMainPanelGrid.ActiveCaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
		Me.uiMainPanelGrid.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.False
		Me.uiMainPanelGrid.CaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
		Me.uiMainPanelGrid.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.False
		Me.uiMainPanelGrid.Location = New System.Drawing.Point(3, 57)
		Me.uiMainPanelGrid.Name = "uiMainPanelGrid"
		Me.uiMainPanelGrid.Size = New System.Drawing.Size(298, 281)
		Me.uiMainPanelGrid.TabIndex = 4
		'
		'pnMainPanelGrid
		'
		Me.pnMainPanelGrid.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
		Me.pnMainPanelGrid.InnerContainer = Me.pnMainPanelGridContainer
		Me.pnMainPanelGrid.Location = New System.Drawing.Point(0, 26)
		Me.pnMainPanelGrid.Name = "pnMainPanelGrid"
		Me.pnMainPanelGrid.Size = New System.Drawing.Size(298, 255)
		Me.pnMainPanelGrid.TabIndex = 4
		Me.pnMainPanelGrid.Text = "Panel 0"
		'
		'pnMainPanelGridContainer
		'
		Me.pnMainPanelGridContainer.Controls.Add(Me.MainPanel)
		Me.pnMainPanelGridContainer.Location = New System.Drawing.Point(1, 1)
		Me.pnMainPanelGridContainer.Name = "pnMainPanelGridContainer"
		Me.pnMainPanelGridContainer.Size = New System.Drawing.Size(296, 253)
		Me.pnMainPanelGridContainer.TabIndex = 0
		'
		'MainPanel
		'
		Me.MainPanel.Controls.Add(Me.Grid)
		Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MainPanel.Location = New System.Drawing.Point(0, 0)
		Me.MainPanel.Name = "MainPanel"
		Me.MainPanel.Size = New System.Drawing.Size(296, 253)
		Me.MainPanel.TabIndex = 2
		'
		'Grid
		'
		Me.Grid.DataSource = Me
		Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
		Me.Grid.EntityName = Nothing
		Me.Grid.Location = New System.Drawing.Point(0, 0)
		Me.Grid.Name = "Grid"
		Me.Grid.PrimaryDataFields = Nothing
		Me.Grid.SecondaryDataFields = Nothing
		Me.Grid.Size = New System.Drawing.Size(296, 253)
		Me.Grid.TabIndex = 0
		Me.Grid.ViewName = Nothing
		'
		'GridMnto
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(544, 341)
		Me.Controls.Add(Me.uiMainPanelGrid)
		Me.Controls.Add(Me.uiAdditionalPanel)
		Me.Controls.Add(Me.TopRebar1)
		Me.Name = "GridMnto"
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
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
		CType(Me.uiMainPanelGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.uiMainPanelGrid.ResumeLayout(False)
		CType(Me.pnMainPanelGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnMainPanelGrid.ResumeLayout(False)
		Me.pnMainPanelGridContainer.ResumeLayout(False)
		Me.MainPanel.ResumeLayout(False)
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region

End Class
