Partial Public Class GridBase
    Inherits Janus.Windows.GridEX.GridEX
    Implements ICICheck, ITranslated

#Region "Inicializando la RehnWins"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.DesignCaracteristic = New Janus.Windows.UI.CommandBars.UICommand("DesignCaracteristic")
        Me.GroupByBox1 = New Janus.Windows.UI.CommandBars.UICommand("GroupByBox")
        Me.TextLineColor1 = New Janus.Windows.UI.CommandBars.UICommand("TextLineColor")
        Me.HeaderTextColor1 = New Janus.Windows.UI.CommandBars.UICommand("HeaderTextColor")
        Me.HiddeColumn = New Janus.Windows.UI.CommandBars.UICommand("HiddeColumn")
        Me.FrozenColumn2 = New Janus.Windows.UI.CommandBars.UICommand("FrozenColumn")
        Me.GroupColumn = New Janus.Windows.UI.CommandBars.UICommand("GroupColumn")
        Me.AggregateFunction = New Janus.Windows.UI.CommandBars.UICommand("AggregateFunction")
        Me.SelectLayout = New Janus.Windows.UI.CommandBars.UICommand("SelectLayout")
        Me.SaveLayout = New Janus.Windows.UI.CommandBars.UICommand("SaveLayout")
        Me.SaveLayoutAs = New Janus.Windows.UI.CommandBars.UICommand("SaveLayoutAs")
        Me.DefaultLayout = New Janus.Windows.UI.CommandBars.UICommand("DefaultLayout")
        Me.RemoveLayout2 = New Janus.Windows.UI.CommandBars.UICommand("RemoveLayout")
        Me.OpenDinamycFilter = New Janus.Windows.UI.CommandBars.UICommand("OpenDinamycFilter")
        Me.ShowTotalRow2 = New Janus.Windows.UI.CommandBars.UICommand("ShowTotalRow")
        Me.ShowFilterRow2 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterRow")
        Me.FormColumns = New Janus.Windows.UI.CommandBars.UICommand("FormColumns")
        Me.ClearDinamycFilter = New Janus.Windows.UI.CommandBars.UICommand("ClearDinamycFilter")
        Me.Functions = New Janus.Windows.UI.CommandBars.UICommand("Functions")
        Me.GroupByBox = New Janus.Windows.UI.CommandBars.UICommand("GroupByBox")
        Me.TextLineColor = New Janus.Windows.UI.CommandBars.UICommand("TextLineColor")
        Me.HeaderTextColor = New Janus.Windows.UI.CommandBars.UICommand("HeaderTextColor")
        Me.SourceMenu = New Janus.Windows.UI.CommandBars.UICommand("SourceMenu")
        Me.SaveGlobalLayoutMenu = New Janus.Windows.UI.CommandBars.UICommand("SaveGlobalLayoutMenu")
        Me.RemoveLayoutGlobalMenu = New Janus.Windows.UI.CommandBars.UICommand("RemoveLayoutGlobalMenu")
        Me.DeleteRows = New Janus.Windows.UI.CommandBars.UICommand("DeleteRows")
        Me.CheckSelected = New Janus.Windows.UI.CommandBars.UICommand("CheckSelected")
        Me.UnCheckSelected = New Janus.Windows.UI.CommandBars.UICommand("UnCheckSelected")
        Me.CheckAll = New Janus.Windows.UI.CommandBars.UICommand("CheckAll")
        Me.UnCheckAll = New Janus.Windows.UI.CommandBars.UICommand("UnCheckAll")
        Me.ShowAllCheckedItems = New Janus.Windows.UI.CommandBars.UICommand("ShowAllCheckedItems")
        Me.AddColumnToDynamicFilter = New Janus.Windows.UI.CommandBars.UICommand("AddColumnToDynamicFilter")
        Me.AutoResizeColumn = New Janus.Windows.UI.CommandBars.UICommand("AutoResizeColumn")
        Me.ManagerLayouts = New Janus.Windows.UI.CommandBars.UICommand("ManagerLayouts")
        Me.AdminManagerLayouts = New Janus.Windows.UI.CommandBars.UICommand("AdminManagerLayouts")
        Me.AdminSaveManagerLayout1 = New Janus.Windows.UI.CommandBars.UICommand("AdminSaveManagerLayout")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ManagerLayouts2 = New Janus.Windows.UI.CommandBars.UICommand("ManagerLayouts")
        Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.AdminDeleteManagerLayout1 = New Janus.Windows.UI.CommandBars.UICommand("AdminDeleteManagerLayout")
        Me.AdminSaveManagerLayout = New Janus.Windows.UI.CommandBars.UICommand("AdminSaveManagerLayout")
        Me.AdminDeleteManagerLayout = New Janus.Windows.UI.CommandBars.UICommand("AdminDeleteManagerLayout")
        Me.HeaderContextMenu = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.GroupByBox3 = New Janus.Windows.UI.CommandBars.UICommand("GroupByBox")
        Me.FormColumns1 = New Janus.Windows.UI.CommandBars.UICommand("FormColumns")
        Me.AutoResizeColumn1 = New Janus.Windows.UI.CommandBars.UICommand("AutoResizeColumn")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.HiddeColumn1 = New Janus.Windows.UI.CommandBars.UICommand("HiddeColumn")
        Me.FrozenColumn1 = New Janus.Windows.UI.CommandBars.UICommand("FrozenColumn")
        Me.GroupColumn1 = New Janus.Windows.UI.CommandBars.UICommand("GroupColumn")
        Me.AggregateFunction1 = New Janus.Windows.UI.CommandBars.UICommand("AggregateFunction")
        Me.AddColumnToDynamicFilter1 = New Janus.Windows.UI.CommandBars.UICommand("AddColumnToDynamicFilter")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.SelectLayout1 = New Janus.Windows.UI.CommandBars.UICommand("SelectLayout")
        Me.SaveLayout1 = New Janus.Windows.UI.CommandBars.UICommand("SaveLayout")
        Me.SaveLayoutAs1 = New Janus.Windows.UI.CommandBars.UICommand("SaveLayoutAs")
        Me.DefaultLayout1 = New Janus.Windows.UI.CommandBars.UICommand("DefaultLayout")
        Me.RemoveLayout1 = New Janus.Windows.UI.CommandBars.UICommand("RemoveLayout")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ManagerLayouts1 = New Janus.Windows.UI.CommandBars.UICommand("ManagerLayouts")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.ShowTotalRow1 = New Janus.Windows.UI.CommandBars.UICommand("ShowTotalRow")
        Me.ShowFilterRow1 = New Janus.Windows.UI.CommandBars.UICommand("ShowFilterRow")
        Me.AdminContextMenu = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.SourceMenu1 = New Janus.Windows.UI.CommandBars.UICommand("SourceMenu")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.SaveGlobalLayoutMenu1 = New Janus.Windows.UI.CommandBars.UICommand("SaveGlobalLayoutMenu")
        Me.RemoveLayoutGlobalMenu1 = New Janus.Windows.UI.CommandBars.UICommand("RemoveLayoutGlobalMenu")
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.AdminManagerLayouts1 = New Janus.Windows.UI.CommandBars.UICommand("AdminManagerLayouts")
        Me.LinesContextMenu = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.GroupByBox2 = New Janus.Windows.UI.CommandBars.UICommand("GroupByBox")
        Me.ChecksSeparator = New Janus.Windows.UI.CommandBars.UICommand("ChecksSeparator")
        Me.CheckSelected1 = New Janus.Windows.UI.CommandBars.UICommand("CheckSelected")
        Me.UnCheckSelected1 = New Janus.Windows.UI.CommandBars.UICommand("UnCheckSelected")
        Me.CheckAll1 = New Janus.Windows.UI.CommandBars.UICommand("CheckAll")
        Me.UnCheckAll1 = New Janus.Windows.UI.CommandBars.UICommand("UnCheckAll")
        Me.ShowAllCheckedItems1 = New Janus.Windows.UI.CommandBars.UICommand("ShowAllCheckedItems")
        Me.DeleteSeparator = New Janus.Windows.UI.CommandBars.UICommand("DeleteSeparator")
        Me.DeleteRows1 = New Janus.Windows.UI.CommandBars.UICommand("DeleteRows")
        Me.ActionsContextMenu = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderContextMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdminContextMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LinesContextMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActionsContextMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.DesignCaracteristic, Me.HiddeColumn, Me.FrozenColumn2, Me.GroupColumn, Me.AggregateFunction, Me.SelectLayout, Me.SaveLayout, Me.SaveLayoutAs, Me.DefaultLayout, Me.RemoveLayout2, Me.OpenDinamycFilter, Me.ShowTotalRow2, Me.ShowFilterRow2, Me.FormColumns, Me.ClearDinamycFilter, Me.Functions, Me.GroupByBox, Me.TextLineColor, Me.HeaderTextColor, Me.SourceMenu, Me.SaveGlobalLayoutMenu, Me.RemoveLayoutGlobalMenu, Me.DeleteRows, Me.CheckSelected, Me.UnCheckSelected, Me.CheckAll, Me.UnCheckAll, Me.ShowAllCheckedItems, Me.AddColumnToDynamicFilter, Me.AutoResizeColumn, Me.ManagerLayouts, Me.AdminManagerLayouts, Me.AdminSaveManagerLayout, Me.AdminDeleteManagerLayout})
        Me.UiCommandManager1.ContainerControl = Nothing
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.HeaderContextMenu, Me.AdminContextMenu, Me.LinesContextMenu, Me.ActionsContextMenu})
        Me.UiCommandManager1.Id = New System.Guid("8fdb732f-2775-4c5e-ac22-2e543f063410")
        Me.UiCommandManager1.LeftRebar = Me.LeftRebar1
        Me.UiCommandManager1.RightRebar = Me.RightRebar1
        Me.UiCommandManager1.TopRebar = Me.TopRebar1
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.UiCommandManager1
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(435, 17)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.TabIndex = 0
        '
        'DesignCaracteristic
        '
        Me.DesignCaracteristic.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.GroupByBox1, Me.TextLineColor1, Me.HeaderTextColor1})
        Me.DesignCaracteristic.Key = "DesignCaracteristic"
        Me.DesignCaracteristic.Name = "DesignCaracteristic"
        Me.DesignCaracteristic.Text = "&Caract. Diseño"
        '
        'GroupByBox1
        '
        Me.GroupByBox1.Key = "GroupByBox"
        Me.GroupByBox1.Name = "GroupByBox1"
        '
        'TextLineColor1
        '
        Me.TextLineColor1.Key = "TextLineColor"
        Me.TextLineColor1.Name = "TextLineColor1"
        '
        'HeaderTextColor1
        '
        Me.HeaderTextColor1.Key = "HeaderTextColor"
        Me.HeaderTextColor1.Name = "HeaderTextColor1"
        '
        'HiddeColumn
        '
        Me.HiddeColumn.Key = "HiddeColumn"
        Me.HiddeColumn.Name = "HiddeColumn"
        Me.HiddeColumn.Text = "Ocultar Columna"
        '
        'FrozenColumn2
        '
        Me.FrozenColumn2.Key = "FrozenColumn"
        Me.FrozenColumn2.Name = "FrozenColumn2"
        Me.FrozenColumn2.Text = "Fijar Columna"
        '
        'GroupColumn
        '
        Me.GroupColumn.Key = "GroupColumn"
        Me.GroupColumn.Name = "GroupColumn"
        Me.GroupColumn.Text = "Agrupar Columna"
        '
        'AggregateFunction
        '
        Me.AggregateFunction.Key = "AggregateFunction"
        Me.AggregateFunction.Name = "AggregateFunction"
        Me.AggregateFunction.Text = "Función Agregado"
        '
        'SelectLayout
        '
        Me.SelectLayout.Key = "SelectLayout"
        Me.SelectLayout.Name = "SelectLayout"
        Me.SelectLayout.Text = "Seleccionar Diseño"
        '
        'SaveLayout
        '
        Me.SaveLayout.Key = "SaveLayout"
        Me.SaveLayout.Name = "SaveLayout"
        Me.SaveLayout.Text = "Guardar Diseño"
        '
        'SaveLayoutAs
        '
        Me.SaveLayoutAs.Key = "SaveLayoutAs"
        Me.SaveLayoutAs.Name = "SaveLayoutAs"
        Me.SaveLayoutAs.Text = "Guardar Diseño como"
        '
        'DefaultLayout
        '
        Me.DefaultLayout.Key = "DefaultLayout"
        Me.DefaultLayout.Name = "DefaultLayout"
        Me.DefaultLayout.Text = "Diseño predeterminado"
        '
        'RemoveLayout2
        '
        Me.RemoveLayout2.Key = "RemoveLayout"
        Me.RemoveLayout2.Name = "RemoveLayout2"
        Me.RemoveLayout2.Text = "Eliminar Diseño"
        '
        'OpenDinamycFilter
        '
        Me.OpenDinamycFilter.Key = "OpenDinamycFilter"
        Me.OpenDinamycFilter.Name = "OpenDinamycFilter"
        Me.OpenDinamycFilter.Text = "Abrir Filtro Dinámico"
        '
        'ShowTotalRow2
        '
        Me.ShowTotalRow2.Key = "ShowTotalRow"
        Me.ShowTotalRow2.Name = "ShowTotalRow2"
        Me.ShowTotalRow2.Text = SHOW_TOTALROW
        '
        'ShowFilterRow2
        '
        Me.ShowFilterRow2.Key = "ShowFilterRow"
        Me.ShowFilterRow2.Name = "ShowFilterRow2"
        Me.ShowFilterRow2.Text = SHOW_FILTERROW
        '
        'FormColumns
        '
        Me.FormColumns.Key = "FormColumns"
        Me.FormColumns.Name = "FormColumns"
        Me.FormColumns.Text = "Configuración"
        '
        'ClearDinamycFilter
        '
        Me.ClearDinamycFilter.Key = "ClearDinamycFilter"
        Me.ClearDinamycFilter.Name = "ClearDinamycFilter"
        Me.ClearDinamycFilter.Text = "Limpiar Filtro Dinamico"
        '
        'Functions
        '
        Me.Functions.Key = "Functions"
        Me.Functions.Name = "Functions"
        Me.Functions.Text = "Funciones"
        '
        'GroupByBox
        '
        Me.GroupByBox.Key = "GroupByBox"
        Me.GroupByBox.Name = "GroupByBox"
        Me.GroupByBox.Text = "Area de Agrupación"
        '
        'TextLineColor
        '
        Me.TextLineColor.Key = "TextLineColor"
        Me.TextLineColor.Name = "TextLineColor"
        Me.TextLineColor.Text = "Color del texto de Lineas"
        '
        'HeaderTextColor
        '
        Me.HeaderTextColor.Key = "HeaderTextColor"
        Me.HeaderTextColor.Name = "HeaderTextColor"
        Me.HeaderTextColor.Text = "Color de Texto de Cabecera"
        '
        'SourceMenu
        '
        Me.SourceMenu.Key = "SourceMenu"
        Me.SourceMenu.Name = "SourceMenu"
        Me.SourceMenu.Text = "Fuente"
        '
        'SaveGlobalLayoutMenu
        '
        Me.SaveGlobalLayoutMenu.Key = "SaveGlobalLayoutMenu"
        Me.SaveGlobalLayoutMenu.Name = "SaveGlobalLayoutMenu"
        Me.SaveGlobalLayoutMenu.Text = "Guardar Diseño Global"
        '
        'RemoveLayoutGlobalMenu
        '
        Me.RemoveLayoutGlobalMenu.Key = "RemoveLayoutGlobalMenu"
        Me.RemoveLayoutGlobalMenu.Name = "RemoveLayoutGlobalMenu"
        Me.RemoveLayoutGlobalMenu.Text = "Eliminar Diseño Global"
        '
        'DeleteRows
        '
        Me.DeleteRows.Key = "DeleteRows"
        Me.DeleteRows.Name = "DeleteRows"
        Me.DeleteRows.Text = "Eliminar Filas Seleccionadas"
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
        Me.UnCheckSelected.Text = "DesMarcar Registros Seleccinados"
        '
        'CheckAll
        '
        Me.CheckAll.Key = "CheckAll"
        Me.CheckAll.Name = "CheckAll"
        Me.CheckAll.Text = "Marcar todos"
        '
        'UnCheckAll
        '
        Me.UnCheckAll.Key = "UnCheckAll"
        Me.UnCheckAll.Name = "UnCheckAll"
        Me.UnCheckAll.Text = "DesMarcar Todos"
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Key = "ShowAllCheckedItems"
        Me.ShowAllCheckedItems.Name = "ShowAllCheckedItems"
        Me.ShowAllCheckedItems.Text = "Mostrar Registros Marcados"
        '
        'AddColumnToDynamicFilter
        '
        Me.AddColumnToDynamicFilter.Key = "AddColumnToDynamicFilter"
        Me.AddColumnToDynamicFilter.Name = "AddColumnToDynamicFilter"
        Me.AddColumnToDynamicFilter.Text = "Agregar a filtro dinámico"
        '
        'AutoResizeColumn
        '
        Me.AutoResizeColumn.Key = "AutoResizeColumn"
        Me.AutoResizeColumn.Name = "AutoResizeColumn"
        Me.AutoResizeColumn.Text = "Ajustar columnas"
        Me.AutoResizeColumn.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ManagerLayouts
        '
        Me.ManagerLayouts.Key = "ManagerLayouts"
        Me.ManagerLayouts.Name = "ManagerLayouts"
        Me.ManagerLayouts.Text = "Diseños Generales"
        Me.ManagerLayouts.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'AdminManagerLayouts
        '
        Me.AdminManagerLayouts.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.AdminSaveManagerLayout1, Me.Separator6, Me.ManagerLayouts2, Me.Separator7, Me.AdminDeleteManagerLayout1})
        Me.AdminManagerLayouts.Key = "AdminManagerLayouts"
        Me.AdminManagerLayouts.Name = "AdminManagerLayouts"
        Me.AdminManagerLayouts.Text = "Administrar Diseños"
        '
        'AdminSaveManagerLayout1
        '
        Me.AdminSaveManagerLayout1.Key = "AdminSaveManagerLayout"
        Me.AdminSaveManagerLayout1.Name = "AdminSaveManagerLayout1"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'ManagerLayouts2
        '
        Me.ManagerLayouts2.Key = "ManagerLayouts"
        Me.ManagerLayouts2.Name = "ManagerLayouts2"
        '
        'Separator7
        '
        Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator7.Key = "Separator"
        Me.Separator7.Name = "Separator7"
        '
        'AdminDeleteManagerLayout1
        '
        Me.AdminDeleteManagerLayout1.Key = "AdminDeleteManagerLayout"
        Me.AdminDeleteManagerLayout1.Name = "AdminDeleteManagerLayout1"
        '
        'AdminSaveManagerLayout
        '
        Me.AdminSaveManagerLayout.Key = "AdminSaveManagerLayout"
        Me.AdminSaveManagerLayout.Name = "AdminSaveManagerLayout"
        Me.AdminSaveManagerLayout.Text = "Guardar"
        '
        'AdminDeleteManagerLayout
        '
        Me.AdminDeleteManagerLayout.Key = "AdminDeleteManagerLayout"
        Me.AdminDeleteManagerLayout.Name = "AdminDeleteManagerLayout"
        Me.AdminDeleteManagerLayout.Text = "Eliminar"
        '
        'HeaderContextMenu
        '
        Me.HeaderContextMenu.CommandManager = Me.UiCommandManager1
        Me.HeaderContextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.GroupByBox3, Me.FormColumns1, Me.AutoResizeColumn1, Me.Separator2, Me.HiddeColumn1, Me.FrozenColumn1, Me.GroupColumn1, Me.AggregateFunction1, Me.AddColumnToDynamicFilter1, Me.Separator1, Me.SelectLayout1, Me.SaveLayout1, Me.SaveLayoutAs1, Me.DefaultLayout1, Me.RemoveLayout1, Me.Separator4, Me.ManagerLayouts1, Me.Separator5, Me.ShowTotalRow1, Me.ShowFilterRow1})
        Me.HeaderContextMenu.Key = "HeaderContextMenu"
        '
        'GroupByBox3
        '
        Me.GroupByBox3.Key = "GroupByBox"
        Me.GroupByBox3.Name = "GroupByBox3"
        '
        'FormColumns1
        '
        Me.FormColumns1.Key = "FormColumns"
        Me.FormColumns1.Name = "FormColumns1"
        '
        'AutoResizeColumn1
        '
        Me.AutoResizeColumn1.Key = "AutoResizeColumn"
        Me.AutoResizeColumn1.Name = "AutoResizeColumn1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'HiddeColumn1
        '
        Me.HiddeColumn1.Key = "HiddeColumn"
        Me.HiddeColumn1.Name = "HiddeColumn1"
        '
        'FrozenColumn1
        '
        Me.FrozenColumn1.Key = "FrozenColumn"
        Me.FrozenColumn1.Name = "FrozenColumn1"
        '
        'GroupColumn1
        '
        Me.GroupColumn1.Key = "GroupColumn"
        Me.GroupColumn1.Name = "GroupColumn1"
        '
        'AggregateFunction1
        '
        Me.AggregateFunction1.Key = "AggregateFunction"
        Me.AggregateFunction1.Name = "AggregateFunction1"
        Me.AggregateFunction1.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'AddColumnToDynamicFilter1
        '
        Me.AddColumnToDynamicFilter1.Key = "AddColumnToDynamicFilter"
        Me.AddColumnToDynamicFilter1.Name = "AddColumnToDynamicFilter1"
        Me.AddColumnToDynamicFilter1.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'SelectLayout1
        '
        Me.SelectLayout1.Key = "SelectLayout"
        Me.SelectLayout1.Name = "SelectLayout1"
        Me.SelectLayout1.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'SaveLayout1
        '
        Me.SaveLayout1.Key = "SaveLayout"
        Me.SaveLayout1.Name = "SaveLayout1"
        '
        'SaveLayoutAs1
        '
        Me.SaveLayoutAs1.Key = "SaveLayoutAs"
        Me.SaveLayoutAs1.Name = "SaveLayoutAs1"
        '
        'DefaultLayout1
        '
        Me.DefaultLayout1.Key = "DefaultLayout"
        Me.DefaultLayout1.Name = "DefaultLayout1"
        Me.DefaultLayout1.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'RemoveLayout1
        '
        Me.RemoveLayout1.Key = "RemoveLayout"
        Me.RemoveLayout1.Name = "RemoveLayout1"
        Me.RemoveLayout1.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'ManagerLayouts1
        '
        Me.ManagerLayouts1.Key = "ManagerLayouts"
        Me.ManagerLayouts1.Name = "ManagerLayouts1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'ShowTotalRow1
        '
        Me.ShowTotalRow1.Key = "ShowTotalRow"
        Me.ShowTotalRow1.Name = "ShowTotalRow1"
        '
        'ShowFilterRow1
        '
        Me.ShowFilterRow1.Key = "ShowFilterRow"
        Me.ShowFilterRow1.Name = "ShowFilterRow1"
        '
        'AdminContextMenu
        '
        Me.AdminContextMenu.CommandManager = Me.UiCommandManager1
        Me.AdminContextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.SourceMenu1, Me.Separator3, Me.SaveGlobalLayoutMenu1, Me.RemoveLayoutGlobalMenu1, Me.Separator8, Me.AdminManagerLayouts1})
        Me.AdminContextMenu.Key = "AdminContextMenu"
        '
        'SourceMenu1
        '
        Me.SourceMenu1.Key = "SourceMenu"
        Me.SourceMenu1.Name = "SourceMenu1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'SaveGlobalLayoutMenu1
        '
        Me.SaveGlobalLayoutMenu1.Key = "SaveGlobalLayoutMenu"
        Me.SaveGlobalLayoutMenu1.Name = "SaveGlobalLayoutMenu1"
        '
        'RemoveLayoutGlobalMenu1
        '
        Me.RemoveLayoutGlobalMenu1.Key = "RemoveLayoutGlobalMenu"
        Me.RemoveLayoutGlobalMenu1.Name = "RemoveLayoutGlobalMenu1"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'AdminManagerLayouts1
        '
        Me.AdminManagerLayouts1.Key = "AdminManagerLayouts"
        Me.AdminManagerLayouts1.Name = "AdminManagerLayouts1"
        '
        'LinesContextMenu
        '
        Me.LinesContextMenu.CommandManager = Me.UiCommandManager1
        Me.LinesContextMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.GroupByBox2, Me.ChecksSeparator, Me.CheckSelected1, Me.UnCheckSelected1, Me.CheckAll1, Me.UnCheckAll1, Me.ShowAllCheckedItems1, Me.DeleteSeparator, Me.DeleteRows1})
        Me.LinesContextMenu.Key = "LinesContextMenu"
        '
        'GroupByBox2
        '
        Me.GroupByBox2.Key = "GroupByBox"
        Me.GroupByBox2.Name = "GroupByBox2"
        '
        'ChecksSeparator
        '
        Me.ChecksSeparator.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.ChecksSeparator.Key = "ChecksSeparator"
        Me.ChecksSeparator.Name = "ChecksSeparator"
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
        'CheckAll1
        '
        Me.CheckAll1.Key = "CheckAll"
        Me.CheckAll1.Name = "CheckAll1"
        '
        'UnCheckAll1
        '
        Me.UnCheckAll1.Key = "UnCheckAll"
        Me.UnCheckAll1.Name = "UnCheckAll1"
        '
        'ShowAllCheckedItems1
        '
        Me.ShowAllCheckedItems1.Key = "ShowAllCheckedItems"
        Me.ShowAllCheckedItems1.Name = "ShowAllCheckedItems1"
        '
        'DeleteSeparator
        '
        Me.DeleteSeparator.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.DeleteSeparator.Key = "DeleteSeparator"
        Me.DeleteSeparator.Name = "DeleteSeparator"
        '
        'DeleteRows1
        '
        Me.DeleteRows1.Key = "DeleteRows"
        Me.DeleteRows1.Name = "DeleteRows1"
        '
        'ActionsContextMenu
        '
        Me.ActionsContextMenu.CommandManager = Me.UiCommandManager1
        Me.ActionsContextMenu.Key = "ActionsContextMenu"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(558, 17)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.TabIndex = 0
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(664, 17)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.TabIndex = 0
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(165, 91)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.TabIndex = 0
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderContextMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdminContextMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LinesContextMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActionsContextMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region

End Class
