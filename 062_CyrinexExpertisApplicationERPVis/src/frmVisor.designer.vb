Partial Class frmVisor
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents MenuBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents ToolBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents mnuAcciones As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAcciones1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpciones As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpciones1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActualizar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGuardar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActualizar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGuardar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnuScroll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuScroll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMove As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMove1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActualizar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGuardar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAnalizar As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAnalizar1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAnalizar2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOPT As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuInicial As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOPT1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuInicial1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOPT2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuInicial2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerSecuencia As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerSecuencia1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CFControl1 As Cyrinex.Expertis.Application.ERP.CFControl
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHoy As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHoy1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiario As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMensual As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHorario1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDiario1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuMensual1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRefresh As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRefresh1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuUndoZoom As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuZoom2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuUndoZoom2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuZoomOpt1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuZoomIn As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuZoom As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerPedidos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerPedidos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSavePlanificacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSavePlanificacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLoadPlanificacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLoadPlanificacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSavePlanificacion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLoadPlanificacion2 As Janus.Windows.UI.CommandBars.UICommand
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVisor))
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.MenuBar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.mnuAcciones1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAcciones")
        Me.mnuOpciones1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpciones")
        Me.ToolBar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuOPT2 = New Janus.Windows.UI.CommandBars.UICommand("mnuOPT")
        Me.mnuActualizar2 = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizar")
        Me.mnuInicial2 = New Janus.Windows.UI.CommandBars.UICommand("mnuInicial")
        Me.mnuAnalizar2 = New Janus.Windows.UI.CommandBars.UICommand("mnuAnalizar")
        Me.mnuRefresh1 = New Janus.Windows.UI.CommandBars.UICommand("mnuRefresh")
        Me.mnuGuardar2 = New Janus.Windows.UI.CommandBars.UICommand("mnuGuardar")
        Me.mnuSavePlanificacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSavePlanificacion")
        Me.mnuLoadPlanificacion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLoadPlanificacion")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuVerPedidos1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVerPedidos")
        Me.mnuVerSecuencia1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVerSecuencia")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuScroll1 = New Janus.Windows.UI.CommandBars.UICommand("mnuScroll")
        Me.mnuZoomOpt1 = New Janus.Windows.UI.CommandBars.UICommand("mnuZoom")
        Me.mnuMove1 = New Janus.Windows.UI.CommandBars.UICommand("mnuMove")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuHoy1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuHorario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHorario")
        Me.mnuDiario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDiario")
        Me.mnuMensual1 = New Janus.Windows.UI.CommandBars.UICommand("mnuMensual")
        Me.mnuAcciones = New Janus.Windows.UI.CommandBars.UICommand("mnuAcciones")
        Me.mnuOPT1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOPT")
        Me.mnuInicial1 = New Janus.Windows.UI.CommandBars.UICommand("mnuInicial")
        Me.mnuActualizar1 = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizar")
        Me.mnuAnalizar1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAnalizar")
        Me.mnuGuardar1 = New Janus.Windows.UI.CommandBars.UICommand("mnuGuardar")
        Me.mnuSavePlanificacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuSavePlanificacion")
        Me.mnuLoadPlanificacion2 = New Janus.Windows.UI.CommandBars.UICommand("mnuLoadPlanificacion")
        Me.mnuOpciones = New Janus.Windows.UI.CommandBars.UICommand("mnuOpciones")
        Me.mnuActualizar = New Janus.Windows.UI.CommandBars.UICommand("mnuActualizar")
        Me.mnuGuardar = New Janus.Windows.UI.CommandBars.UICommand("mnuGuardar")
        Me.mnuZoomIn = New Janus.Windows.UI.CommandBars.UICommand("mnuZoomIn")
        Me.mnuScroll = New Janus.Windows.UI.CommandBars.UICommand("mnuScroll")
        Me.mnuMove = New Janus.Windows.UI.CommandBars.UICommand("mnuMove")
        Me.mnuAnalizar = New Janus.Windows.UI.CommandBars.UICommand("mnuAnalizar")
        Me.mnuOPT = New Janus.Windows.UI.CommandBars.UICommand("mnuOPT")
        Me.mnuInicial = New Janus.Windows.UI.CommandBars.UICommand("mnuInicial")
        Me.mnuVerSecuencia = New Janus.Windows.UI.CommandBars.UICommand("mnuVerSecuencia")
        Me.mnuHoy = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
        Me.mnuHorario = New Janus.Windows.UI.CommandBars.UICommand("mnuHorario")
        Me.mnuDiario = New Janus.Windows.UI.CommandBars.UICommand("mnuDiario")
        Me.mnuMensual = New Janus.Windows.UI.CommandBars.UICommand("mnuMensual")
        Me.mnuRefresh = New Janus.Windows.UI.CommandBars.UICommand("mnuRefresh")
        Me.mnuUndoZoom = New Janus.Windows.UI.CommandBars.UICommand("mnuUndoZoom")
        Me.mnuZoom = New Janus.Windows.UI.CommandBars.UICommand("mnuZoom")
        Me.mnuZoom2 = New Janus.Windows.UI.CommandBars.UICommand("mnuZoomIn")
        Me.mnuUndoZoom2 = New Janus.Windows.UI.CommandBars.UICommand("mnuUndoZoom")
        Me.mnuVerPedidos = New Janus.Windows.UI.CommandBars.UICommand("mnuVerPedidos")
        Me.mnuSavePlanificacion = New Janus.Windows.UI.CommandBars.UICommand("mnuSavePlanificacion")
        Me.mnuLoadPlanificacion = New Janus.Windows.UI.CommandBars.UICommand("mnuLoadPlanificacion")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CFControl1 = New Cyrinex.Expertis.Application.ERP.CFControl
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = "packet size=4096;user id=SA;data source=dbserver.example;persist security info=True;initia" & _
        "l catalog=xExpertis40;password=<password>"
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.MenuBar, Me.ToolBar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAcciones, Me.mnuOpciones, Me.mnuActualizar, Me.mnuGuardar, Me.mnuZoomIn, Me.mnuScroll, Me.mnuMove, Me.mnuAnalizar, Me.mnuOPT, Me.mnuInicial, Me.mnuVerSecuencia, Me.mnuHoy, Me.mnuHorario, Me.mnuDiario, Me.mnuMensual, Me.mnuRefresh, Me.mnuUndoZoom, Me.mnuZoom, Me.mnuVerPedidos, Me.mnuSavePlanificacion, Me.mnuLoadPlanificacion})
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
        Me.BottomRebar1.TabIndex = 0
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
        Me.MenuBar.Size = New System.Drawing.Size(808, 24)
        Me.MenuBar.TabIndex = 0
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
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator3, Me.mnuOPT2, Me.mnuActualizar2, Me.mnuInicial2, Me.mnuAnalizar2, Me.mnuRefresh1, Me.mnuGuardar2, Me.mnuSavePlanificacion1, Me.mnuLoadPlanificacion1, Me.Separator1, Me.mnuVerPedidos1, Me.mnuVerSecuencia1, Me.Separator2, Me.mnuScroll1, Me.mnuZoomOpt1, Me.mnuMove1, Me.Separator4, Me.mnuHoy1, Me.Separator5, Me.mnuHorario1, Me.mnuDiario1, Me.mnuMensual1})
        Me.ToolBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ToolBar.FloatingLocation = New System.Drawing.Point(38, 171)
        Me.ToolBar.FloatingSize = New System.Drawing.Size(232, 22)
        Me.ToolBar.Key = "ToolBar"
        Me.ToolBar.Location = New System.Drawing.Point(0, 24)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RowIndex = 1
        Me.ToolBar.Size = New System.Drawing.Size(556, 26)
        Me.ToolBar.TabIndex = 1
        Me.ToolBar.Text = "CommandBar2"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'mnuOPT2
        '
        Me.mnuOPT2.Key = "mnuOPT"
        Me.mnuOPT2.Name = "mnuOPT2"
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
        'mnuAnalizar2
        '
        Me.mnuAnalizar2.Key = "mnuAnalizar"
        Me.mnuAnalizar2.Name = "mnuAnalizar2"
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
        'mnuVerPedidos1
        '
        Me.mnuVerPedidos1.Key = "mnuVerPedidos"
        Me.mnuVerPedidos1.Name = "mnuVerPedidos1"
        '
        'mnuVerSecuencia1
        '
        Me.mnuVerSecuencia1.Key = "mnuVerSecuencia"
        Me.mnuVerSecuencia1.Name = "mnuVerSecuencia1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'mnuScroll1
        '
        Me.mnuScroll1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.mnuScroll1.Icon = CType(resources.GetObject("mnuScroll1.Icon"), System.Drawing.Icon)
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
        Me.mnuMove1.Icon = CType(resources.GetObject("mnuMove1.Icon"), System.Drawing.Icon)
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
        Me.mnuHoy1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.Text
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
        Me.mnuHorario1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        Me.mnuHorario1.Key = "mnuHorario"
        Me.mnuHorario1.Name = "mnuHorario1"
        '
        'mnuDiario1
        '
        Me.mnuDiario1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        Me.mnuDiario1.Key = "mnuDiario"
        Me.mnuDiario1.Name = "mnuDiario1"
        '
        'mnuMensual1
        '
        Me.mnuMensual1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.ImageAndText
        Me.mnuMensual1.Key = "mnuMensual"
        Me.mnuMensual1.Name = "mnuMensual1"
        '
        'mnuAcciones
        '
        Me.mnuAcciones.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuOPT1, Me.mnuInicial1, Me.mnuActualizar1, Me.mnuAnalizar1, Me.mnuGuardar1, Me.mnuSavePlanificacion2, Me.mnuLoadPlanificacion2})
        Me.mnuAcciones.Key = "mnuAcciones"
        Me.mnuAcciones.Name = "mnuAcciones"
        Me.mnuAcciones.Text = "Acciones"
        '
        'mnuOPT1
        '
        Me.mnuOPT1.Key = "mnuOPT"
        Me.mnuOPT1.Name = "mnuOPT1"
        '
        'mnuInicial1
        '
        Me.mnuInicial1.Key = "mnuInicial"
        Me.mnuInicial1.Name = "mnuInicial1"
        '
        'mnuActualizar1
        '
        Me.mnuActualizar1.Key = "mnuActualizar"
        Me.mnuActualizar1.Name = "mnuActualizar1"
        '
        'mnuAnalizar1
        '
        Me.mnuAnalizar1.Key = "mnuAnalizar"
        Me.mnuAnalizar1.Name = "mnuAnalizar1"
        '
        'mnuGuardar1
        '
        Me.mnuGuardar1.Key = "mnuGuardar"
        Me.mnuGuardar1.Name = "mnuGuardar1"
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
        Me.mnuActualizar.ToolTipText = "Actualizar el calendario de los centros"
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
        Me.mnuScroll.Key = "mnuScroll"
        Me.mnuScroll.Name = "mnuScroll"
        Me.mnuScroll.Text = "Scroll"
        Me.mnuScroll.ToolTipText = "Navegar"
        '
        'mnuMove
        '
        Me.mnuMove.Key = "mnuMove"
        Me.mnuMove.Name = "mnuMove"
        Me.mnuMove.Text = "Mover"
        Me.mnuMove.ToolTipText = "Mover operaciones"
        '
        'mnuAnalizar
        '
        Me.mnuAnalizar.Icon = CType(resources.GetObject("mnuAnalizar.Icon"), System.Drawing.Icon)
        Me.mnuAnalizar.Key = "mnuAnalizar"
        Me.mnuAnalizar.Name = "mnuAnalizar"
        Me.mnuAnalizar.Text = "Analizar"
        Me.mnuAnalizar.ToolTipText = "Ver analisis"
        '
        'mnuOPT
        '
        Me.mnuOPT.Icon = CType(resources.GetObject("mnuOPT.Icon"), System.Drawing.Icon)
        Me.mnuOPT.Key = "mnuOPT"
        Me.mnuOPT.Name = "mnuOPT"
        Me.mnuOPT.Text = "OPT"
        Me.mnuOPT.ToolTipText = "Lanzar OPT"
        '
        'mnuInicial
        '
        Me.mnuInicial.Icon = CType(resources.GetObject("mnuInicial.Icon"), System.Drawing.Icon)
        Me.mnuInicial.Key = "mnuInicial"
        Me.mnuInicial.Name = "mnuInicial"
        Me.mnuInicial.Text = "Situación Inicial"
        Me.mnuInicial.ToolTipText = "Volver a la situación inicial"
        '
        'mnuVerSecuencia
        '
        Me.mnuVerSecuencia.Icon = CType(resources.GetObject("mnuVerSecuencia.Icon"), System.Drawing.Icon)
        Me.mnuVerSecuencia.Key = "mnuVerSecuencia"
        Me.mnuVerSecuencia.Name = "mnuVerSecuencia"
        Me.mnuVerSecuencia.Text = "Ver Secuencia"
        Me.mnuVerSecuencia.ToolTipText = "Ver\Ocultar secuencia de operaciones"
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
        Me.mnuHorario.Icon = CType(resources.GetObject("mnuHorario.Icon"), System.Drawing.Icon)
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
        Me.mnuRefresh.ToolTipText = "Refrescar programador"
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
        'mnuVerPedidos
        '
        Me.mnuVerPedidos.Icon = CType(resources.GetObject("mnuVerPedidos.Icon"), System.Drawing.Icon)
        Me.mnuVerPedidos.Key = "mnuVerPedidos"
        Me.mnuVerPedidos.Name = "mnuVerPedidos"
        Me.mnuVerPedidos.Text = "Ver Pedidos"
        Me.mnuVerPedidos.ToolTipText = "Ver pedidos de venta"
        '
        'mnuSavePlanificacion
        '
        Me.mnuSavePlanificacion.Icon = CType(resources.GetObject("mnuSavePlanificacion.Icon"), System.Drawing.Icon)
        Me.mnuSavePlanificacion.Key = "mnuSavePlanificacion"
        Me.mnuSavePlanificacion.Name = "mnuSavePlanificacion"
        Me.mnuSavePlanificacion.Text = "Guardar Planificación"
        Me.mnuSavePlanificacion.ToolTipText = "Guardar planificación"
        '
        'mnuLoadPlanificacion
        '
        Me.mnuLoadPlanificacion.Icon = CType(resources.GetObject("mnuLoadPlanificacion.Icon"), System.Drawing.Icon)
        Me.mnuLoadPlanificacion.Key = "mnuLoadPlanificacion"
        Me.mnuLoadPlanificacion.Name = "mnuLoadPlanificacion"
        Me.mnuLoadPlanificacion.Text = "Cargar Planificación"
        Me.mnuLoadPlanificacion.ToolTipText = "Cargar planificación"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.UiCommandManager1
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 24)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 444)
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.MenuBar, Me.ToolBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.MenuBar)
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(808, 50)
        Me.TopRebar1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CFControl1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(808, 418)
        Me.Panel1.TabIndex = 2
        '
        'CFControl1
        '
        Me.CFControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CFControl1.Location = New System.Drawing.Point(0, 0)
        Me.CFControl1.Name = "CFControl1"
        Me.CFControl1.Size = New System.Drawing.Size(808, 418)
        Me.CFControl1.TabIndex = 1
        '
        'frmVisor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(808, 468)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmVisor"
        Me.Text = "Programación a Capacidad Finita"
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
        Me.ResumeLayout(False)

    End Sub

End Class
