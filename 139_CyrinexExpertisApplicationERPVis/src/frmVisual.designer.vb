Partial Class frmVisual
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents UiCommandManager1 As Janus.Windows.UI.CommandBars.UICommandManager
    Friend WithEvents ToolBar As Janus.Windows.UI.CommandBars.UICommandBar
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents Move1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Paint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Zoom1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Reset1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MoveCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PaintCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ZoomCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ResetCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents OpenCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Open1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents NewCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents New1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Panel2 As Cyrinex.Expertis.Application.ERP.VisorInmuebles.PaintPanel
    Friend WithEvents ctxMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuLock As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLock1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDelete As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDelete1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuIdent1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpen As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOpen1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPrevious As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPrevious1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPaintManual As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPaintRect As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPaintManual1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPaintRect1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents pnlVisor As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlVisorContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlTree As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents pnlTreeContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents tvwActivos As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents mnuNew As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGestion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGestion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGrafo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuInmueble As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuInmueble1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActivo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuActivo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuIdent As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGrafo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents SaveCmd As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents SaveCmd1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSelectColor As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSelColor As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTransparency As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSelColor1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSelectColor1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuTransparency1 As Janus.Windows.UI.CommandBars.UICommand

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVisual))
        Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.ToolBar = New Janus.Windows.UI.CommandBars.UICommandBar
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.New1 = New Janus.Windows.UI.CommandBars.UICommand("New")
        Me.Open1 = New Janus.Windows.UI.CommandBars.UICommand("Open")
        Me.SaveCmd1 = New Janus.Windows.UI.CommandBars.UICommand("SaveCmd")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Move1 = New Janus.Windows.UI.CommandBars.UICommand("Move")
        Me.Paint1 = New Janus.Windows.UI.CommandBars.UICommand("Paint")
        Me.Zoom1 = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.Reset1 = New Janus.Windows.UI.CommandBars.UICommand("Reset")
        Me.mnuPrevious1 = New Janus.Windows.UI.CommandBars.UICommand("mnuPrevious")
        Me.MoveCmd = New Janus.Windows.UI.CommandBars.UICommand("Move")
        Me.PaintCmd = New Janus.Windows.UI.CommandBars.UICommand("Paint")
        Me.mnuPaintManual1 = New Janus.Windows.UI.CommandBars.UICommand("mnuPaintManual")
        Me.mnuPaintRect1 = New Janus.Windows.UI.CommandBars.UICommand("mnuPaintRect")
        Me.ZoomCmd = New Janus.Windows.UI.CommandBars.UICommand("Zoom")
        Me.ResetCmd = New Janus.Windows.UI.CommandBars.UICommand("Reset")
        Me.OpenCmd = New Janus.Windows.UI.CommandBars.UICommand("Open")
        Me.NewCmd = New Janus.Windows.UI.CommandBars.UICommand("New")
        Me.mnuNew = New Janus.Windows.UI.CommandBars.UICommand("mnuNew")
        Me.mnuInmueble1 = New Janus.Windows.UI.CommandBars.UICommand("mnuInmueble")
        Me.mnuActivo1 = New Janus.Windows.UI.CommandBars.UICommand("mnuActivo")
        Me.mnuLock = New Janus.Windows.UI.CommandBars.UICommand("mnuLock")
        Me.mnuDelete = New Janus.Windows.UI.CommandBars.UICommand("mnuDelete")
        Me.mnuOpen = New Janus.Windows.UI.CommandBars.UICommand("mnuOpen")
        Me.mnuPrevious = New Janus.Windows.UI.CommandBars.UICommand("mnuPrevious")
        Me.mnuPaintManual = New Janus.Windows.UI.CommandBars.UICommand("mnuPaintManual")
        Me.mnuPaintRect = New Janus.Windows.UI.CommandBars.UICommand("mnuPaintRect")
        Me.mnuGestion = New Janus.Windows.UI.CommandBars.UICommand("mnuGestion")
        Me.mnuGrafo = New Janus.Windows.UI.CommandBars.UICommand("mnuGrafo")
        Me.mnuInmueble = New Janus.Windows.UI.CommandBars.UICommand("mnuInmueble")
        Me.mnuActivo = New Janus.Windows.UI.CommandBars.UICommand("mnuActivo")
        Me.mnuIdent = New Janus.Windows.UI.CommandBars.UICommand("mnuIdent")
        Me.SaveCmd = New Janus.Windows.UI.CommandBars.UICommand("SaveCmd")
        Me.mnuSelectColor = New Janus.Windows.UI.CommandBars.UICommand("mnuSelectColor")
        Me.mnuSelColor = New Janus.Windows.UI.CommandBars.UICommand("mnuSelColor")
        Me.mnuSelectColor1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSelectColor")
        Me.mnuTransparency1 = New Janus.Windows.UI.CommandBars.UICommand("mnuTransparency")
        Me.mnuTransparency = New Janus.Windows.UI.CommandBars.UICommand("mnuTransparency")
        Me.ctxMenu = New Janus.Windows.UI.CommandBars.UIContextMenu
        Me.mnuOpen1 = New Janus.Windows.UI.CommandBars.UICommand("mnuOpen")
        Me.mnuGrafo1 = New Janus.Windows.UI.CommandBars.UICommand("mnuGrafo")
        Me.mnuLock1 = New Janus.Windows.UI.CommandBars.UICommand("mnuLock")
        Me.mnuSelColor1 = New Janus.Windows.UI.CommandBars.UICommand("mnuSelColor")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuGestion1 = New Janus.Windows.UI.CommandBars.UICommand("mnuGestion")
        Me.mnuIdent1 = New Janus.Windows.UI.CommandBars.UICommand("mnuNew")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.mnuDelete1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDelete")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Panel2 = New Cyrinex.Expertis.Application.ERP.VisorInmuebles.PaintPanel
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.pnlTree = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlTreeContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.tvwActivos = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlVisor = New Janus.Windows.UI.Dock.UIPanel
        Me.pnlVisorContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTree, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTree.SuspendLayout()
        Me.pnlTreeContainer.SuspendLayout()
        CType(Me.pnlVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVisor.SuspendLayout()
        Me.pnlVisorContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
        Me.UiCommandManager1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar})
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.MoveCmd, Me.PaintCmd, Me.ZoomCmd, Me.ResetCmd, Me.OpenCmd, Me.NewCmd, Me.mnuNew, Me.mnuLock, Me.mnuDelete, Me.mnuOpen, Me.mnuPrevious, Me.mnuPaintManual, Me.mnuPaintRect, Me.mnuGestion, Me.mnuGrafo, Me.mnuInmueble, Me.mnuActivo, Me.mnuIdent, Me.SaveCmd, Me.mnuSelectColor, Me.mnuSelColor, Me.mnuTransparency})
        Me.UiCommandManager1.ContainerControl = Me
        Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.ctxMenu})
        Me.UiCommandManager1.Id = New System.Guid("60eaf6cd-536e-48b8-ba03-9d4928526713")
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
        'ToolBar
        '
        Me.ToolBar.CommandManager = Me.UiCommandManager1
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator3, Me.New1, Me.Open1, Me.SaveCmd1, Me.Separator4, Me.Move1, Me.Paint1, Me.Zoom1, Me.Separator5, Me.Reset1, Me.mnuPrevious1})
        Me.ToolBar.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.ToolBar.Key = "ToolBar"
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.RowIndex = 0
        Me.ToolBar.Size = New System.Drawing.Size(250, 26)
        Me.ToolBar.TabIndex = 0
        Me.ToolBar.Text = "CommandBar1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'New1
        '
        Me.New1.Icon = CType(resources.GetObject("New1.Icon"), System.Drawing.Icon)
        Me.New1.Key = "New"
        Me.New1.Name = "New1"
        '
        'Open1
        '
        Me.Open1.Icon = CType(resources.GetObject("Open1.Icon"), System.Drawing.Icon)
        Me.Open1.Key = "Open"
        Me.Open1.Name = "Open1"
        '
        'SaveCmd1
        '
        Me.SaveCmd1.Key = "SaveCmd"
        Me.SaveCmd1.Name = "SaveCmd1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'Move1
        '
        Me.Move1.Icon = CType(resources.GetObject("Move1.Icon"), System.Drawing.Icon)
        Me.Move1.Key = "Move"
        Me.Move1.Name = "Move1"
        '
        'Paint1
        '
        Me.Paint1.Key = "Paint"
        Me.Paint1.Name = "Paint1"
        '
        'Zoom1
        '
        Me.Zoom1.Icon = CType(resources.GetObject("Zoom1.Icon"), System.Drawing.Icon)
        Me.Zoom1.Key = "Zoom"
        Me.Zoom1.Name = "Zoom1"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'Reset1
        '
        Me.Reset1.Icon = CType(resources.GetObject("Reset1.Icon"), System.Drawing.Icon)
        Me.Reset1.Key = "Reset"
        Me.Reset1.Name = "Reset1"
        '
        'mnuPrevious1
        '
        Me.mnuPrevious1.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
        Me.mnuPrevious1.Icon = CType(resources.GetObject("mnuPrevious1.Icon"), System.Drawing.Icon)
        Me.mnuPrevious1.Key = "mnuPrevious"
        Me.mnuPrevious1.Name = "mnuPrevious1"
        Me.mnuPrevious1.ToolTipText = "Ir al anterior"
        '
        'MoveCmd
        '
        Me.MoveCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckBox
        Me.MoveCmd.Key = "Move"
        Me.MoveCmd.Name = "MoveCmd"
        Me.MoveCmd.Text = "Move"
        Me.MoveCmd.ToolTipText = "Mover"
        '
        'PaintCmd
        '
        Me.PaintCmd.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.PaintCmd.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuPaintManual1, Me.mnuPaintRect1})
        Me.PaintCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckBox
        Me.PaintCmd.Key = "Paint"
        Me.PaintCmd.Name = "PaintCmd"
        Me.PaintCmd.Text = "Paint"
        Me.PaintCmd.ToolTipText = "Pintar"
        '
        'mnuPaintManual1
        '
        Me.mnuPaintManual1.Icon = CType(resources.GetObject("mnuPaintManual1.Icon"), System.Drawing.Icon)
        Me.mnuPaintManual1.Key = "mnuPaintManual"
        Me.mnuPaintManual1.Name = "mnuPaintManual1"
        Me.mnuPaintManual1.ToolTipText = "Pintar Manualmente"
        '
        'mnuPaintRect1
        '
        Me.mnuPaintRect1.Icon = CType(resources.GetObject("mnuPaintRect1.Icon"), System.Drawing.Icon)
        Me.mnuPaintRect1.Key = "mnuPaintRect"
        Me.mnuPaintRect1.Name = "mnuPaintRect1"
        Me.mnuPaintRect1.ToolTipText = "Pintar Rectangulo"
        '
        'ZoomCmd
        '
        Me.ZoomCmd.CommandType = Janus.Windows.UI.CommandBars.CommandType.CheckBox
        Me.ZoomCmd.Key = "Zoom"
        Me.ZoomCmd.Name = "ZoomCmd"
        Me.ZoomCmd.Text = "Zoom"
        Me.ZoomCmd.ToolTipText = "Zoom"
        '
        'ResetCmd
        '
        Me.ResetCmd.Key = "Reset"
        Me.ResetCmd.Name = "ResetCmd"
        Me.ResetCmd.Text = "Reset"
        Me.ResetCmd.ToolTipText = "Reset"
        '
        'OpenCmd
        '
        Me.OpenCmd.Key = "Open"
        Me.OpenCmd.Name = "OpenCmd"
        Me.OpenCmd.Text = "Open"
        Me.OpenCmd.ToolTipText = "Abrir"
        '
        'NewCmd
        '
        Me.NewCmd.Key = "New"
        Me.NewCmd.Name = "NewCmd"
        Me.NewCmd.Text = "New"
        Me.NewCmd.ToolTipText = "Nuevo"
        '
        'mnuNew
        '
        Me.mnuNew.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuInmueble1, Me.mnuActivo1})
        Me.mnuNew.Key = "mnuNew"
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.Text = "Identificar"
        '
        'mnuInmueble1
        '
        Me.mnuInmueble1.Key = "mnuInmueble"
        Me.mnuInmueble1.Name = "mnuInmueble1"
        '
        'mnuActivo1
        '
        Me.mnuActivo1.Key = "mnuActivo"
        Me.mnuActivo1.Name = "mnuActivo1"
        '
        'mnuLock
        '
        Me.mnuLock.Key = "mnuLock"
        Me.mnuLock.Name = "mnuLock"
        Me.mnuLock.Text = "Bloquear"
        '
        'mnuDelete
        '
        Me.mnuDelete.Key = "mnuDelete"
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Text = "Eliminar"
        '
        'mnuOpen
        '
        Me.mnuOpen.Key = "mnuOpen"
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "Abrir Grafico"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Key = "mnuPrevious"
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.Text = "Anterior"
        '
        'mnuPaintManual
        '
        Me.mnuPaintManual.Icon = CType(resources.GetObject("mnuPaintManual.Icon"), System.Drawing.Icon)
        Me.mnuPaintManual.Key = "mnuPaintManual"
        Me.mnuPaintManual.Name = "mnuPaintManual"
        Me.mnuPaintManual.Text = "PaintManual"
        '
        'mnuPaintRect
        '
        Me.mnuPaintRect.Icon = CType(resources.GetObject("mnuPaintRect.Icon"), System.Drawing.Icon)
        Me.mnuPaintRect.Key = "mnuPaintRect"
        Me.mnuPaintRect.Name = "mnuPaintRect"
        Me.mnuPaintRect.Text = "PaintRect"
        '
        'mnuGestion
        '
        Me.mnuGestion.Key = "mnuGestion"
        Me.mnuGestion.Name = "mnuGestion"
        Me.mnuGestion.Text = "Abrir"
        '
        'mnuGrafo
        '
        Me.mnuGrafo.Key = "mnuGrafo"
        Me.mnuGrafo.Name = "mnuGrafo"
        Me.mnuGrafo.Text = "Asociar Grafico"
        '
        'mnuInmueble
        '
        Me.mnuInmueble.Key = "mnuInmueble"
        Me.mnuInmueble.Name = "mnuInmueble"
        Me.mnuInmueble.Text = "Inmueble"
        '
        'mnuActivo
        '
        Me.mnuActivo.Key = "mnuActivo"
        Me.mnuActivo.Name = "mnuActivo"
        Me.mnuActivo.Text = "Activo"
        '
        'mnuIdent
        '
        Me.mnuIdent.Key = "mnuIdent"
        Me.mnuIdent.Name = "mnuIdent"
        Me.mnuIdent.Text = "Asociar"
        '
        'SaveCmd
        '
        Me.SaveCmd.Icon = CType(resources.GetObject("SaveCmd.Icon"), System.Drawing.Icon)
        Me.SaveCmd.Key = "SaveCmd"
        Me.SaveCmd.Name = "SaveCmd"
        Me.SaveCmd.Text = "Save"
        Me.SaveCmd.ToolTipText = "Guardar"
        '
        'mnuSelectColor
        '
        Me.mnuSelectColor.Key = "mnuSelectColor"
        Me.mnuSelectColor.Name = "mnuSelectColor"
        Me.mnuSelectColor.Text = "Seleccionar Color"
        '
        'mnuSelColor
        '
        Me.mnuSelColor.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuSelectColor1, Me.mnuTransparency1})
        Me.mnuSelColor.Key = "mnuSelColor"
        Me.mnuSelColor.Name = "mnuSelColor"
        Me.mnuSelColor.Text = "Color"
        '
        'mnuSelectColor1
        '
        Me.mnuSelectColor1.Key = "mnuSelectColor"
        Me.mnuSelectColor1.Name = "mnuSelectColor1"
        '
        'mnuTransparency1
        '
        Me.mnuTransparency1.Key = "mnuTransparency"
        Me.mnuTransparency1.Name = "mnuTransparency1"
        '
        'mnuTransparency
        '
        Me.mnuTransparency.Key = "mnuTransparency"
        Me.mnuTransparency.Name = "mnuTransparency"
        Me.mnuTransparency.Text = "Transparente"
        '
        'ctxMenu
        '
        Me.ctxMenu.CommandManager = Me.UiCommandManager1
        Me.ctxMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuOpen1, Me.mnuGrafo1, Me.mnuLock1, Me.mnuSelColor1, Me.Separator2, Me.mnuGestion1, Me.mnuIdent1, Me.Separator1, Me.mnuDelete1})
        Me.ctxMenu.Key = "ctxMenu"
        '
        'mnuOpen1
        '
        Me.mnuOpen1.Key = "mnuOpen"
        Me.mnuOpen1.Name = "mnuOpen1"
        '
        'mnuGrafo1
        '
        Me.mnuGrafo1.Key = "mnuGrafo"
        Me.mnuGrafo1.Name = "mnuGrafo1"
        '
        'mnuLock1
        '
        Me.mnuLock1.Key = "mnuLock"
        Me.mnuLock1.Name = "mnuLock1"
        '
        'mnuSelColor1
        '
        Me.mnuSelColor1.Key = "mnuSelColor"
        Me.mnuSelColor1.Name = "mnuSelColor1"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'mnuGestion1
        '
        Me.mnuGestion1.Key = "mnuGestion"
        Me.mnuGestion1.Name = "mnuGestion1"
        '
        'mnuIdent1
        '
        Me.mnuIdent1.Key = "mnuNew"
        Me.mnuIdent1.Name = "mnuIdent1"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'mnuDelete1
        '
        Me.mnuDelete1.Key = "mnuDelete"
        Me.mnuDelete1.Name = "mnuDelete1"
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
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.ToolBar})
        Me.TopRebar1.CommandManager = Me.UiCommandManager1
        Me.TopRebar1.Controls.Add(Me.ToolBar)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(758, 26)
        Me.TopRebar1.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TrackBar1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(550, 351)
        Me.Panel1.TabIndex = 10
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(0, 0)
        Me.TrackBar1.Minimum = -9
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.Size = New System.Drawing.Size(45, 410)
        Me.TrackBar1.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.AllowDrop = True
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Location = New System.Drawing.Point(58, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(494, 349)
        Me.Panel2.TabIndex = 11
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.pnlTree.Id = New System.Guid("b813e77e-d16e-4fc2-b109-9d6eab46654c")
        Me.UiPanelManager1.Panels.Add(Me.pnlTree)
        Me.pnlVisor.Id = New System.Guid("b9c9c4f2-7349-4299-aa06-6a4752bfdb5a")
        Me.UiPanelManager1.Panels.Add(Me.pnlVisor)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b9c9c4f2-7349-4299-aa06-6a4752bfdb5a"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(552, 353), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b813e77e-d16e-4fc2-b109-9d6eab46654c"), Janus.Windows.UI.Dock.PanelDockStyle.Right, New System.Drawing.Size(200, 353), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b813e77e-d16e-4fc2-b109-9d6eab46654c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b9c9c4f2-7349-4299-aa06-6a4752bfdb5a"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'pnlTree
        '
        Me.pnlTree.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.pnlTree.InnerContainer = Me.pnlTreeContainer
        Me.pnlTree.Location = New System.Drawing.Point(555, 29)
        Me.pnlTree.Name = "pnlTree"
        Me.pnlTree.Size = New System.Drawing.Size(200, 353)
        Me.pnlTree.TabIndex = 4
        Me.pnlTree.Text = "Activos"
        '
        'pnlTreeContainer
        '
        Me.pnlTreeContainer.Controls.Add(Me.tvwActivos)
        Me.pnlTreeContainer.Location = New System.Drawing.Point(5, 23)
        Me.pnlTreeContainer.Name = "pnlTreeContainer"
        Me.pnlTreeContainer.Size = New System.Drawing.Size(194, 329)
        Me.pnlTreeContainer.TabIndex = 0
        '
        'tvwActivos
        '
        Me.tvwActivos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwActivos.ImageList = Me.ImageList1
        Me.tvwActivos.Location = New System.Drawing.Point(0, 0)
        Me.tvwActivos.Name = "tvwActivos"
        Me.tvwActivos.Size = New System.Drawing.Size(194, 329)
        Me.tvwActivos.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlVisor
        '
        Me.pnlVisor.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.pnlVisor.InnerContainer = Me.pnlVisorContainer
        Me.pnlVisor.Location = New System.Drawing.Point(3, 29)
        Me.pnlVisor.Name = "pnlVisor"
        Me.pnlVisor.Size = New System.Drawing.Size(552, 353)
        Me.pnlVisor.TabIndex = 4
        Me.pnlVisor.Text = "pnlVisor"
        '
        'pnlVisorContainer
        '
        Me.pnlVisorContainer.Controls.Add(Me.Panel1)
        Me.pnlVisorContainer.Location = New System.Drawing.Point(1, 1)
        Me.pnlVisorContainer.Name = "pnlVisorContainer"
        Me.pnlVisorContainer.Size = New System.Drawing.Size(550, 351)
        Me.pnlVisorContainer.TabIndex = 0
        '
        'frmVisual
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(758, 385)
        Me.Controls.Add(Me.pnlVisor)
        Me.Controls.Add(Me.pnlTree)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "frmVisual"
        Me.Text = "Form2"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTree.ResumeLayout(False)
        Me.pnlTreeContainer.ResumeLayout(False)
        CType(Me.pnlVisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVisor.ResumeLayout(False)
        Me.pnlVisorContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
