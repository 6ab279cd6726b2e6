Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.ProduccionOF.PlanificadorRecursos

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Planificador))
        Dim GridTrabajos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridTareas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridOTs_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.MenuBar = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.mnuAcciones1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAcciones")
        Me.mnuOpciones1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpciones")
        Me.ToolBar = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuActualizar2 = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizar")
        Me.mnuInicial2 = New Janus.Windows.UI.CommandBars.UICommand("mnuInicial")
        Me.mnuRefresh1 = New Janus.Windows.UI.CommandBars.UICommand("mnuRefresh")
        Me.mnuGuardar2 = New Janus.Windows.UI.CommandBars.UICommand("mnuGuardar")
        Me.mnuSavePlanificacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSavePlanificacion")
        Me.mnuLoadPlanificacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLoadPlanificacion")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuScroll1 = New Janus.Windows.UI.CommandBars.UICommand("mnuScroll")
        Me.mnuZoomOpt1 = New Janus.Windows.UI.CommandBars.UICommand("mnuZoom")
        Me.mnuMove1 = New Janus.Windows.UI.CommandBars.UICommand("mnuMove")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuHoy1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuHorario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHorario")
        Me.mnuDiario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDiario")
        Me.mnuMensual1 = New Janus.Windows.UI.CommandBars.UICommand("mnuMensual")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuPaneles1 = New Janus.Windows.UI.CommandBars.UICommand("mnuPaneles")
        Me.FilterPanel1 = New Janus.Windows.UI.CommandBars.UICommand("FilterPanel")
        Me.DeleteFilterPanel1 = New Janus.Windows.UI.CommandBars.UICommand("DeleteFilterPanel")
        Me.mnuAcciones = New Janus.Windows.UI.CommandBars.UICommand("mnuAcciones")
        Me.mnuActualizar1 = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizar")
        Me.mnuInicial1 = New Janus.Windows.UI.CommandBars.UICommand("mnuInicial")
        Me.mnuRefresh2 = New Janus.Windows.UI.CommandBars.UICommand("mnuRefresh")
        Me.mnuGuardar1 = New Janus.Windows.UI.CommandBars.UICommand("mnuGuardar")
        Me.mnuSavePlanificacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuSavePlanificacion")
        Me.mnuLoadPlanificacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuLoadPlanificacion")
        Me.mnuOpciones = New Janus.Windows.UI.CommandBars.UICommand("mnuOpciones")
        Me.mnuActualizar = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizar")
        Me.mnuGuardar = New Janus.Windows.UI.CommandBars.UICommand("mnuGuardar")
        Me.mnuZoomIn = New Janus.Windows.UI.CommandBars.UICommand("mnuZoomIn")
        Me.mnuScroll = New Janus.Windows.UI.CommandBars.UICommand("mnuScroll")
        Me.mnuMove = New Janus.Windows.UI.CommandBars.UICommand("mnuMove")
        Me.mnuInicial = New Janus.Windows.UI.CommandBars.UICommand("mnuInicial")
        Me.mnuHoy = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
        Me.mnuHorario = New Janus.Windows.UI.CommandBars.UICommand("mnuHorario")
        Me.mnuDiario = New Janus.Windows.UI.CommandBars.UICommand("mnuDiario")
        Me.mnuMensual = New Janus.Windows.UI.CommandBars.UICommand("mnuMensual")
        Me.mnuRefresh = New Janus.Windows.UI.CommandBars.UICommand("mnuRefresh")
        Me.mnuUndoZoom = New Janus.Windows.UI.CommandBars.UICommand("mnuUndoZoom")
        Me.mnuZoom = New Janus.Windows.UI.CommandBars.UICommand("mnuZoom")
        Me.mnuZoom2 = New Janus.Windows.UI.CommandBars.UICommand("mnuZoomIn")
        Me.mnuUndoZoom2 = New Janus.Windows.UI.CommandBars.UICommand("mnuUndoZoom")
        Me.mnuSavePlanificacion = New Janus.Windows.UI.CommandBars.UICommand("mnuSavePlanificacion")
        Me.mnuLoadPlanificacion = New Janus.Windows.UI.CommandBars.UICommand("mnuLoadPlanificacion")
        Me.mnuPaneles = New Janus.Windows.UI.CommandBars.UICommand("mnuPaneles")
        Me.FilterPanel = New Janus.Windows.UI.CommandBars.UICommand("FilterPanel")
        Me.DeleteFilterPanel = New Janus.Windows.UI.CommandBars.UICommand("DeleteFilterPanel")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CFControl1 = New CFControl()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanelTrabajos = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiCITrabajos = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanelContainerTrabajos = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.pnlOficios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridTrabajos = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FraCriteriosTrabajos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblOperarioTrabajos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOperarioTrabajos = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.chkFiltrarOperariosTrabajos = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblFechaInicioTrabajos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaFinTrabajos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaFinTrabajos = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaInicioTrabajos = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblObraTrabajos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTrabajoTrabajos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvObraTrabajos = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvTrabajoTrabajos = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblOficioTrabajos = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOficioTrabajos = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.uiPanelTareas = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiCITareas = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanelContainerTareas = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.pnlTareas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridTareas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FraCriteriosTareas = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblOperarioTareas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOperarioTareas = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblTarea = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDTarea = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.chkFiltrarOperariosTareas = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblFechaInicioTareas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaFinTareas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaFinTareas = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaInicioTareas = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblObraTareas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTrabajoTareas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvObraTareas = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvTrabajoTareas = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblOficioTareas = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOficioTareas = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.uiPanelOTs = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiCIOTs = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanelContainerOTs = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.pnlOTs = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridOTs = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.FraCriteriosOTs = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblNumOT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDOT = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFechaInicioOTsDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFechaInicioOTsHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaInicioOTsHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaInicioOTsDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.chkFiltrarOperariosOTs = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblOficioOT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvOficioOTs = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanelGroup()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.uiPanelTrabajos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelTrabajos.SuspendLayout()
        CType(Me.uiCITrabajos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiCITrabajos.SuspendLayout()
        Me.uiPanelContainerTrabajos.SuspendLayout()
        Me.pnlOficios.suspendlayout()
        CType(Me.GridTrabajos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCriteriosTrabajos.SuspendLayout()
        CType(Me.uiPanelTareas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelTareas.SuspendLayout()
        CType(Me.uiCITareas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiCITareas.SuspendLayout()
        Me.uiPanelContainerTareas.SuspendLayout()
        Me.pnlTareas.suspendlayout()
        CType(Me.GridTareas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCriteriosTareas.SuspendLayout()
        CType(Me.uiPanelOTs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelOTs.SuspendLayout()
        CType(Me.uiCIOTs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiCIOTs.SuspendLayout()
        Me.uiPanelContainerOTs.SuspendLayout()
        Me.pnlOTs.suspendlayout()
        CType(Me.GridOTs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCriteriosOTs.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.MenuBar, Me.ToolBar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAcciones, Me.mnuOpciones, Me.mnuActualizar, Me.mnuGuardar, Me.mnuZoomIn, Me.mnuScroll, Me.mnuMove, Me.mnuInicial, Me.mnuHoy, Me.mnuHorario, Me.mnuDiario, Me.mnuMensual, Me.mnuRefresh, Me.mnuUndoZoom, Me.mnuZoom, Me.mnuSavePlanificacion, Me.mnuLoadPlanificacion, Me.mnuPaneles, Me.FilterPanel, Me.DeleteFilterPanel})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.Id = New System.Guid("9ba6ee60-f0e8-4737-8bc6-2ccee89bdd9c")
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
        'MenuBar
        '
        Me.MenuBar.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.Menu
        Me.MenuBar.CommandManager = Me.UiCommandManager1
        Me.MenuBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAcciones1, Me.mnuOpciones1})
        Me.MenuBar.Key = "Menubar"
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.RowIndex = 0
        Me.MenuBar.Size = New System.Drawing.Size(828, 26)
        Me.MenuBar.Text = "CommandBar1"
        '
        'mnuAcciones1
        '
        Me.mnuAcciones1.Key = "mnuAcciones"
        Me.mnuAcciones1.Name = "mnuAcciones1"
        '
        'mnuOpciones1
        '
        Me.mnuOpciones1.Key = "mnuOpciones"
        Me.mnuOpciones1.Name = "mnuOpciones1"
        '
        'ToolBar
        '
        Me.ToolBar.CommandManager = Me.UiCommandManager1
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator3, Me.mnuActualizar2, Me.mnuInicial2, Me.mnuRefresh1, Me.mnuGuardar2, Me.mnuSavePlanificacion1, Me.mnuLoadPlanificacion1, Me.Separator1, Me.mnuScroll1, Me.mnuZoomOpt1, Me.mnuMove1, Me.Separator4, Me.mnuHoy1, Me.Separator5, Me.mnuHorario1, Me.mnuDiario1, Me.mnuMensual1, Me.Separator6, Me.mnuPaneles1, Me.FilterPanel1, Me.DeleteFilterPanel1})
        Me.ToolBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ToolBar.FloatingLocation = New System.Drawing.Point(38, 171)
        Me.ToolBar.FloatingSize = New System.Drawing.Size(232, 22)
        Me.ToolBar.Key = "ToolBar"
        Me.ToolBar.Location = New System.Drawing.Point(0, 26)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RowIndex = 1
        Me.ToolBar.Size = New System.Drawing.Size(471, 28)
        Me.ToolBar.Text = "CommandBar2"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'mnuActualizar2
        '
        Me.mnuActualizar2.Key = "mnuActualizar"
        Me.mnuActualizar2.Name = "mnuActualizar2"
        '
        'mnuInicial2
        '
        Me.mnuInicial2.Key = "mnuInicial"
        Me.mnuInicial2.Name = "mnuInicial2"
        '
        'mnuRefresh1
        '
        Me.mnuRefresh1.Key = "mnuRefresh"
        Me.mnuRefresh1.Name = "mnuRefresh1"
        '
        'mnuGuardar2
        '
        Me.mnuGuardar2.Key = "mnuGuardar"
        Me.mnuGuardar2.Name = "mnuGuardar2"
        '
        'mnuSavePlanificacion1
        '
        Me.mnuSavePlanificacion1.Key = "mnuSavePlanificacion"
        Me.mnuSavePlanificacion1.Name = "mnuSavePlanificacion1"
        '
        'mnuLoadPlanificacion1
        '
        Me.mnuLoadPlanificacion1.Key = "mnuLoadPlanificacion"
        Me.mnuLoadPlanificacion1.Name = "mnuLoadPlanificacion1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'mnuScroll1
        '
        Me.mnuScroll1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.mnuScroll1.Key = "mnuScroll"
        Me.mnuScroll1.Name = "mnuScroll1"
        '
        'mnuZoomOpt1
        '
        Me.mnuZoomOpt1.Key = "mnuZoom"
        Me.mnuZoomOpt1.Name = "mnuZoomOpt1"
        '
        'mnuMove1
        '
        Me.mnuMove1.Key = "mnuMove"
        Me.mnuMove1.Name = "mnuMove1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'mnuHoy1
        '
        Me.mnuHoy1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.mnuHoy1.Key = "mnuHoy"
        Me.mnuHoy1.Name = "mnuHoy1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'mnuHorario1
        '
        Me.mnuHorario1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Text
        Me.mnuHorario1.Key = "mnuHorario"
        Me.mnuHorario1.Name = "mnuHorario1"
        '
        'mnuDiario1
        '
        Me.mnuDiario1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Text
        Me.mnuDiario1.Key = "mnuDiario"
        Me.mnuDiario1.Name = "mnuDiario1"
        '
        'mnuMensual1
        '
        Me.mnuMensual1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Text
        Me.mnuMensual1.Key = "mnuMensual"
        Me.mnuMensual1.Name = "mnuMensual1"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'mnuPaneles1
        '
        Me.mnuPaneles1.Key = "mnuPaneles"
        Me.mnuPaneles1.Name = "mnuPaneles1"
        '
        'FilterPanel1
        '
        Me.FilterPanel1.Key = "FilterPanel"
        Me.FilterPanel1.Name = "FilterPanel1"
        '
        'DeleteFilterPanel1
        '
        Me.DeleteFilterPanel1.Key = "DeleteFilterPanel"
        Me.DeleteFilterPanel1.Name = "DeleteFilterPanel1"
        '
        'mnuAcciones
        '
        Me.mnuAcciones.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuActualizar1, Me.mnuInicial1, Me.mnuRefresh2, Me.mnuGuardar1, Me.mnuSavePlanificacion2, Me.mnuLoadPlanificacion2})
        Me.mnuAcciones.Key = "mnuAcciones"
        Me.mnuAcciones.Name = "mnuAcciones"
        Me.mnuAcciones.Text = "Acciones"
        '
        'mnuActualizar1
        '
        Me.mnuActualizar1.Key = "mnuActualizar"
        Me.mnuActualizar1.Name = "mnuActualizar1"
        '
        'mnuInicial1
        '
        Me.mnuInicial1.Key = "mnuInicial"
        Me.mnuInicial1.Name = "mnuInicial1"
        '
        'mnuRefresh2
        '
        Me.mnuRefresh2.Key = "mnuRefresh"
        Me.mnuRefresh2.Name = "mnuRefresh2"
        '
        'mnuGuardar1
        '
        Me.mnuGuardar1.Key = "mnuGuardar"
        Me.mnuGuardar1.Name = "mnuGuardar1"
        Me.mnuGuardar1.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'mnuSavePlanificacion2
        '
        Me.mnuSavePlanificacion2.Key = "mnuSavePlanificacion"
        Me.mnuSavePlanificacion2.Name = "mnuSavePlanificacion2"
        '
        'mnuLoadPlanificacion2
        '
        Me.mnuLoadPlanificacion2.Key = "mnuLoadPlanificacion"
        Me.mnuLoadPlanificacion2.Name = "mnuLoadPlanificacion2"
        '
        'mnuOpciones
        '
        Me.mnuOpciones.Key = "mnuOpciones"
        Me.mnuOpciones.Name = "mnuOpciones"
        Me.mnuOpciones.Text = "Opciones"
        '
        'mnuActualizar
        '
        Me.mnuActualizar.Icon = CType(resources.GetObject("mnuActualizar.Icon"), System.Drawing.Icon)
        Me.mnuActualizar.Key = "mnuActualizar"
        Me.mnuActualizar.Name = "mnuActualizar"
        Me.mnuActualizar.Text = "Actualizar Calendario"
        Me.mnuActualizar.ToolTipText = "Actualizar el calendario de los operarios"
        '
        'mnuGuardar
        '
        Me.mnuGuardar.Icon = CType(resources.GetObject("mnuGuardar.Icon"), System.Drawing.Icon)
        Me.mnuGuardar.Key = "mnuGuardar"
        Me.mnuGuardar.Name = "mnuGuardar"
        Me.mnuGuardar.Text = "Guardar Cambios"
        Me.mnuGuardar.ToolTipText = "Guardar cambios realizados"
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Icon = CType(resources.GetObject("mnuZoomIn.Icon"), System.Drawing.Icon)
        Me.mnuZoomIn.Key = "mnuZoomIn"
        Me.mnuZoomIn.Name = "mnuZoomIn"
        Me.mnuZoomIn.Text = "Zoom"
        Me.mnuZoomIn.ToolTipText = "Zoom"
        '
        'mnuScroll
        '
        Me.mnuScroll.Icon = CType(resources.GetObject("mnuScroll.Icon"), System.Drawing.Icon)
        Me.mnuScroll.Key = "mnuScroll"
        Me.mnuScroll.Name = "mnuScroll"
        Me.mnuScroll.Text = "Scroll"
        Me.mnuScroll.ToolTipText = "Navegar"
        '
        'mnuMove
        '
        Me.mnuMove.Icon = CType(resources.GetObject("mnuMove.Icon"), System.Drawing.Icon)
        Me.mnuMove.Key = "mnuMove"
        Me.mnuMove.Name = "mnuMove"
        Me.mnuMove.Text = "Mover"
        Me.mnuMove.ToolTipText = "Mover trabajos"
        '
        'mnuInicial
        '
        Me.mnuInicial.Icon = CType(resources.GetObject("mnuInicial.Icon"), System.Drawing.Icon)
        Me.mnuInicial.Key = "mnuInicial"
        Me.mnuInicial.Name = "mnuInicial"
        Me.mnuInicial.Text = "Situación Inicial"
        Me.mnuInicial.ToolTipText = "Volver a la situación inicial"
        '
        'mnuHoy
        '
        Me.mnuHoy.Key = "mnuHoy"
        Me.mnuHoy.Name = "mnuHoy"
        Me.mnuHoy.Text = "Hoy"
        Me.mnuHoy.ToolTipText = "Ir a hoy"
        '
        'mnuHorario
        '
        Me.mnuHorario.Image = CType(resources.GetObject("mnuHorario.Image"), System.Drawing.Image)
        Me.mnuHorario.Key = "mnuHorario"
        Me.mnuHorario.Name = "mnuHorario"
        Me.mnuHorario.Text = "Horario"
        Me.mnuHorario.ToolTipText = "Ver escala en horas"
        '
        'mnuDiario
        '
        Me.mnuDiario.Icon = CType(resources.GetObject("mnuDiario.Icon"), System.Drawing.Icon)
        Me.mnuDiario.Key = "mnuDiario"
        Me.mnuDiario.Name = "mnuDiario"
        Me.mnuDiario.Text = "Diario"
        Me.mnuDiario.ToolTipText = "Ver escala en días"
        '
        'mnuMensual
        '
        Me.mnuMensual.Icon = CType(resources.GetObject("mnuMensual.Icon"), System.Drawing.Icon)
        Me.mnuMensual.Key = "mnuMensual"
        Me.mnuMensual.Name = "mnuMensual"
        Me.mnuMensual.Text = "Mensual"
        Me.mnuMensual.ToolTipText = "Ver escala en meses"
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Icon = CType(resources.GetObject("mnuRefresh.Icon"), System.Drawing.Icon)
        Me.mnuRefresh.Key = "mnuRefresh"
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Text = "Refrescar"
        Me.mnuRefresh.ToolTipText = "Refrescar planificador"
        '
        'mnuUndoZoom
        '
        Me.mnuUndoZoom.Icon = CType(resources.GetObject("mnuUndoZoom.Icon"), System.Drawing.Icon)
        Me.mnuUndoZoom.Key = "mnuUndoZoom"
        Me.mnuUndoZoom.Name = "mnuUndoZoom"
        Me.mnuUndoZoom.Text = "Deshacer Zoom"
        Me.mnuUndoZoom.ToolTipText = "Deshacer Zoom"
        '
        'mnuZoom
        '
        Me.mnuZoom.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuZoom2, Me.mnuUndoZoom2})
        Me.mnuZoom.Key = "mnuZoom"
        Me.mnuZoom.Name = "mnuZoom"
        '
        'mnuZoom2
        '
        Me.mnuZoom2.Key = "mnuZoomIn"
        Me.mnuZoom2.Name = "mnuZoom2"
        '
        'mnuUndoZoom2
        '
        Me.mnuUndoZoom2.Key = "mnuUndoZoom"
        Me.mnuUndoZoom2.Name = "mnuUndoZoom2"
        '
        'mnuSavePlanificacion
        '
        Me.mnuSavePlanificacion.Image = CType(resources.GetObject("mnuSavePlanificacion.Image"), System.Drawing.Image)
        Me.mnuSavePlanificacion.Key = "mnuSavePlanificacion"
        Me.mnuSavePlanificacion.Name = "mnuSavePlanificacion"
        Me.mnuSavePlanificacion.Text = "Guardar Planificación"
        Me.mnuSavePlanificacion.ToolTipText = "Guardar planificación"
        Me.mnuSavePlanificacion.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'mnuLoadPlanificacion
        '
        Me.mnuLoadPlanificacion.Icon = CType(resources.GetObject("mnuLoadPlanificacion.Icon"), System.Drawing.Icon)
        Me.mnuLoadPlanificacion.Key = "mnuLoadPlanificacion"
        Me.mnuLoadPlanificacion.Name = "mnuLoadPlanificacion"
        Me.mnuLoadPlanificacion.Text = "Cargar Planificación"
        Me.mnuLoadPlanificacion.ToolTipText = "Cargar planificación"
        Me.mnuLoadPlanificacion.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'mnuPaneles
        '
        Me.mnuPaneles.Icon = CType(resources.GetObject("mnuPaneles.Icon"), System.Drawing.Icon)
        Me.mnuPaneles.Key = "mnuPaneles"
        Me.mnuPaneles.Name = "mnuPaneles"
        Me.mnuPaneles.Text = "Paneles"
        Me.mnuPaneles.ToolTipText = "Ver Trabajos / Tareas / Ordenes Trabajo"
        '
        'FilterPanel
        '
        Me.FilterPanel.Icon = CType(resources.GetObject("FilterPanel.Icon"), System.Drawing.Icon)
        Me.FilterPanel.Key = "FilterPanel"
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Text = "Filtrar"
        Me.FilterPanel.ToolTipText = "Filtrar"
        Me.FilterPanel.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'DeleteFilterPanel
        '
        Me.DeleteFilterPanel.Icon = CType(resources.GetObject("DeleteFilterPanel.Icon"), System.Drawing.Icon)
        Me.DeleteFilterPanel.Key = "DeleteFilterPanel"
        Me.DeleteFilterPanel.Name = "DeleteFilterPanel"
        Me.DeleteFilterPanel.Text = "Limpiar Filtros"
        Me.DeleteFilterPanel.ToolTipText = "Limpiar Filtros"
        Me.DeleteFilterPanel.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 24)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 444)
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
        Me.TopRebar1.Size = New System.Drawing.Size(828, 54)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CFControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 57)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(822, 61)
        Me.Panel1.TabIndex = 2
        '
        'CFControl1
        '
        Me.CFControl1.AllowDrop = True
        Me.CFControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CFControl1.Location = New System.Drawing.Point(0, 0)
        Me.CFControl1.Name = "CFControl1"
        Me.CFControl1.Size = New System.Drawing.Size(822, 61)
        Me.CFControl1.TabIndex = 1
        Me.CFControl1.ViewIcons = False
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.ActiveCaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionFormatStyle.ForeColor = System.Drawing.Color.White
        Me.UiPanelManager1.DefaultPanelSettings.CaptionStyle = Janus.Windows.UI.Dock.PanelCaptionStyle.Dark
        Me.UiPanelManager1.DefaultPanelSettings.ImageSize = New System.Drawing.Size(20, 20)
        Me.uiPanel0.Id = New System.Guid("9eefd869-c066-4cd0-affe-46dd849e5ed6")
        Me.uiPanel0.StaticGroup = True
        Me.uiPanelTrabajos.Id = New System.Guid("78db5bfb-42ac-4ea8-ab2c-48107a9112ad")
        Me.uiPanelTrabajos.StaticGroup = True
        Me.uiCITrabajos.Id = New System.Guid("eeee4b44-0263-4e35-ade4-3dd4583a8cdc")
        Me.uiPanelTrabajos.Panels.Add(Me.uiCITrabajos)
        Me.uiPanel0.Panels.Add(Me.uiPanelTrabajos)
        Me.uiPanelTareas.Id = New System.Guid("59f3969b-f12b-4af9-8493-315c3988271c")
        Me.uiPanelTareas.StaticGroup = True
        Me.uiCITareas.Id = New System.Guid("080afb6e-af73-4427-90fb-704f704044c3")
        Me.uiPanelTareas.Panels.Add(Me.uiCITareas)
        Me.uiPanel0.Panels.Add(Me.uiPanelTareas)
        Me.uiPanelOTs.Id = New System.Guid("6f35351f-3537-48fc-aaec-4d5ae6452cdd")
        Me.uiPanelOTs.StaticGroup = True
        Me.uiCIOTs.Id = New System.Guid("a50287d1-513a-4f8d-96df-5abbbe28e009")
        Me.uiPanelOTs.Panels.Add(Me.uiCIOTs)
        Me.uiPanel0.Panels.Add(Me.uiPanelOTs)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("9eefd869-c066-4cd0-affe-46dd849e5ed6"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, Janus.Windows.UI.Dock.PanelDockStyle.Bottom, True, New System.Drawing.Size(822, 347), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("78db5bfb-42ac-4ea8-ab2c-48107a9112ad"), New System.Guid("9eefd869-c066-4cd0-affe-46dd849e5ed6"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("eeee4b44-0263-4e35-ade4-3dd4583a8cdc"), New System.Guid("78db5bfb-42ac-4ea8-ab2c-48107a9112ad"), 112, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("59f3969b-f12b-4af9-8493-315c3988271c"), New System.Guid("9eefd869-c066-4cd0-affe-46dd849e5ed6"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("080afb6e-af73-4427-90fb-704f704044c3"), New System.Guid("59f3969b-f12b-4af9-8493-315c3988271c"), 276, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("6f35351f-3537-48fc-aaec-4d5ae6452cdd"), New System.Guid("9eefd869-c066-4cd0-affe-46dd849e5ed6"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed, True, -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a50287d1-513a-4f8d-96df-5abbbe28e009"), New System.Guid("6f35351f-3537-48fc-aaec-4d5ae6452cdd"), 276, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("9eefd869-c066-4cd0-affe-46dd849e5ed6"), Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator, True, New System.Drawing.Point(176, 176), New System.Drawing.Size(200, 200), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("78db5bfb-42ac-4ea8-ab2c-48107a9112ad"), New System.Guid("9eefd869-c066-4cd0-affe-46dd849e5ed6"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed, True, -1, False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("eeee4b44-0263-4e35-ade4-3dd4583a8cdc"), New System.Guid("78db5bfb-42ac-4ea8-ab2c-48107a9112ad"), 112, False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("59f3969b-f12b-4af9-8493-315c3988271c"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("080afb6e-af73-4427-90fb-704f704044c3"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("6f35351f-3537-48fc-aaec-4d5ae6452cdd"), Janus.Windows.UI.Dock.PanelGroupStyle.Tabbed, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("a50287d1-513a-4f8d-96df-5abbbe28e009"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        Me.uiPanel0.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.FloatingLocation = New System.Drawing.Point(176, 176)
        Me.uiPanel0.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.OutlookNavigator
        Me.uiPanel0.Location = New System.Drawing.Point(3, 118)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.SelectedPanel = Me.uiPanelTrabajos
        Me.uiPanel0.Size = New System.Drawing.Size(822, 347)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        Me.uiPanel0.VisibleOutlookButtons = 0
        '
        'uiPanelTrabajos
        '
        Me.uiPanelTrabajos.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.uiPanelTrabajos.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[True]
        Me.uiPanelTrabajos.Icon = CType(resources.GetObject("uiPanelTrabajos.Icon"), System.Drawing.Icon)
        Me.uiPanelTrabajos.Location = New System.Drawing.Point(0, 4)
        Me.uiPanelTrabajos.Name = "uiPanelTrabajos"
        Me.uiPanelTrabajos.Size = New System.Drawing.Size(822, 305)
        Me.uiPanelTrabajos.TabIndex = 4
        Me.uiPanelTrabajos.Text = "Trabajos"
        '
        'uiCITrabajos
        '
        Me.uiCITrabajos.CaptionDisplayMode = Janus.Windows.UI.Dock.PanelCaptionDisplayMode.TextBeside
        Me.uiCITrabajos.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCITrabajos.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCITrabajos.Icon = CType(resources.GetObject("uiCITrabajos.Icon"), System.Drawing.Icon)
        Me.uiCITrabajos.InnerContainer = Me.uiPanelContainerTrabajos
        Me.uiCITrabajos.Location = New System.Drawing.Point(0, 27)
        Me.uiCITrabajos.Name = "uiCITrabajos"
        Me.uiCITrabajos.Size = New System.Drawing.Size(822, 278)
        Me.uiCITrabajos.TabIndex = 4
        Me.uiCITrabajos.Text = "Trabajos"
        '
        'uiPanelContainerTrabajos
        '
        Me.uiPanelContainerTrabajos.Controls.Add(Me.pnlOficios)
        Me.uiPanelContainerTrabajos.Location = New System.Drawing.Point(1, 1)
        Me.uiPanelContainerTrabajos.Name = "uiPanelContainerTrabajos"
        Me.uiPanelContainerTrabajos.Size = New System.Drawing.Size(820, 276)
        Me.uiPanelContainerTrabajos.TabIndex = 0
        '
        'pnlOficios
        '
        Me.pnlOficios.Controls.Add(Me.GridTrabajos)
        Me.pnlOficios.Controls.Add(Me.FraCriteriosTrabajos)
        Me.pnlOficios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOficios.Location = New System.Drawing.Point(0, 0)
        Me.pnlOficios.Name = "pnlOficios"
        Me.pnlOficios.Size = New System.Drawing.Size(820, 276)
        Me.pnlOficios.TabIndex = 0
        '
        'GridTrabajos
        '
        Me.GridTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridTrabajos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridTrabajos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridTrabajos_DesignTimeLayout.LayoutString = resources.GetString("GridTrabajos_DesignTimeLayout.LayoutString")
        Me.GridTrabajos.DesignTimeLayout = GridTrabajos_DesignTimeLayout
        Me.GridTrabajos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTrabajos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridTrabajos.EntityName = ""
        Me.GridTrabajos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GridTrabajos.Location = New System.Drawing.Point(0, 0)
        Me.GridTrabajos.Name = "GridTrabajos"
        Me.GridTrabajos.PrimaryDataFields = Nothing
        Me.GridTrabajos.SecondaryDataFields = Nothing
        Me.GridTrabajos.Size = New System.Drawing.Size(820, 201)
        Me.GridTrabajos.TabIndex = 2
        Me.GridTrabajos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridTrabajos.ViewName = ""
        '
        'FraCriteriosTrabajos
        '
        Me.FraCriteriosTrabajos.Controls.Add(Me.lblOperarioTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.AdvOperarioTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.chkFiltrarOperariosTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.lblFechaInicioTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.lblFechaFinTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.cbxFechaFinTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.cbxFechaInicioTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.lblObraTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.lblTrabajoTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.AdvObraTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.AdvTrabajoTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.lblOficioTrabajos)
        Me.FraCriteriosTrabajos.Controls.Add(Me.AdvOficioTrabajos)
        Me.FraCriteriosTrabajos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriteriosTrabajos.Location = New System.Drawing.Point(0, 201)
        Me.FraCriteriosTrabajos.Name = "FraCriteriosTrabajos"
        Me.FraCriteriosTrabajos.Size = New System.Drawing.Size(820, 75)
        Me.FraCriteriosTrabajos.TabIndex = 1
        Me.FraCriteriosTrabajos.TabStop = False
        Me.FraCriteriosTrabajos.Text = "Criterios de Selección"
        '
        'lblOperarioTrabajos
        '
        Me.lblOperarioTrabajos.Location = New System.Drawing.Point(405, 52)
        Me.lblOperarioTrabajos.Name = "lblOperarioTrabajos"
        Me.lblOperarioTrabajos.Size = New System.Drawing.Size(57, 13)
        Me.lblOperarioTrabajos.TabIndex = 145
        Me.lblOperarioTrabajos.Text = "Operario"
        '
        'AdvOperarioTrabajos
        '
        Me.AdvOperarioTrabajos.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperarioTrabajos.EntityName = "Operario"
        Me.AdvOperarioTrabajos.Location = New System.Drawing.Point(466, 47)
        Me.AdvOperarioTrabajos.Name = "AdvOperarioTrabajos"
        Me.AdvOperarioTrabajos.SecondaryDataFields = "IdOperario"
        Me.AdvOperarioTrabajos.Size = New System.Drawing.Size(103, 23)
        Me.AdvOperarioTrabajos.TabIndex = 4
        '
        'chkFiltrarOperariosTrabajos
        '
        Me.chkFiltrarOperariosTrabajos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFiltrarOperariosTrabajos.Enabled = False
        Me.chkFiltrarOperariosTrabajos.Location = New System.Drawing.Point(599, 46)
        Me.chkFiltrarOperariosTrabajos.Name = "chkFiltrarOperariosTrabajos"
        Me.chkFiltrarOperariosTrabajos.Size = New System.Drawing.Size(215, 26)
        Me.chkFiltrarOperariosTrabajos.TabIndex = 6
        Me.chkFiltrarOperariosTrabajos.Text = "Ver sólo los Operarios del Oficio seleccionado"
        '
        'lblFechaInicioTrabajos
        '
        Me.lblFechaInicioTrabajos.Location = New System.Drawing.Point(202, 27)
        Me.lblFechaInicioTrabajos.Name = "lblFechaInicioTrabajos"
        Me.lblFechaInicioTrabajos.Size = New System.Drawing.Size(97, 13)
        Me.lblFechaInicioTrabajos.TabIndex = 128
        Me.lblFechaInicioTrabajos.Tag = ""
        Me.lblFechaInicioTrabajos.Text = "Fecha Inicio >="
        '
        'lblFechaFinTrabajos
        '
        Me.lblFechaFinTrabajos.Location = New System.Drawing.Point(202, 52)
        Me.lblFechaFinTrabajos.Name = "lblFechaFinTrabajos"
        Me.lblFechaFinTrabajos.Size = New System.Drawing.Size(82, 13)
        Me.lblFechaFinTrabajos.TabIndex = 127
        Me.lblFechaFinTrabajos.Tag = ""
        Me.lblFechaFinTrabajos.Text = "Fecha Fin <="
        '
        'cbxFechaFinTrabajos
        '
        Me.cbxFechaFinTrabajos.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinTrabajos.Location = New System.Drawing.Point(303, 49)
        Me.cbxFechaFinTrabajos.Name = "cbxFechaFinTrabajos"
        Me.cbxFechaFinTrabajos.Size = New System.Drawing.Size(84, 21)
        Me.cbxFechaFinTrabajos.TabIndex = 3
        '
        'cbxFechaInicioTrabajos
        '
        Me.cbxFechaInicioTrabajos.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioTrabajos.Location = New System.Drawing.Point(303, 23)
        Me.cbxFechaInicioTrabajos.Name = "cbxFechaInicioTrabajos"
        Me.cbxFechaInicioTrabajos.Size = New System.Drawing.Size(84, 21)
        Me.cbxFechaInicioTrabajos.TabIndex = 2
        '
        'lblObraTrabajos
        '
        Me.lblObraTrabajos.Location = New System.Drawing.Point(22, 25)
        Me.lblObraTrabajos.Name = "lblObraTrabajos"
        Me.lblObraTrabajos.Size = New System.Drawing.Size(57, 13)
        Me.lblObraTrabajos.TabIndex = 98
        Me.lblObraTrabajos.Tag = ""
        Me.lblObraTrabajos.Text = "Proyecto"
        '
        'lblTrabajoTrabajos
        '
        Me.lblTrabajoTrabajos.Location = New System.Drawing.Point(22, 52)
        Me.lblTrabajoTrabajos.Name = "lblTrabajoTrabajos"
        Me.lblTrabajoTrabajos.Size = New System.Drawing.Size(51, 13)
        Me.lblTrabajoTrabajos.TabIndex = 99
        Me.lblTrabajoTrabajos.Tag = ""
        Me.lblTrabajoTrabajos.Text = "Trabajo"
        '
        'AdvObraTrabajos
        '
        Me.AdvObraTrabajos.DisabledBackColor = System.Drawing.Color.White
        Me.AdvObraTrabajos.DisplayField = "NObra"
        Me.AdvObraTrabajos.EntityName = "ObraCabecera"
        Me.AdvObraTrabajos.Location = New System.Drawing.Point(82, 21)
        Me.AdvObraTrabajos.Name = "AdvObraTrabajos"
        Me.AdvObraTrabajos.SecondaryDataFields = "IDObra"
        Me.AdvObraTrabajos.Size = New System.Drawing.Size(103, 23)
        Me.AdvObraTrabajos.TabIndex = 0
        Me.AdvObraTrabajos.ViewName = "tbObraCabecera"
        '
        'AdvTrabajoTrabajos
        '
        Me.AdvTrabajoTrabajos.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTrabajoTrabajos.DisplayField = "CodTrabajo"
        Me.AdvTrabajoTrabajos.EntityName = "ObraTrabajo"
        Me.AdvTrabajoTrabajos.Location = New System.Drawing.Point(82, 47)
        Me.AdvTrabajoTrabajos.Name = "AdvTrabajoTrabajos"
        Me.AdvTrabajoTrabajos.SecondaryDataFields = "IDTrabajo"
        Me.AdvTrabajoTrabajos.Size = New System.Drawing.Size(103, 23)
        Me.AdvTrabajoTrabajos.TabIndex = 1
        Me.AdvTrabajoTrabajos.ViewName = "tbObraTrabajo"
        '
        'lblOficioTrabajos
        '
        Me.lblOficioTrabajos.Location = New System.Drawing.Point(599, 27)
        Me.lblOficioTrabajos.Name = "lblOficioTrabajos"
        Me.lblOficioTrabajos.Size = New System.Drawing.Size(39, 13)
        Me.lblOficioTrabajos.TabIndex = 1
        Me.lblOficioTrabajos.Text = "Oficio"
        '
        'AdvOficioTrabajos
        '
        Me.AdvOficioTrabajos.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOficioTrabajos.EntityName = "Oficio"
        Me.AdvOficioTrabajos.Location = New System.Drawing.Point(642, 21)
        Me.AdvOficioTrabajos.Name = "AdvOficioTrabajos"
        Me.AdvOficioTrabajos.SecondaryDataFields = "IdOficio"
        Me.AdvOficioTrabajos.Size = New System.Drawing.Size(103, 23)
        Me.AdvOficioTrabajos.TabIndex = 5
        '
        'uiPanelTareas
        '
        Me.uiPanelTareas.Icon = CType(resources.GetObject("uiPanelTareas.Icon"), System.Drawing.Icon)
        Me.uiPanelTareas.Location = New System.Drawing.Point(0, 4)
        Me.uiPanelTareas.Name = "uiPanelTareas"
        Me.uiPanelTareas.Size = New System.Drawing.Size(822, 305)
        Me.uiPanelTareas.TabIndex = 4
        Me.uiPanelTareas.Text = "Tareas"
        Me.uiPanelTareas.VisibleOutlookButtons = 0
        '
        'uiCITareas
        '
        Me.uiCITareas.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCITareas.InnerContainer = Me.uiPanelContainerTareas
        Me.uiCITareas.Location = New System.Drawing.Point(0, 27)
        Me.uiCITareas.Name = "uiCITareas"
        Me.uiCITareas.Size = New System.Drawing.Size(822, 278)
        Me.uiCITareas.TabIndex = 4
        Me.uiCITareas.Text = "Tareas"
        '
        'uiPanelContainerTareas
        '
        Me.uiPanelContainerTareas.Controls.Add(Me.pnlTareas)
        Me.uiPanelContainerTareas.Location = New System.Drawing.Point(1, 1)
        Me.uiPanelContainerTareas.Name = "uiPanelContainerTareas"
        Me.uiPanelContainerTareas.Size = New System.Drawing.Size(820, 276)
        Me.uiPanelContainerTareas.TabIndex = 0
        '
        'pnlTareas
        '
        Me.pnlTareas.Controls.Add(Me.GridTareas)
        Me.pnlTareas.Controls.Add(Me.FraCriteriosTareas)
        Me.pnlTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTareas.Location = New System.Drawing.Point(0, 0)
        Me.pnlTareas.Name = "pnlTareas"
        Me.pnlTareas.Size = New System.Drawing.Size(820, 276)
        Me.pnlTareas.TabIndex = 0
        '
        'GridTareas
        '
        Me.GridTareas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridTareas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridTareas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridTareas_DesignTimeLayout.LayoutString = resources.GetString("GridTareas_DesignTimeLayout.LayoutString")
        Me.GridTareas.DesignTimeLayout = GridTareas_DesignTimeLayout
        Me.GridTareas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTareas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridTareas.EntityName = Nothing
        Me.GridTareas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridTareas.Location = New System.Drawing.Point(0, 0)
        Me.GridTareas.Name = "GridTareas"
        Me.GridTareas.PrimaryDataFields = Nothing
        Me.GridTareas.SecondaryDataFields = Nothing
        Me.GridTareas.Size = New System.Drawing.Size(820, 201)
        Me.GridTareas.TabIndex = 3
        Me.GridTareas.ViewName = Nothing
        '
        'FraCriteriosTareas
        '
        Me.FraCriteriosTareas.Controls.Add(Me.lblOperarioTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.AdvOperarioTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.lblTarea)
        Me.FraCriteriosTareas.Controls.Add(Me.advIDTarea)
        Me.FraCriteriosTareas.Controls.Add(Me.chkFiltrarOperariosTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.lblFechaInicioTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.lblFechaFinTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.cbxFechaFinTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.cbxFechaInicioTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.lblObraTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.lblTrabajoTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.AdvObraTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.AdvTrabajoTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.lblOficioTareas)
        Me.FraCriteriosTareas.Controls.Add(Me.AdvOficioTareas)
        Me.FraCriteriosTareas.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriteriosTareas.Location = New System.Drawing.Point(0, 201)
        Me.FraCriteriosTareas.Name = "FraCriteriosTareas"
        Me.FraCriteriosTareas.Size = New System.Drawing.Size(820, 75)
        Me.FraCriteriosTareas.TabIndex = 0
        Me.FraCriteriosTareas.TabStop = False
        Me.FraCriteriosTareas.Text = "Criterios de Selección"
        '
        'lblOperarioTareas
        '
        Me.lblOperarioTareas.Location = New System.Drawing.Point(405, 52)
        Me.lblOperarioTareas.Name = "lblOperarioTareas"
        Me.lblOperarioTareas.Size = New System.Drawing.Size(57, 13)
        Me.lblOperarioTareas.TabIndex = 143
        Me.lblOperarioTareas.Text = "Operario"
        '
        'AdvOperarioTareas
        '
        Me.AdvOperarioTareas.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOperarioTareas.EntityName = "Operario"
        Me.AdvOperarioTareas.Location = New System.Drawing.Point(466, 47)
        Me.AdvOperarioTareas.Name = "AdvOperarioTareas"
        Me.AdvOperarioTareas.SecondaryDataFields = "IdOperario"
        Me.AdvOperarioTareas.Size = New System.Drawing.Size(103, 23)
        Me.AdvOperarioTareas.TabIndex = 5
        '
        'lblTarea
        '
        Me.lblTarea.Location = New System.Drawing.Point(405, 26)
        Me.lblTarea.Name = "lblTarea"
        Me.lblTarea.Size = New System.Drawing.Size(40, 13)
        Me.lblTarea.TabIndex = 141
        Me.lblTarea.Text = "Tarea"
        '
        'advIDTarea
        '
        Me.advIDTarea.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTarea.DisplayField = "NTarea"
        Me.advIDTarea.EntityName = "ObraTarea"
        Me.advIDTarea.Location = New System.Drawing.Point(466, 21)
        Me.advIDTarea.Name = "advIDTarea"
        Me.advIDTarea.SecondaryDataFields = "IdTarea"
        Me.advIDTarea.Size = New System.Drawing.Size(103, 23)
        Me.advIDTarea.TabIndex = 4
        '
        'chkFiltrarOperariosTareas
        '
        Me.chkFiltrarOperariosTareas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFiltrarOperariosTareas.Enabled = False
        Me.chkFiltrarOperariosTareas.Location = New System.Drawing.Point(599, 46)
        Me.chkFiltrarOperariosTareas.Name = "chkFiltrarOperariosTareas"
        Me.chkFiltrarOperariosTareas.Size = New System.Drawing.Size(215, 26)
        Me.chkFiltrarOperariosTareas.TabIndex = 7
        Me.chkFiltrarOperariosTareas.Text = "Ver sólo los Operarios del Oficio seleccionado"
        '
        'lblFechaInicioTareas
        '
        Me.lblFechaInicioTareas.Location = New System.Drawing.Point(202, 27)
        Me.lblFechaInicioTareas.Name = "lblFechaInicioTareas"
        Me.lblFechaInicioTareas.Size = New System.Drawing.Size(97, 13)
        Me.lblFechaInicioTareas.TabIndex = 139
        Me.lblFechaInicioTareas.Tag = ""
        Me.lblFechaInicioTareas.Text = "Fecha Inicio >="
        '
        'lblFechaFinTareas
        '
        Me.lblFechaFinTareas.Location = New System.Drawing.Point(202, 52)
        Me.lblFechaFinTareas.Name = "lblFechaFinTareas"
        Me.lblFechaFinTareas.Size = New System.Drawing.Size(82, 13)
        Me.lblFechaFinTareas.TabIndex = 138
        Me.lblFechaFinTareas.Tag = ""
        Me.lblFechaFinTareas.Text = "Fecha Fin <="
        '
        'cbxFechaFinTareas
        '
        Me.cbxFechaFinTareas.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFinTareas.Location = New System.Drawing.Point(303, 49)
        Me.cbxFechaFinTareas.Name = "cbxFechaFinTareas"
        Me.cbxFechaFinTareas.Size = New System.Drawing.Size(84, 21)
        Me.cbxFechaFinTareas.TabIndex = 3
        '
        'cbxFechaInicioTareas
        '
        Me.cbxFechaInicioTareas.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioTareas.Location = New System.Drawing.Point(303, 23)
        Me.cbxFechaInicioTareas.Name = "cbxFechaInicioTareas"
        Me.cbxFechaInicioTareas.Size = New System.Drawing.Size(84, 21)
        Me.cbxFechaInicioTareas.TabIndex = 2
        '
        'lblObraTareas
        '
        Me.lblObraTareas.Location = New System.Drawing.Point(22, 25)
        Me.lblObraTareas.Name = "lblObraTareas"
        Me.lblObraTareas.Size = New System.Drawing.Size(57, 13)
        Me.lblObraTareas.TabIndex = 136
        Me.lblObraTareas.Tag = ""
        Me.lblObraTareas.Text = "Proyecto"
        '
        'lblTrabajoTareas
        '
        Me.lblTrabajoTareas.Location = New System.Drawing.Point(22, 52)
        Me.lblTrabajoTareas.Name = "lblTrabajoTareas"
        Me.lblTrabajoTareas.Size = New System.Drawing.Size(51, 13)
        Me.lblTrabajoTareas.TabIndex = 137
        Me.lblTrabajoTareas.Tag = ""
        Me.lblTrabajoTareas.Text = "Trabajo"
        '
        'AdvObraTareas
        '
        Me.AdvObraTareas.DisabledBackColor = System.Drawing.Color.White
        Me.AdvObraTareas.DisplayField = "NObra"
        Me.AdvObraTareas.EntityName = "ObraCabecera"
        Me.AdvObraTareas.Location = New System.Drawing.Point(82, 21)
        Me.AdvObraTareas.Name = "AdvObraTareas"
        Me.AdvObraTareas.SecondaryDataFields = "IDObra"
        Me.AdvObraTareas.Size = New System.Drawing.Size(103, 23)
        Me.AdvObraTareas.TabIndex = 0
        Me.AdvObraTareas.ViewName = "tbObraCabecera"
        '
        'AdvTrabajoTareas
        '
        Me.AdvTrabajoTareas.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTrabajoTareas.DisplayField = "CodTrabajo"
        Me.AdvTrabajoTareas.EntityName = "ObraTrabajo"
        Me.AdvTrabajoTareas.Location = New System.Drawing.Point(82, 47)
        Me.AdvTrabajoTareas.Name = "AdvTrabajoTareas"
        Me.AdvTrabajoTareas.SecondaryDataFields = "IDTrabajo"
        Me.AdvTrabajoTareas.Size = New System.Drawing.Size(103, 23)
        Me.AdvTrabajoTareas.TabIndex = 1
        Me.AdvTrabajoTareas.ViewName = "tbObraTrabajo"
        '
        'lblOficioTareas
        '
        Me.lblOficioTareas.Location = New System.Drawing.Point(599, 27)
        Me.lblOficioTareas.Name = "lblOficioTareas"
        Me.lblOficioTareas.Size = New System.Drawing.Size(39, 13)
        Me.lblOficioTareas.TabIndex = 130
        Me.lblOficioTareas.Text = "Oficio"
        '
        'AdvOficioTareas
        '
        Me.AdvOficioTareas.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOficioTareas.EntityName = "Oficio"
        Me.AdvOficioTareas.Location = New System.Drawing.Point(642, 21)
        Me.AdvOficioTareas.Name = "AdvOficioTareas"
        Me.AdvOficioTareas.SecondaryDataFields = "IdOficio"
        Me.AdvOficioTareas.Size = New System.Drawing.Size(103, 23)
        Me.AdvOficioTareas.TabIndex = 6
        '
        'uiPanelOTs
        '
        Me.uiPanelOTs.Icon = CType(resources.GetObject("uiPanelOTs.Icon"), System.Drawing.Icon)
        Me.uiPanelOTs.Location = New System.Drawing.Point(0, 4)
        Me.uiPanelOTs.Name = "uiPanelOTs"
        Me.uiPanelOTs.Size = New System.Drawing.Size(822, 305)
        Me.uiPanelOTs.TabIndex = 4
        Me.uiPanelOTs.Text = "Ordenes de Trabajo"
        '
        'uiCIOTs
        '
        Me.uiCIOTs.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCIOTs.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCIOTs.InnerContainer = Me.uiPanelContainerOTs
        Me.uiCIOTs.Location = New System.Drawing.Point(0, 27)
        Me.uiCIOTs.Name = "uiCIOTs"
        Me.uiCIOTs.Size = New System.Drawing.Size(822, 278)
        Me.uiCIOTs.TabIndex = 4
        Me.uiCIOTs.Text = "Ordenes de Trabajo"
        '
        'uiPanelContainerOTs
        '
        Me.uiPanelContainerOTs.Controls.Add(Me.pnlOTs)
        Me.uiPanelContainerOTs.Location = New System.Drawing.Point(1, 1)
        Me.uiPanelContainerOTs.Name = "uiPanelContainerOTs"
        Me.uiPanelContainerOTs.Size = New System.Drawing.Size(820, 276)
        Me.uiPanelContainerOTs.TabIndex = 0
        '
        'pnlOTs
        '
        Me.pnlOTs.Controls.Add(Me.GridOTs)
        Me.pnlOTs.Controls.Add(Me.FraCriteriosOTs)
        Me.pnlOTs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlOTs.Location = New System.Drawing.Point(0, 0)
        Me.pnlOTs.Name = "pnlOTs"
        Me.pnlOTs.Size = New System.Drawing.Size(820, 276)
        Me.pnlOTs.TabIndex = 0
        '
        'GridOTs
        '
        Me.GridOTs.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOTs.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridOTs.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridOTs_DesignTimeLayout.LayoutString = resources.GetString("GridOTs_DesignTimeLayout.LayoutString")
        Me.GridOTs.DesignTimeLayout = GridOTs_DesignTimeLayout
        Me.GridOTs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOTs.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridOTs.EntityName = Nothing
        Me.GridOTs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridOTs.Location = New System.Drawing.Point(0, 0)
        Me.GridOTs.Name = "GridOTs"
        Me.GridOTs.PrimaryDataFields = Nothing
        Me.GridOTs.SecondaryDataFields = Nothing
        Me.GridOTs.Size = New System.Drawing.Size(820, 201)
        Me.GridOTs.TabIndex = 2
        Me.GridOTs.ViewName = Nothing
        '
        'FraCriteriosOTs
        '
        Me.FraCriteriosOTs.Controls.Add(Me.lblNumOT)
        Me.FraCriteriosOTs.Controls.Add(Me.advIDOT)
        Me.FraCriteriosOTs.Controls.Add(Me.lblFechaInicioOTsDesde)
        Me.FraCriteriosOTs.Controls.Add(Me.lblFechaInicioOTsHasta)
        Me.FraCriteriosOTs.Controls.Add(Me.cbxFechaInicioOTsHasta)
        Me.FraCriteriosOTs.Controls.Add(Me.cbxFechaInicioOTsDesde)
        Me.FraCriteriosOTs.Controls.Add(Me.chkFiltrarOperariosOTs)
        Me.FraCriteriosOTs.Controls.Add(Me.lblOficioOT)
        Me.FraCriteriosOTs.Controls.Add(Me.AdvOficioOTs)
        Me.FraCriteriosOTs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FraCriteriosOTs.Location = New System.Drawing.Point(0, 201)
        Me.FraCriteriosOTs.Name = "FraCriteriosOTs"
        Me.FraCriteriosOTs.Size = New System.Drawing.Size(820, 75)
        Me.FraCriteriosOTs.TabIndex = 1
        Me.FraCriteriosOTs.TabStop = False
        Me.FraCriteriosOTs.Text = "Criterios de Selección"
        '
        'lblNumOT
        '
        Me.lblNumOT.Location = New System.Drawing.Point(33, 26)
        Me.lblNumOT.Name = "lblNumOT"
        Me.lblNumOT.Size = New System.Drawing.Size(45, 13)
        Me.lblNumOT.TabIndex = 145
        Me.lblNumOT.Tag = ""
        Me.lblNumOT.Text = "Nº. OT"
        '
        'advIDOT
        '
        Me.advIDOT.DisabledBackColor = System.Drawing.Color.White
        Me.advIDOT.DisplayField = "NROT"
        Me.advIDOT.EntityName = "MntoOT"
        Me.advIDOT.Location = New System.Drawing.Point(82, 21)
        Me.advIDOT.Name = "advIDOT"
        Me.advIDOT.SecondaryDataFields = "IDOT"
        Me.advIDOT.Size = New System.Drawing.Size(103, 23)
        Me.advIDOT.TabIndex = 0
        '
        'lblFechaInicioOTsDesde
        '
        Me.lblFechaInicioOTsDesde.Location = New System.Drawing.Point(202, 27)
        Me.lblFechaInicioOTsDesde.Name = "lblFechaInicioOTsDesde"
        Me.lblFechaInicioOTsDesde.Size = New System.Drawing.Size(97, 13)
        Me.lblFechaInicioOTsDesde.TabIndex = 143
        Me.lblFechaInicioOTsDesde.Tag = ""
        Me.lblFechaInicioOTsDesde.Text = "Fecha Inicio >="
        '
        'lblFechaInicioOTsHasta
        '
        Me.lblFechaInicioOTsHasta.Location = New System.Drawing.Point(202, 52)
        Me.lblFechaInicioOTsHasta.Name = "lblFechaInicioOTsHasta"
        Me.lblFechaInicioOTsHasta.Size = New System.Drawing.Size(97, 13)
        Me.lblFechaInicioOTsHasta.TabIndex = 142
        Me.lblFechaInicioOTsHasta.Tag = ""
        Me.lblFechaInicioOTsHasta.Text = "Fecha Inicio <="
        '
        'cbxFechaInicioOTsHasta
        '
        Me.cbxFechaInicioOTsHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioOTsHasta.Location = New System.Drawing.Point(303, 49)
        Me.cbxFechaInicioOTsHasta.Name = "cbxFechaInicioOTsHasta"
        Me.cbxFechaInicioOTsHasta.Size = New System.Drawing.Size(84, 21)
        Me.cbxFechaInicioOTsHasta.TabIndex = 2
        '
        'cbxFechaInicioOTsDesde
        '
        Me.cbxFechaInicioOTsDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaInicioOTsDesde.Location = New System.Drawing.Point(303, 23)
        Me.cbxFechaInicioOTsDesde.Name = "cbxFechaInicioOTsDesde"
        Me.cbxFechaInicioOTsDesde.Size = New System.Drawing.Size(84, 21)
        Me.cbxFechaInicioOTsDesde.TabIndex = 1
        '
        'chkFiltrarOperariosOTs
        '
        Me.chkFiltrarOperariosOTs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFiltrarOperariosOTs.Enabled = False
        Me.chkFiltrarOperariosOTs.Location = New System.Drawing.Point(599, 46)
        Me.chkFiltrarOperariosOTs.Name = "chkFiltrarOperariosOTs"
        Me.chkFiltrarOperariosOTs.Size = New System.Drawing.Size(215, 26)
        Me.chkFiltrarOperariosOTs.TabIndex = 4
        Me.chkFiltrarOperariosOTs.Text = "Ver sólo los Operarios del Oficio seleccionado"
        '
        'lblOficioOT
        '
        Me.lblOficioOT.Location = New System.Drawing.Point(599, 27)
        Me.lblOficioOT.Name = "lblOficioOT"
        Me.lblOficioOT.Size = New System.Drawing.Size(39, 13)
        Me.lblOficioOT.TabIndex = 133
        Me.lblOficioOT.Text = "Oficio"
        '
        'AdvOficioOTs
        '
        Me.AdvOficioOTs.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOficioOTs.EntityName = "Oficio"
        Me.AdvOficioOTs.Location = New System.Drawing.Point(642, 21)
        Me.AdvOficioOTs.Name = "AdvOficioOTs"
        Me.AdvOficioOTs.SecondaryDataFields = "IdOficio"
        Me.AdvOficioOTs.Size = New System.Drawing.Size(103, 23)
        Me.AdvOficioOTs.TabIndex = 3
        '
        'uiPanel1
        '
        Me.uiPanel1.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.GroupBoxView
        Me.uiPanel1.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(822, 265)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'Planificador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(828, 468)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.uiPanel0)
        Me.Controls.Add(Me.TopRebar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Planificador"
        Me.Text = "Planificador de Recursos"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.uiPanelTrabajos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelTrabajos.ResumeLayout(False)
        CType(Me.uiCITrabajos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiCITrabajos.ResumeLayout(False)
        Me.uiPanelContainerTrabajos.ResumeLayout(False)
        Me.pnlOficios.ResumeLayout(False)
        CType(Me.GridTrabajos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCriteriosTrabajos.ResumeLayout(False)
        Me.FraCriteriosTrabajos.PerformLayout()
        CType(Me.uiPanelTareas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelTareas.ResumeLayout(False)
        CType(Me.uiCITareas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiCITareas.ResumeLayout(False)
        Me.uiPanelContainerTareas.ResumeLayout(False)
        Me.pnlTareas.ResumeLayout(False)
        CType(Me.GridTareas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCriteriosTareas.ResumeLayout(False)
        Me.FraCriteriosTareas.PerformLayout()
        CType(Me.uiPanelOTs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelOTs.ResumeLayout(False)
        CType(Me.uiCIOTs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiCIOTs.ResumeLayout(False)
        Me.uiPanelContainerOTs.ResumeLayout(False)
        Me.pnlOTs.ResumeLayout(False)
        CType(Me.GridOTs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCriteriosOTs.ResumeLayout(False)
        Me.FraCriteriosOTs.PerformLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
