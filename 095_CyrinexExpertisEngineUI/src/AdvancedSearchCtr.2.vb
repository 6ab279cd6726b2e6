' Lays out the search control: a Janus command manager drives one top toolbar whose entries reuse
' the manager's commands through matching Key values, with Export and saved-filter submenus and a
' context menu for removing a filter criterion. A filter group box docks at the top and the
' results grid fills the remaining panel. AdvSearchInfo fetches the search metadata for EntityName
' from ApplicationService.
Imports Cyrinex.Expertis.Engine.IO
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.GridEX.EditControls
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Cyrinex.Expertis.Engine.UI.Grid
Imports Cyrinex.Expertis.Engine.UI.FilterFactory
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI.Designer
Imports Cyrinex.Expertis.Engine.Comm
Imports Cyrinex.Expertis.Engine.Services
Imports Clases = Cyrinex.Expertis.Engine.UI.Clases
Imports Cyrinex.Expertis.Engine.Cfg
Imports Cyrinex.Expertis.Engine.CrystalReports
Imports Cyrinex.Expertis.Engine.Core
Imports CYRINEX.Expertis.Engine.Services.Report

Partial Public Class AdvancedSearchCtr
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms. 
    'No lo modifique usando el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Toolbar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.eleShowFilter1 = New Janus.Windows.UI.CommandBars.UICommand("eleShowFilter")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleFilter1 = New Janus.Windows.UI.CommandBars.UICommand("eleFilter")
        Me.eleErase1 = New Janus.Windows.UI.CommandBars.UICommand("eleErase")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.elePrint1 = New Janus.Windows.UI.CommandBars.UICommand("elePrint")
        Me.eleExport1 = New Janus.Windows.UI.CommandBars.UICommand("eleExport")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleClose1 = New Janus.Windows.UI.CommandBars.UICommand("eleClose")
        Me.eleViewFields1 = New Janus.Windows.UI.CommandBars.UICommand("eleViewFields")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleFilterLayout1 = New Janus.Windows.UI.CommandBars.UICommand("eleFilterLayout")
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleSaveCurrentDynamicFilter1 = New Janus.Windows.UI.CommandBars.UICommand("eleSaveCurrentDynamicFilter")
        Me.eleAlwaysOnTop = New Janus.Windows.UI.CommandBars.UICommand("eleAlwaysOnTop")
        Me.eleShowFilter = New Janus.Windows.UI.CommandBars.UICommand("eleShowFilter")
        Me.eleAutoHide = New Janus.Windows.UI.CommandBars.UICommand("eleAutoHide")
        Me.eleGroup = New Janus.Windows.UI.CommandBars.UICommand("eleGroup")
        Me.eleCard = New Janus.Windows.UI.CommandBars.UICommand("eleCard")
        Me.eleProperties = New Janus.Windows.UI.CommandBars.UICommand("eleProperties")
        Me.eleFilter = New Janus.Windows.UI.CommandBars.UICommand("eleFilter")
        Me.eleErase = New Janus.Windows.UI.CommandBars.UICommand("eleErase")
        Me.elePrint = New Janus.Windows.UI.CommandBars.UICommand("elePrint")
        Me.eleExport = New Janus.Windows.UI.CommandBars.UICommand("eleExport")
        Me.eleExportExcel1 = New Janus.Windows.UI.CommandBars.UICommand("eleExportExcel")
        Me.eleExportXML = New Janus.Windows.UI.CommandBars.UICommand("eleExportXML")
        Me.eleExportExcel = New Janus.Windows.UI.CommandBars.UICommand("eleExportExcel")
        Me.eleExportExcelFormat = New Janus.Windows.UI.CommandBars.UICommand("eleExportExcelFormat")
        Me.eleExportCSV = New Janus.Windows.UI.CommandBars.UICommand("eleExportCSV")
        Me.eleClose = New Janus.Windows.UI.CommandBars.UICommand("eleClose")
        Me.eleViewFields = New Janus.Windows.UI.CommandBars.UICommand("eleViewFields")
        Me.eleFilterLayout = New Janus.Windows.UI.CommandBars.UICommand("eleFilterLayout")
        Me.eleSaveCurrentDynamicFilterAS1 = New Janus.Windows.UI.CommandBars.UICommand("eleSaveCurrentDynamicFilterAS")
        Me.eleNewDynamicFilter1 = New Janus.Windows.UI.CommandBars.UICommand("eleNewDynamicFilter")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleRemoveDynamicFilter1 = New Janus.Windows.UI.CommandBars.UICommand("eleRemoveDynamicFilter")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleShowConfiguration1 = New Janus.Windows.UI.CommandBars.UICommand("eleShowConfiguration")
        Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.eleSaveCurrentDynamicFilter = New Janus.Windows.UI.CommandBars.UICommand("eleSaveCurrentDynamicFilter")
        Me.eleNewDynamicFilter = New Janus.Windows.UI.CommandBars.UICommand("eleNewDynamicFilter")
        Me.eleSaveCurrentDynamicFilterAS = New Janus.Windows.UI.CommandBars.UICommand("eleSaveCurrentDynamicFilterAS")
        Me.eleRemoveDynamicFilter = New Janus.Windows.UI.CommandBars.UICommand("eleRemoveDynamicFilter")
        Me.eleShowConfiguration = New Janus.Windows.UI.CommandBars.UICommand("eleShowConfiguration")
        Me.eleRemoveFilterField = New Janus.Windows.UI.CommandBars.UICommand("eleRemoveFilterField")
        Me.eleRemoveResultField = New Janus.Windows.UI.CommandBars.UICommand("eleRemoveResultField")
        Me.ctxFilterCriteria = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.eleRemoveFilterField1 = New Janus.Windows.UI.CommandBars.UICommand("eleRemoveFilterField")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.fraFilter = New Janus.Windows.EditControls.UIGroupBox
        Me.pnlFilter = New System.Windows.Forms.Panel
        Me.pnlResults = New System.Windows.Forms.Panel
        Me.GridAdvSearch = New Grid
        Me.fraFields = New Janus.Windows.EditControls.UIGroupBox
        Me.eleExportExcelFormat1 = New Janus.Windows.UI.CommandBars.UICommand("eleExportExcelFormat")
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxFilterCriteria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        CType(Me.fraFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFilter.SuspendLayout()
        Me.pnlResults.SuspendLayout()
        CType(Me.GridAdvSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleAlwaysOnTop, Me.eleShowFilter, Me.eleAutoHide, Me.eleGroup, Me.eleCard, Me.eleProperties, Me.eleFilter, Me.eleErase, Me.elePrint, Me.eleExport, Me.eleExportXML, Me.eleExportExcel, Me.eleExportExcelFormat, Me.eleExportCSV, Me.eleClose, Me.eleViewFields, Me.eleFilterLayout, Me.eleSaveCurrentDynamicFilter, Me.eleNewDynamicFilter, Me.eleSaveCurrentDynamicFilterAS, Me.eleRemoveDynamicFilter, Me.eleShowConfiguration, Me.eleRemoveFilterField, Me.eleRemoveResultField})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctxFilterCriteria})
        Me.UiCommandManager1.Id = New System.Guid("0aedb6f1-ff3a-4686-bb4a-3113d2e00184")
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
        Me.BottomRebar1.TabIndex = 0
        '
        'Toolbar
        '
        Me.Toolbar.CommandManager = Me.UiCommandManager1
        Me.Toolbar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleShowFilter1, Me.Separator4, Me.eleFilter1, Me.eleErase1, Me.Separator5, Me.elePrint1, Me.eleExport1, Me.Separator6, Me.eleClose1, Me.eleViewFields1, Me.Separator3, Me.eleFilterLayout1, Me.Separator8, Me.eleSaveCurrentDynamicFilter1})
        Me.Toolbar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.Toolbar.Key = "Toolbar"
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.RowIndex = 0
        Me.Toolbar.Size = New System.Drawing.Size(150, 26)
        Me.Toolbar.TabIndex = 0
        Me.Toolbar.Text = "Toolbar"
        Me.Toolbar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'eleShowFilter1
        '
        Me.eleShowFilter1.Key = "eleShowFilter"
        Me.eleShowFilter1.Name = "eleShowFilter1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'eleFilter1
        '
        Me.eleFilter1.Key = "eleFilter"
        Me.eleFilter1.Name = "eleFilter1"
        '
        'eleErase1
        '
        Me.eleErase1.Key = "eleErase"
        Me.eleErase1.Name = "eleErase1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'elePrint1
        '
        Me.elePrint1.Key = "elePrint"
        Me.elePrint1.Name = "elePrint1"
        '
        'eleExport1
        '
        Me.eleExport1.Key = "eleExport"
        Me.eleExport1.Name = "eleExport1"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'eleClose1
        '
        Me.eleClose1.Key = "eleClose"
        Me.eleClose1.Name = "eleClose1"
        '
        'eleViewFields1
        '
        Me.eleViewFields1.Key = "eleViewFields"
        Me.eleViewFields1.Name = "eleViewFields1"
        Me.eleViewFields1.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'eleFilterLayout1
        '
        Me.eleFilterLayout1.Key = "eleFilterLayout"
        Me.eleFilterLayout1.Name = "eleFilterLayout1"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'eleSaveCurrentDynamicFilter1
        '
        Me.eleSaveCurrentDynamicFilter1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.eleSaveCurrentDynamicFilter1.Key = "eleSaveCurrentDynamicFilter"
        Me.eleSaveCurrentDynamicFilter1.Name = "eleSaveCurrentDynamicFilter1"
        '
        'eleAlwaysOnTop
        '
        Me.eleAlwaysOnTop.Key = "eleAlwaysOnTop"
        Me.eleAlwaysOnTop.Name = "eleAlwaysOnTop"
        Me.eleAlwaysOnTop.Text = "Siempre en el tope"
        Me.eleAlwaysOnTop.ToolTipText = "Siempre en el tope"
        '
        'eleShowFilter
        '
        Me.eleShowFilter.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.eleShowFilter.CommandType = Janus.Windows.UI.CommandBars.CommandType.Check
        Me.eleShowFilter.Key = "eleShowFilter"
        Me.eleShowFilter.Name = "eleShowFilter"
        Me.eleShowFilter.Text = "Mostrar caja de criterios de selección"
        Me.eleShowFilter.ToolTipText = "Mostrar caja de criterios de selección"
        '
        'eleAutoHide
        '
        Me.eleAutoHide.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.eleAutoHide.CommandType = Janus.Windows.UI.CommandBars.CommandType.Check
        Me.eleAutoHide.Key = "eleAutoHide"
        Me.eleAutoHide.Name = "eleAutoHide"
        Me.eleAutoHide.Text = "Ocultar automáticamente la caja de criterios de selección"
        Me.eleAutoHide.ToolTipText = "Ocultar automáticamente la caja de criterios de selección"
        Me.eleAutoHide.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'eleGroup
        '
        Me.eleGroup.Checked = Janus.Windows.UI.InheritableBoolean.[False]
        Me.eleGroup.CommandType = Janus.Windows.UI.CommandBars.CommandType.Check
        Me.eleGroup.Key = "eleGroup"
        Me.eleGroup.Name = "eleGroup"
        Me.eleGroup.Text = "Mostrar caja agrupación"
        Me.eleGroup.ToolTipText = "Mostrar caja agrupación"
        '
        'eleCard
        '
        Me.eleCard.Checked = Janus.Windows.UI.InheritableBoolean.[True]
        Me.eleCard.CommandType = Janus.Windows.UI.CommandBars.CommandType.Check
        Me.eleCard.Key = "eleCard"
        Me.eleCard.Name = "eleCard"
        Me.eleCard.Text = "Mostrar registros en ficha"
        Me.eleCard.ToolTipText = "Mostrar registros en ficha"
        '
        'eleProperties
        '
        Me.eleProperties.Key = "eleProperties"
        Me.eleProperties.Name = "eleProperties"
        Me.eleProperties.Text = "Abrir caja de propiedades"
        Me.eleProperties.ToolTipText = "Abrir caja de propiedades"
        '
        'eleFilter
        '
        Me.eleFilter.Key = "eleFilter"
        Me.eleFilter.Name = "eleFilter"
        Me.eleFilter.Text = "Filtrar"
        Me.eleFilter.ToolTipText = "Filtrar"
        '
        'eleErase
        '
        Me.eleErase.Key = "eleErase"
        Me.eleErase.Name = "eleErase"
        Me.eleErase.Text = "Borrar criterios de selección"
        Me.eleErase.ToolTipText = "Borrar criterios de selección"
        '
        'elePrint
        '
        Me.elePrint.Key = "elePrint"
        Me.elePrint.Name = "elePrint"
        Me.elePrint.Text = "Imprimir"
        Me.elePrint.ToolTipText = "Imprimir"
        '
        'eleExport
        '
        Me.eleExport.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleExportExcel1, Me.eleExportExcelFormat1})
        Me.eleExport.Key = "eleExport"
        Me.eleExport.Name = "eleExport"
        Me.eleExport.Text = "Exportar"
        Me.eleExport.ToolTipText = "Exportar"
        '
        'eleExportExcel1
        '
        Me.eleExportExcel1.Key = "eleExportExcel"
        Me.eleExportExcel1.Name = "eleExportExcel1"
        '
        'eleExportXML
        '
        Me.eleExportXML.Key = "eleExportXML"
        Me.eleExportXML.Name = "eleExportXML"
        Me.eleExportXML.Text = "Exportar a XML"
        '
        'eleExportExcel
        '
        Me.eleExportExcel.Key = "eleExportExcel"
        Me.eleExportExcel.Name = "eleExportExcel"
        Me.eleExportExcel.Text = "Exportar a Excel sin formato"
        '
        'eleExportExcelFormat
        '
        Me.eleExportExcelFormat.Key = "eleExportExcelFormat"
        Me.eleExportExcelFormat.Name = "eleExportExcelFormat"
        Me.eleExportExcelFormat.Text = "Exportar a Excel con formato"
        '
        'eleExportCSV
        '
        Me.eleExportCSV.Key = "eleExportCSV"
        Me.eleExportCSV.Name = "eleExportCSV"
        Me.eleExportCSV.Text = "Exportar a CSV"
        '
        'eleClose
        '
        Me.eleClose.Key = "eleClose"
        Me.eleClose.Name = "eleClose"
        Me.eleClose.Text = "Cerrar"
        Me.eleClose.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'eleViewFields
        '
        Me.eleViewFields.Key = "eleViewFields"
        Me.eleViewFields.Name = "eleViewFields"
        Me.eleViewFields.Text = "Campos Vista"
        '
        'eleFilterLayout
        '
        Me.eleFilterLayout.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleSaveCurrentDynamicFilterAS1, Me.eleNewDynamicFilter1, Me.Separator1, Me.eleRemoveDynamicFilter1, Me.Separator2, Me.eleShowConfiguration1, Me.Separator7})
        Me.eleFilterLayout.Key = "eleFilterLayout"
        Me.eleFilterLayout.Name = "eleFilterLayout"
        Me.eleFilterLayout.Text = "Filtros Guardados"
        '
        'eleSaveCurrentDynamicFilterAS1
        '
        Me.eleSaveCurrentDynamicFilterAS1.Key = "eleSaveCurrentDynamicFilterAS"
        Me.eleSaveCurrentDynamicFilterAS1.Name = "eleSaveCurrentDynamicFilterAS1"
        '
        'eleNewDynamicFilter1
        '
        Me.eleNewDynamicFilter1.Key = "eleNewDynamicFilter"
        Me.eleNewDynamicFilter1.Name = "eleNewDynamicFilter1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'eleRemoveDynamicFilter1
        '
        Me.eleRemoveDynamicFilter1.Key = "eleRemoveDynamicFilter"
        Me.eleRemoveDynamicFilter1.Name = "eleRemoveDynamicFilter1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'eleShowConfiguration1
        '
        Me.eleShowConfiguration1.Key = "eleShowConfiguration"
        Me.eleShowConfiguration1.Name = "eleShowConfiguration1"
        '
        'Separator7
        '
        Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator7.Key = "Separator"
        Me.Separator7.Name = "Separator7"
        '
        'eleSaveCurrentDynamicFilter
        '
        Me.eleSaveCurrentDynamicFilter.Key = "eleSaveCurrentDynamicFilter"
        Me.eleSaveCurrentDynamicFilter.Name = "eleSaveCurrentDynamicFilter"
        Me.eleSaveCurrentDynamicFilter.Text = "Guardar Filtro"
        '
        'eleNewDynamicFilter
        '
        Me.eleNewDynamicFilter.Key = "eleNewDynamicFilter"
        Me.eleNewDynamicFilter.Name = "eleNewDynamicFilter"
        Me.eleNewDynamicFilter.Text = "Nuevo Filtro"
        '
        'eleSaveCurrentDynamicFilterAS
        '
        Me.eleSaveCurrentDynamicFilterAS.Key = "eleSaveCurrentDynamicFilterAS"
        Me.eleSaveCurrentDynamicFilterAS.Name = "eleSaveCurrentDynamicFilterAS"
        Me.eleSaveCurrentDynamicFilterAS.Text = "Guardar Filtro Como"
        '
        'eleRemoveDynamicFilter
        '
        Me.eleRemoveDynamicFilter.Key = "eleRemoveDynamicFilter"
        Me.eleRemoveDynamicFilter.Name = "eleRemoveDynamicFilter"
        Me.eleRemoveDynamicFilter.Text = "Eliminar Filtro"
        '
        'eleShowConfiguration
        '
        Me.eleShowConfiguration.Key = "eleShowConfiguration"
        Me.eleShowConfiguration.Name = "eleShowConfiguration"
        Me.eleShowConfiguration.Text = "Configuración Inicial"
        '
        'eleRemoveFilterField
        '
        Me.eleRemoveFilterField.Key = "eleRemoveFilterField"
        Me.eleRemoveFilterField.Name = "eleRemoveFilterField"
        Me.eleRemoveFilterField.Text = "Eliminar Criterio"
        '
        'eleRemoveResultField
        '
        Me.eleRemoveResultField.Key = "eleRemoveResultField"
        Me.eleRemoveResultField.Name = "eleRemoveResultField"
        '
        'ctxFilterCriteria
        '
        Me.ctxFilterCriteria.CommandManager = Me.UiCommandManager1
        Me.ctxFilterCriteria.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.eleRemoveFilterField1})
        Me.ctxFilterCriteria.Key = "ctxFilterCriteria"
        '
        'eleRemoveFilterField1
        '
        Me.eleRemoveFilterField1.Key = "eleRemoveFilterField"
        Me.eleRemoveFilterField1.Name = "eleRemoveFilterField1"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.TabIndex = 0
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.UiCommandManager1
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.TabIndex = 0
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.Toolbar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.Toolbar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(150, 26)
        Me.TopRebar1.TabIndex = 0
        '
        'fraFilter
        '
        Me.fraFilter.AllowDrop = True
        Me.fraFilter.BackColor = System.Drawing.SystemColors.Control
        Me.fraFilter.BackgroundStyle = Janus.Windows.EditControls.BackgroundStyle.Panel
        Me.fraFilter.Controls.Add(Me.pnlFilter)
        Me.fraFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraFilter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFilter.Location = New System.Drawing.Point(0, 26)
        Me.fraFilter.Name = "fraFilter"
        Me.fraFilter.Size = New System.Drawing.Size(520, 166)
        Me.fraFilter.TabIndex = 1
        Me.fraFilter.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'pnlFilter
        '
        Me.pnlFilter.AllowDrop = True
        Me.pnlFilter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFilter.BackColor = System.Drawing.Color.Transparent
        Me.pnlFilter.Location = New System.Drawing.Point(8, 15)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.Size = New System.Drawing.Size(504, 145)
        Me.pnlFilter.TabIndex = 0
        '
        'pnlResults
        '
        Me.pnlResults.Controls.Add(Me.GridAdvSearch)
        Me.pnlResults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlResults.Location = New System.Drawing.Point(0, 192)
        Me.pnlResults.Name = "pnlResults"
        Me.pnlResults.Size = New System.Drawing.Size(520, 208)
        Me.pnlResults.TabIndex = 3
        '
        'GridAdvSearch
        '
        Me.GridAdvSearch.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridAdvSearch.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridAdvSearch.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.GridAdvSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAdvSearch.EntityName = Nothing
        Me.GridAdvSearch.Location = New System.Drawing.Point(0, 0)
        Me.GridAdvSearch.Name = "GridAdvSearch"
        Me.GridAdvSearch.PrimaryDataFields = Nothing
        Me.GridAdvSearch.SecondaryDataFields = Nothing
        Me.GridAdvSearch.Size = New System.Drawing.Size(520, 208)
        Me.GridAdvSearch.TabIndex = 0
        Me.GridAdvSearch.ViewName = Nothing
        '
        'fraFields
        '
        Me.fraFields.Location = New System.Drawing.Point(384, 16)
        Me.fraFields.Name = "fraFields"
        Me.fraFields.Size = New System.Drawing.Size(72, 40)
        Me.fraFields.TabIndex = 4
        Me.fraFields.Text = "Campos Vista"
        Me.fraFields.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'eleExportExcelFormat1
        '
        Me.eleExportExcelFormat1.Key = "eleExportExcelFormat"
        Me.eleExportExcelFormat1.Name = "eleExportExcelFormat1"
        '
        'AdvancedSearchCtr
        '
        Me.Controls.Add(Me.fraFields)
        Me.Controls.Add(Me.pnlResults)
        Me.Controls.Add(Me.fraFilter)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "AdvancedSearchCtr"
        Me.Size = New System.Drawing.Size(520, 400)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxFilterCriteria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        CType(Me.fraFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFilter.ResumeLayout(False)
        Me.pnlResults.ResumeLayout(False)
        CType(Me.GridAdvSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region " Propiedades "
    Public ReadOnly Property AdvSearchInfo() As AdvancedSearchInfo
        Get
            ' Loaded on first read and then cached, so later changes to EntityName, BehaviourMode
            ' or mViewName do not reload it. If the service returns Nothing, the next read calls
            ' it again.
            If mAdvSearchInfo Is Nothing AndAlso EntityName IsNot Nothing Then
                ' A new service instance is created only on the load path, not on cached reads.
                Dim serv As New ApplicationService
                ' Any BehaviourMode other than Classic falls through to the Dynamic request below.
                If BehaviourMode = AdvSearchBehaviourMode.Classic Then
                    ' Classic mode passes no view name; only Dynamic mode uses mViewName.
                    mAdvSearchInfo = serv.GetAdvancedSearchInfo(EntityName, AdvSearchBehaviourMode.Classic, Nothing)
                Else
                    mAdvSearchInfo = serv.GetAdvancedSearchInfo(EntityName, AdvSearchBehaviourMode.Dynamic, mViewName)
                End If
            End If
            ' Nothing while EntityName is unset.
            Return mAdvSearchInfo
        End Get
    End Property

#End Region

End Class
