Partial Public Class CIMntoBase
    Inherits FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Protected WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Public WithEvents CheckAll As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents UncheckAll As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ExecuteQuery As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ShowAllCheckedItems As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ClearFilter As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Export As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Toolbar As Janus.Windows.UI.CommandBars.UICommandBar
    Public WithEvents Menubar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents XML As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CSV As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Excel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Excel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExcelFormat As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExcelFormat1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiContextMenu1 As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents CheckSelected As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UnCheckSelected As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CheckSelected1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UnCheckSelected1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CheckAll3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UncheckAll3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowAllCheckedItems3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator9 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExecuteQuery3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ClearFilter3 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ExecuteActions As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Print As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Ok As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Cancel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExecuteQuery1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ClearFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CheckAll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UncheckAll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ShowAllCheckedItems1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Export1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ExecuteActions1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator11 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Print1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator12 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Ok1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Cancel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator10 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiMainPanelCIMnto As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents pnMainPanelCIMnto As Janus.Windows.UI.Dock.UIPanel
    Public WithEvents MainPanelCIMntoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiAdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiDynamicSearch As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiBasePanel As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiBasePanelContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents Search As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Search1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents AdvancedSearchCtr1 As AdvancedSearchCtr

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UiCommandCategory1 As Janus.Windows.UI.CommandBars.UICommandCategory = New Janus.Windows.UI.CommandBars.UICommandCategory
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Toolbar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.ExecuteQuery1 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteQuery")
        Me.ClearFilter1 = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.CheckAll1 = New Janus.Windows.UI.CommandBars.UICommand("CheckAll")
        Me.UncheckAll1 = New Janus.Windows.UI.CommandBars.UICommand("UncheckAll")
        Me.ShowAllCheckedItems1 = New Janus.Windows.UI.CommandBars.UICommand("ShowAllCheckedItems")
        Me.Separator10 = New Janus.Windows.UI.CommandBars.UICommand("CheckSeparator")
        Me.Ok1 = New Janus.Windows.UI.CommandBars.UICommand("Ok")
        Me.Cancel1 = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
        Me.Separator11 = New Janus.Windows.UI.CommandBars.UICommand("UpdateSeparator")
        Me.Search1 = New Janus.Windows.UI.CommandBars.UICommand("Search")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Export1 = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.ExecuteActions1 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteActions")
        Me.Separator12 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Print1 = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.Menubar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.CheckAll = New Janus.Windows.UI.CommandBars.UICommand("CheckAll")
        Me.UncheckAll = New Janus.Windows.UI.CommandBars.UICommand("UncheckAll")
        Me.ShowAllCheckedItems = New Janus.Windows.UI.CommandBars.UICommand("ShowAllCheckedItems")
        Me.ExecuteQuery = New Janus.Windows.UI.CommandBars.UICommand("ExecuteQuery")
        Me.ClearFilter = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.ExecuteActions = New Janus.Windows.UI.CommandBars.UICommand("ExecuteActions")
        Me.Export = New Janus.Windows.UI.CommandBars.UICommand("Export")
        Me.Excel1 = New Janus.Windows.UI.CommandBars.UICommand("Excel")
        Me.ExcelFormat1 = New Janus.Windows.UI.CommandBars.UICommand("ExcelFormat")
        Me.XML = New Janus.Windows.UI.CommandBars.UICommand("XML")
        Me.CSV = New Janus.Windows.UI.CommandBars.UICommand("CSV")
        Me.Excel = New Janus.Windows.UI.CommandBars.UICommand("Excel")
        Me.ExcelFormat = New Janus.Windows.UI.CommandBars.UICommand("ExcelFormat")
        Me.CheckSelected = New Janus.Windows.UI.CommandBars.UICommand("CheckSelected")
        Me.UnCheckSelected = New Janus.Windows.UI.CommandBars.UICommand("UnCheckSelected")
        Me.Print = New Janus.Windows.UI.CommandBars.UICommand("Print")
        Me.Ok = New Janus.Windows.UI.CommandBars.UICommand("Ok")
        Me.Cancel = New Janus.Windows.UI.CommandBars.UICommand("Cancel")
        Me.Search = New Janus.Windows.UI.CommandBars.UICommand("Search")
        Me.UiContextMenu1 = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.CheckSelected1 = New Janus.Windows.UI.CommandBars.UICommand("CheckSelected")
        Me.UnCheckSelected1 = New Janus.Windows.UI.CommandBars.UICommand("UnCheckSelected")
        Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.CheckAll3 = New Janus.Windows.UI.CommandBars.UICommand("CheckAll")
        Me.UncheckAll3 = New Janus.Windows.UI.CommandBars.UICommand("UncheckAll")
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ShowAllCheckedItems3 = New Janus.Windows.UI.CommandBars.UICommand("ShowAllCheckedItems")
        Me.Separator9 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ExecuteQuery3 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteQuery")
        Me.ClearFilter3 = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiAdditionalPanel = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiDynamicSearch = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiBasePanel = New Janus.Windows.UI.Dock.UIPanel
        Me.uiBasePanelContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.AdvancedSearchCtr1 = New AdvancedSearchCtr
        Me.uiMainPanelCIMnto = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.pnMainPanelCIMnto = New Janus.Windows.UI.Dock.UIPanel
        Me.MainPanelCIMntoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiContextMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAdditionalPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiAdditionalPanel.SuspendLayout()
        CType(Me.uiDynamicSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiDynamicSearch.SuspendLayout()
        CType(Me.uiBasePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBasePanel.SuspendLayout()
        Me.uiBasePanelContainer.SuspendLayout()
        CType(Me.uiMainPanelCIMnto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMainPanelCIMnto.SuspendLayout()
        CType(Me.pnMainPanelCIMnto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnMainPanelCIMnto.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        UiCommandCategory1.CategoryName = "Exportar"
        Me.UiCommandManager1.Categories.AddRange(New Janus.Windows.UI.CommandBars.UICommandCategory() {UiCommandCategory1})
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar, Me.Menubar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CheckAll, Me.UncheckAll, Me.ShowAllCheckedItems, Me.ExecuteQuery, Me.ClearFilter, Me.ExecuteActions, Me.Export, Me.XML, Me.CSV, Me.Excel, Me.ExcelFormat, Me.CheckSelected, Me.UnCheckSelected, Me.Print, Me.Ok, Me.Cancel, Me.Search})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.UiContextMenu1})
        Me.UiCommandManager1.Id = New System.Guid("bebe8568-e558-44ba-ab53-bdad79241a34")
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
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ExecuteQuery1, Me.ClearFilter1, Me.CheckAll1, Me.UncheckAll1, Me.ShowAllCheckedItems1, Me.Separator10, Me.Ok1, Me.Cancel1, Me.Separator11, Me.Search1, Me.Separator1, Me.Export1, Me.ExecuteActions1, Me.Separator12, Me.Print1})
        Me.Toolbar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.Toolbar.Key = "Toolbar"
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.RowIndex = 0
        Me.Toolbar.Size = New System.Drawing.Size(544, 28)
        Me.Toolbar.Text = "CommandBar1"
        '
        'ExecuteQuery1
        '
        Me.ExecuteQuery1.Key = "ExecuteQuery"
        Me.ExecuteQuery1.Name = "ExecuteQuery1"
        '
        'ClearFilter1
        '
        Me.ClearFilter1.Key = "ClearFilter"
        Me.ClearFilter1.Name = "ClearFilter1"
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
        'ShowAllCheckedItems1
        '
        Me.ShowAllCheckedItems1.Key = "ShowAllCheckedItems"
        Me.ShowAllCheckedItems1.Name = "ShowAllCheckedItems1"
        '
        'Separator10
        '
        Me.Separator10.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator10.Key = "CheckSeparator"
        Me.Separator10.Name = "Separator10"
        Me.Separator10.Visible = Janus.Windows.UI.InheritableBoolean.False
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
        'Separator11
        '
        Me.Separator11.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator11.Key = "UpdateSeparator"
        Me.Separator11.Name = "Separator11"
        Me.Separator11.Visible = Janus.Windows.UI.InheritableBoolean.False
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
        'Export1
        '
        Me.Export1.Key = "Export"
        Me.Export1.Name = "Export1"
        '
        'ExecuteActions1
        '
        Me.ExecuteActions1.Key = "ExecuteActions"
        Me.ExecuteActions1.Name = "ExecuteActions1"
        '
        'Separator12
        '
        Me.Separator12.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator12.Key = "Separator"
        Me.Separator12.Name = "Separator12"
        '
        'Print1
        '
        Me.Print1.Key = "Print"
        Me.Print1.Name = "Print1"
        '
        'Menubar
        '
        Me.Menubar.CommandManager = Me.UiCommandManager1
        Me.Menubar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.Menubar.Key = "Menubar"
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.RowIndex = 1
        Me.Menubar.Size = New System.Drawing.Size(49, 26)
        Me.Menubar.Text = "CommandBar1"
        '
        'CheckAll
        '
        Me.CheckAll.Key = "CheckAll"
        Me.CheckAll.Name = "CheckAll"
        Me.CheckAll.Text = "Marcar todos los registros"
        Me.CheckAll.ToolTipText = "Marcar todos los registros (F7)"
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Key = "UncheckAll"
        Me.UncheckAll.Name = "UncheckAll"
        Me.UncheckAll.Text = "Desmarcar todos los registros"
        Me.UncheckAll.ToolTipText = "Desmarcar todos los registros (F8)"
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Key = "ShowAllCheckedItems"
        Me.ShowAllCheckedItems.Name = "ShowAllCheckedItems"
        Me.ShowAllCheckedItems.Text = "Mostrar los registros marcados"
        Me.ShowAllCheckedItems.ToolTipText = "Mostrar los registros marcados (F11)"
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Key = "ExecuteQuery"
        Me.ExecuteQuery.Name = "ExecuteQuery"
        Me.ExecuteQuery.Text = "Ejecutar consulta"
        Me.ExecuteQuery.ToolTipText = "Ejecutar consulta (F5)"
        '
        'ClearFilter
        '
        Me.ClearFilter.Key = "ClearFilter"
        Me.ClearFilter.Name = "ClearFilter"
        Me.ClearFilter.Text = "Limpiar el filtro"
        Me.ClearFilter.ToolTipText = "Limpiar el filtro (F6)"
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Key = "ExecuteActions"
        Me.ExecuteActions.Name = "ExecuteActions"
        Me.ExecuteActions.Text = "Ejecutar proceso"
        Me.ExecuteActions.ToolTipText = "Ejecutar proceso"
        '
        'Export
        '
        Me.Export.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Excel1, Me.ExcelFormat1})
        Me.Export.Key = "Export"
        Me.Export.Name = "Export"
        Me.Export.Text = "Exportar"
        Me.Export.ToolTipText = "Exportar"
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
        Me.XML.Text = "A XML"
        '
        'CSV
        '
        Me.CSV.CategoryName = "Exportar"
        Me.CSV.Key = "CSV"
        Me.CSV.Name = "CSV"
        Me.CSV.Text = "A CSV"
        '
        'Excel
        '
        Me.Excel.CategoryName = "Exportar"
        Me.Excel.Key = "Excel"
        Me.Excel.Name = "Excel"
        Me.Excel.Text = "A Excel sin formato"
        '
        'ExcelFormat
        '
        Me.ExcelFormat.CategoryName = "Exportar"
        Me.ExcelFormat.Key = "ExcelFormat"
        Me.ExcelFormat.Name = "ExcelFormat"
        Me.ExcelFormat.Text = "A Excel con formato"
        '
        'CheckSelected
        '
        Me.CheckSelected.Key = "CheckSelected"
        Me.CheckSelected.Name = "CheckSelected"
        Me.CheckSelected.Text = "Marcar Registros Seleccionados"
        '
        'UnCheckSelected
        '
        Me.UnCheckSelected.Key = "UnCheckSelected"
        Me.UnCheckSelected.Name = "UnCheckSelected"
        Me.UnCheckSelected.Text = "Desmarcar Registros Seleccionados"
        '
        'Print
        '
        Me.Print.Key = "Print"
        Me.Print.Name = "Print"
        Me.Print.Text = "Imprimir"
        '
        'Ok
        '
        Me.Ok.Key = "Ok"
        Me.Ok.Name = "Ok"
        Me.Ok.Text = "Aceptar los cambios"
        Me.Ok.ToolTipText = "Aceptar los cambios (F9)"
        Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Key = "Cancel"
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Text = "Cancelar los cambios"
        Me.Cancel.ToolTipText = "Cancelar los cambios (F10)"
        Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.False
        '
        'Search
        '
        Me.Search.Key = "Search"
        Me.Search.Name = "Search"
        Me.Search.Text = "Filtro Dinámico"
        '
        'UiContextMenu1
        '
        Me.UiContextMenu1.CommandManager = Me.UiCommandManager1
        Me.UiContextMenu1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.CheckSelected1, Me.UnCheckSelected1, Me.Separator7, Me.CheckAll3, Me.UncheckAll3, Me.Separator8, Me.ShowAllCheckedItems3, Me.Separator9, Me.ExecuteQuery3, Me.ClearFilter3})
        Me.UiContextMenu1.Key = "CIMntoConextMenu"
        '
        'CheckSelected1
        '
        Me.CheckSelected1.Key = "CheckSelected"
        Me.CheckSelected1.Name = "CheckSelected1"
        '
        'UnCheckSelected1
        '
        Me.UnCheckSelected1.Key = "UnCheckSelected"
        Me.UnCheckSelected1.Name = "UnCheckSelected1"
        '
        'Separator7
        '
        Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator7.Key = "Separator"
        Me.Separator7.Name = "Separator7"
        '
        'CheckAll3
        '
        Me.CheckAll3.Key = "CheckAll"
        Me.CheckAll3.Name = "CheckAll3"
        '
        'UncheckAll3
        '
        Me.UncheckAll3.Key = "UncheckAll"
        Me.UncheckAll3.Name = "UncheckAll3"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'ShowAllCheckedItems3
        '
        Me.ShowAllCheckedItems3.Key = "ShowAllCheckedItems"
        Me.ShowAllCheckedItems3.Name = "ShowAllCheckedItems3"
        '
        'Separator9
        '
        Me.Separator9.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator9.Key = "Separator"
        Me.Separator9.Name = "Separator9"
        '
        'ExecuteQuery3
        '
        Me.ExecuteQuery3.Key = "ExecuteQuery"
        Me.ExecuteQuery3.Name = "ExecuteQuery3"
        '
        'ClearFilter3
        '
        Me.ClearFilter3.Key = "ClearFilter"
        Me.ClearFilter3.Name = "ClearFilter3"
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar, Me.Menubar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.Toolbar)
        Me.TopRebar1.Controls.Add(Me.Menubar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(544, 54)
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.Color.FromArgb(238, 238, 238)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(536, 86)
        Me.MainPanel.TabIndex = 0
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.AllowPanelDrag = False
        Me.UiPanelManager1.AllowPanelDrop = False
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionDoubleClickAction = CType(1, Janus.Windows.UI.Dock.CaptionDoubleClickAction)
        Me.UiPanelManager1.DefaultPanelSettings.CaptionStyle = CType(2, Janus.Windows.UI.Dock.PanelCaptionStyle)
        Me.UiPanelManager1.DefaultPanelSettings.ImageSize = New System.Drawing.Size(20, 20)
        Me.uiAdditionalPanel.Id = New System.Guid("680ea2d6-08c2-41a8-aa46-f567d7548f87")
        Me.uiAdditionalPanel.StaticGroup = True
        Me.uiDynamicSearch.Id = New System.Guid("b74b63b2-6dca-4c86-b1e9-3ba25cdc29a7")
        Me.uiDynamicSearch.StaticGroup = True
        Me.uiBasePanel.Id = New System.Guid("d42a862c-f0ac-4ccb-9d45-be65ee79f264")
        Me.uiDynamicSearch.Panels.Add(Me.uiBasePanel)
        Me.uiAdditionalPanel.Panels.Add(Me.uiDynamicSearch)
        Me.UiPanelManager1.Panels.Add(Me.uiAdditionalPanel)
        Me.uiMainPanelCIMnto.Id = New System.Guid("a24479e3-3fbc-45aa-a9e3-110329e78aa9")
        Me.uiMainPanelCIMnto.StaticGroup = True
        Me.pnMainPanelCIMnto.Id = New System.Guid("bd7cac4e-5c74-41d6-ad6e-3ae7a493407e")
        Me.uiMainPanelCIMnto.Panels.Add(Me.pnMainPanelCIMnto)
        Me.UiPanelManager1.Panels.Add(Me.uiMainPanelCIMnto)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a24479e3-3fbc-45aa-a9e3-110329e78aa9"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), CType(4, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(538, 114), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("bd7cac4e-5c74-41d6-ad6e-3ae7a493407e"), New System.Guid("a24479e3-3fbc-45aa-a9e3-110329e78aa9"), 241, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("680ea2d6-08c2-41a8-aa46-f567d7548f87"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), CType(2, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(538, 232), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b74b63b2-6dca-4c86-b1e9-3ba25cdc29a7"), New System.Guid("680ea2d6-08c2-41a8-aa46-f567d7548f87"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("d42a862c-f0ac-4ccb-9d45-be65ee79f264"), New System.Guid("b74b63b2-6dca-4c86-b1e9-3ba25cdc29a7"), 173, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("a24479e3-3fbc-45aa-a9e3-110329e78aa9"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("bd7cac4e-5c74-41d6-ad6e-3ae7a493407e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("680ea2d6-08c2-41a8-aa46-f567d7548f87"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b74b63b2-6dca-4c86-b1e9-3ba25cdc29a7"), CType(0, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("d42a862c-f0ac-4ccb-9d45-be65ee79f264"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiAdditionalPanel
        '
        Me.uiAdditionalPanel.CaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uiAdditionalPanel.GroupStyle = CType(4, Janus.Windows.UI.Dock.PanelGroupStyle)
        Me.uiAdditionalPanel.Location = New System.Drawing.Point(3, 171)
        Me.uiAdditionalPanel.Name = "uiAdditionalPanel"
        Me.uiAdditionalPanel.SelectedPanel = Me.uiDynamicSearch
        Me.uiAdditionalPanel.Size = New System.Drawing.Size(538, 232)
        Me.uiAdditionalPanel.TabIndex = 4
        Me.uiAdditionalPanel.Text = "Panel 0"
        Me.uiAdditionalPanel.VisibleOutlookButtons = 0
        '
        'uiDynamicSearch
        '
        Me.uiDynamicSearch.Location = New System.Drawing.Point(0, 4)
        Me.uiDynamicSearch.Name = "uiDynamicSearch"
        Me.uiDynamicSearch.Size = New System.Drawing.Size(538, 190)
        Me.uiDynamicSearch.TabIndex = 4
        Me.uiDynamicSearch.Text = "Filtro Dinámico"
        '
        'uiBasePanel
        '
        Me.uiBasePanel.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiBasePanel.InnerContainer = Me.uiBasePanelContainer
        Me.uiBasePanel.Location = New System.Drawing.Point(0, 27)
        Me.uiBasePanel.Name = "uiBasePanel"
        Me.uiBasePanel.Size = New System.Drawing.Size(538, 163)
        Me.uiBasePanel.TabIndex = 4
        Me.uiBasePanel.Text = "Panel 0"
        '
        'uiBasePanelContainer
        '
        Me.uiBasePanelContainer.Controls.Add(Me.AdvancedSearchCtr1)
        Me.uiBasePanelContainer.Location = New System.Drawing.Point(1, 1)
        Me.uiBasePanelContainer.Name = "uiBasePanelContainer"
        Me.uiBasePanelContainer.Size = New System.Drawing.Size(536, 161)
        Me.uiBasePanelContainer.TabIndex = 0
        '
        'AdvancedSearchCtr1
        '
        Me.AdvancedSearchCtr1.AutoHideFilter = False
        Me.AdvancedSearchCtr1.BackColor = System.Drawing.Color.White
        Me.AdvancedSearchCtr1.DFFILENAME = Nothing
        Me.AdvancedSearchCtr1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedSearchCtr1.EntityName = Nothing
        Me.AdvancedSearchCtr1.ForcePredefinedFilter = False
        Me.AdvancedSearchCtr1.KeepDataOnClose = True
        Me.AdvancedSearchCtr1.LayoutsFile = Nothing
        Me.AdvancedSearchCtr1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedSearchCtr1.Name = "AdvancedSearchCtr1"
        Me.AdvancedSearchCtr1.PredefinedFilter = Nothing
        Me.AdvancedSearchCtr1.RecursiveSearchField = Nothing
        Me.AdvancedSearchCtr1.Size = New System.Drawing.Size(536, 161)
        Me.AdvancedSearchCtr1.SourceObject = Nothing
        Me.AdvancedSearchCtr1.TabIndex = 0
        Me.AdvancedSearchCtr1.ViewName = Nothing
        '
        'uiMainPanelCIMnto
        '
        Me.uiMainPanelCIMnto.ActiveCaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.uiMainPanelCIMnto.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiMainPanelCIMnto.CaptionFormatStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.uiMainPanelCIMnto.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiMainPanelCIMnto.Location = New System.Drawing.Point(3, 57)
        Me.uiMainPanelCIMnto.Name = "uiMainPanelCIMnto"
        Me.uiMainPanelCIMnto.Size = New System.Drawing.Size(538, 114)
        Me.uiMainPanelCIMnto.TabIndex = 4
        '
        'pnMainPanelCIMnto
        '
        Me.pnMainPanelCIMnto.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.pnMainPanelCIMnto.InnerContainer = Me.MainPanelCIMntoContainer
        Me.pnMainPanelCIMnto.Location = New System.Drawing.Point(0, 26)
        Me.pnMainPanelCIMnto.Name = "pnMainPanelCIMnto"
        Me.pnMainPanelCIMnto.Size = New System.Drawing.Size(538, 88)
        Me.pnMainPanelCIMnto.TabIndex = 4
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Controls.Add(Me.MainPanel)
        Me.MainPanelCIMntoContainer.Location = New System.Drawing.Point(1, 1)
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(536, 86)
        Me.MainPanelCIMntoContainer.TabIndex = 0
        '
        'CIMntoBase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 406)
        Me.Controls.Add(Me.uiMainPanelCIMnto)
        Me.Controls.Add(Me.uiAdditionalPanel)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "CIMntoBase"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAdditionalPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiAdditionalPanel.ResumeLayout(False)
        CType(Me.uiDynamicSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiDynamicSearch.ResumeLayout(False)
        CType(Me.uiBasePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBasePanel.ResumeLayout(False)
        Me.uiBasePanelContainer.ResumeLayout(False)
        CType(Me.uiMainPanelCIMnto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMainPanelCIMnto.ResumeLayout(False)
        CType(Me.pnMainPanelCIMnto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnMainPanelCIMnto.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
