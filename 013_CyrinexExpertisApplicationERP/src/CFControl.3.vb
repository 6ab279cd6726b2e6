#Region " Option "
Option Strict On
Option Explicit On
#End Region

#Region " Imports "
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Microsoft.VisualBasic.CompilerServices
Imports System.ComponentModel.Design.ObjectSelectorEditor
Imports System.ComponentModel.Design.Serialization
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.CodeDom
Imports System.ComponentModel.Design.CollectionEditor
Imports Cyrinex.Expertis.Engine
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.CLPublicsEnums
Imports Cyrinex.Expertis.Engine.Constantes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DatosAuxiliares

#End Region

#Region " class CFControl "
Partial Public Class CFControl
    Inherits UserControl

#Region " Designer "

    Private Sub InitializeComponent()
		Components = New ComponentModel.Container
		Me.LeftPanel = New PaintPanel
		Me.IconPanel = New PaintPanel
		Me.LeftShadowPanel = New System.Windows.Forms.Panel
		Me.cbDateSelection = New Engine.UI.CalendarBox
		Me.Label2 = New Engine.UI.Label
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.TopPanel = New PaintPanel
		Me.Splitter2 = New System.Windows.Forms.Splitter
		Me.DetailPanel = New PaintPanel
		Me.ToolTip = New System.Windows.Forms.ToolTip(Components)
		Me.UiCommandManager1 = New Janus.Windows.UI.CommandBars.UICommandManager(Components)
		Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
		Me.mnuGrid = New Janus.Windows.UI.CommandBars.UICommand("mnuGrid")
		Me.mnuAmbas1 = New Janus.Windows.UI.CommandBars.UICommand("mnuAmbas")
		Me.mnuHorizontal1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHorizontal")
		Me.mnuVertical1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVertical")
		Me.mnuEscala = New Janus.Windows.UI.CommandBars.UICommand("mnuEscala")
		Me.mnuHorario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHorario")
		Me.mnuDiario1 = New Janus.Windows.UI.CommandBars.UICommand("mnuDiario")
		Me.mnuMensual1 = New Janus.Windows.UI.CommandBars.UICommand("mnuMensual")
		Me.mnuAmbas = New Janus.Windows.UI.CommandBars.UICommand("mnuAmbas")
		Me.mnuHorizontal = New Janus.Windows.UI.CommandBars.UICommand("mnuHorizontal")
		Me.mnuVertical = New Janus.Windows.UI.CommandBars.UICommand("mnuVertical")
		Me.mnuHorario = New Janus.Windows.UI.CommandBars.UICommand("mnuHorario")
		Me.mnuDiario = New Janus.Windows.UI.CommandBars.UICommand("mnuDiario")
		Me.mnuMensual = New Janus.Windows.UI.CommandBars.UICommand("mnuMensual")
		Me.mnuVerSecuencia = New Janus.Windows.UI.CommandBars.UICommand("mnuVerSecuencia")
		Me.mnuFecha = New Janus.Windows.UI.CommandBars.UICommand("mnuFecha")
		Me.mnuRowVisibility = New Janus.Windows.UI.CommandBars.UICommand("mnuRowVisibility")
		Me.mnuRows = New Janus.Windows.UI.CommandBars.UICommand("mnuRows")
		Me.mnuState = New Janus.Windows.UI.CommandBars.UICommand("mnuState")
		Me.mnuScroll1 = New Janus.Windows.UI.CommandBars.UICommand("mnuScroll")
		Me.mnuZoom1 = New Janus.Windows.UI.CommandBars.UICommand("mnuZoom")
		Me.mnuMove1 = New Janus.Windows.UI.CommandBars.UICommand("mnuMove")
		Me.mnuMove = New Janus.Windows.UI.CommandBars.UICommand("mnuMove")
		Me.mnuZoom = New Janus.Windows.UI.CommandBars.UICommand("mnuZoom")
		Me.mnuScroll = New Janus.Windows.UI.CommandBars.UICommand("mnuScroll")
		Me.mnuHoy = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
		Me.mnuViewIcon = New Janus.Windows.UI.CommandBars.UICommand("mnuViewIcon")
		Me.mnuMenu = New Janus.Windows.UI.CommandBars.UIContextMenu
		Me.mnuHoy1 = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
		Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.mnuGrid1 = New Janus.Windows.UI.CommandBars.UICommand("mnuGrid")
		Me.mnuEscala1 = New Janus.Windows.UI.CommandBars.UICommand("mnuEscala")
		Me.mnuState1 = New Janus.Windows.UI.CommandBars.UICommand("mnuState")
		Me.mnuVerSecuencia1 = New Janus.Windows.UI.CommandBars.UICommand("mnuVerSecuencia")
		Me.mnuMenuItem = New Janus.Windows.UI.CommandBars.UIContextMenu
		Me.mnuHoy2 = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
		Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.mnuGrid2 = New Janus.Windows.UI.CommandBars.UICommand("mnuGrid")
		Me.mnuEscala2 = New Janus.Windows.UI.CommandBars.UICommand("mnuEscala")
		Me.mnuState2 = New Janus.Windows.UI.CommandBars.UICommand("mnuState")
		Me.mnuVerSecuencia2 = New Janus.Windows.UI.CommandBars.UICommand("mnuVerSecuencia")
		Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.mnuMenuRow = New Janus.Windows.UI.CommandBars.UIContextMenu
		Me.mnuRowVisibility1 = New Janus.Windows.UI.CommandBars.UICommand("mnuRowVisibility")
		Me.mnuRows1 = New Janus.Windows.UI.CommandBars.UICommand("mnuRows")
		Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.mnuViewIcon1 = New Janus.Windows.UI.CommandBars.UICommand("mnuViewIcon")
		Me.Separator9 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.mnuMenuCalendar = New Janus.Windows.UI.CommandBars.UIContextMenu
		Me.mnuFecha1 = New Janus.Windows.UI.CommandBars.UICommand("mnuFecha")
		Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.mnuMenuLapse = New Janus.Windows.UI.CommandBars.UIContextMenu
		Me.mnuHoy3 = New Janus.Windows.UI.CommandBars.UICommand("mnuHoy")
		Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.mnuGrid3 = New Janus.Windows.UI.CommandBars.UICommand("mnuGrid")
		Me.mnuEscala3 = New Janus.Windows.UI.CommandBars.UICommand("mnuEscala")
		Me.mnuState3 = New Janus.Windows.UI.CommandBars.UICommand("mnuState")
		Me.mnuVerSecuencia3 = New Janus.Windows.UI.CommandBars.UICommand("mnuVerSecuencia")
		Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
		Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
		Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
		Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar
		Me.LeftPanel.SuspendLayout()
		Me.LeftShadowPanel.SuspendLayout()
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mnuMenu, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mnuMenuItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mnuMenuRow, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mnuMenuCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.mnuMenuLapse, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'LeftPanel
		'
		Me.LeftPanel.BackColor = System.Drawing.Color.White
		Me.LeftPanel.Controls.Add(Me.IconPanel)
		Me.LeftPanel.Controls.Add(Me.LeftShadowPanel)
		Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Left
		Me.LeftPanel.Location = New System.Drawing.Point(0, 0)
		Me.LeftPanel.Name = "LeftPanel"
		Me.LeftPanel.Size = New System.Drawing.Size(160, 368)
		Me.LeftPanel.TabIndex = 0
		'
		'IconPanel
		'
		Me.IconPanel.AllowDrop = True
		Me.IconPanel.Dock = System.Windows.Forms.DockStyle.Right
		Me.IconPanel.Location = New System.Drawing.Point(128, 32)
		Me.IconPanel.Name = "IconPanel"
		Me.IconPanel.Size = New System.Drawing.Size(32, 328)
		Me.IconPanel.TabIndex = 1
		'
		'LeftShadowPanel
		'
		Me.LeftShadowPanel.Controls.Add(Me.cbDateSelection)
		Me.LeftShadowPanel.Controls.Add(Me.Label2)
		Me.LeftShadowPanel.Dock = System.Windows.Forms.DockStyle.Top
		Me.LeftShadowPanel.Location = New System.Drawing.Point(0, 0)
		Me.LeftShadowPanel.Name = "LeftShadowPanel"
		Me.LeftShadowPanel.Size = New System.Drawing.Size(160, 32)
		Me.LeftShadowPanel.TabIndex = 0
		'
		'cbDateSelection
		'
		Me.cbDateSelection.Location = New System.Drawing.Point(48, 8)
		Me.cbDateSelection.Name = "cbDateSelection"
		Me.cbDateSelection.Size = New System.Drawing.Size(96, 21)
		Me.cbDateSelection.TabIndex = 2
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(6, 10)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(37, 17)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Fecha"
		'
		'Splitter1
		'
		Me.Splitter1.Location = New System.Drawing.Point(160, 0)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(3, 368)
		Me.Splitter1.TabIndex = 1
		Me.Splitter1.TabStop = False
		'
		'TopPanel
		'
		Me.TopPanel.BackColor = System.Drawing.Color.White
		Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
		Me.TopPanel.Location = New System.Drawing.Point(163, 0)
		Me.TopPanel.Name = "TopPanel"
		Me.TopPanel.Size = New System.Drawing.Size(685, 32)
		Me.TopPanel.TabIndex = 2
		'
		'Splitter2
		'
		Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
		Me.Splitter2.Location = New System.Drawing.Point(163, 32)
		Me.Splitter2.Name = "Splitter2"
		Me.Splitter2.Size = New System.Drawing.Size(685, 3)
		Me.Splitter2.TabIndex = 3
		Me.Splitter2.TabStop = False
		'
		'DetailPanel
		'
		Me.DetailPanel.AllowDrop = True
		Me.DetailPanel.AutoScroll = True
		Me.DetailPanel.BackColor = System.Drawing.Color.White
		Me.DetailPanel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.DetailPanel.Location = New System.Drawing.Point(163, 43)
		Me.DetailPanel.Name = "DetailPanel"
		Me.DetailPanel.Size = New System.Drawing.Size(685, 325)
		Me.DetailPanel.TabIndex = 4
		'
		'ToolTip
		'
		Me.ToolTip.Active = False
		'
		'UiCommandManager1
		'
		Me.UiCommandManager1.BottomRebar = Me.BottomRebar1
		Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuGrid, Me.mnuEscala, Me.mnuAmbas, Me.mnuHorizontal, Me.mnuVertical, Me.mnuHorario, Me.mnuDiario, Me.mnuMensual, Me.mnuVerSecuencia, Me.mnuFecha, Me.mnuRowVisibility, Me.mnuRows, Me.mnuState, Me.mnuMove, Me.mnuZoom, Me.mnuScroll, Me.mnuHoy, Me.mnuViewIcon})
		Me.UiCommandManager1.ContainerControl = Me
		Me.UiCommandManager1.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.mnuMenu, Me.mnuMenuItem, Me.mnuMenuRow, Me.mnuMenuCalendar, Me.mnuMenuLapse})
		Me.UiCommandManager1.Id = New System.Guid("c903fa09-17f2-4413-ae22-5ad5ae2e802b")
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
		'mnuGrid
		'
		Me.mnuGrid.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuAmbas1, Me.mnuHorizontal1, Me.mnuVertical1})
		Me.mnuGrid.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
		Me.mnuGrid.Key = "mnuGrid"
		Me.mnuGrid.Name = "mnuGrid"
		Me.mnuGrid.Text = "Grid"
		'
		'mnuAmbas1
		'
		Me.mnuAmbas1.Key = "mnuAmbas"
		Me.mnuAmbas1.Name = "mnuAmbas1"
		'
		'mnuHorizontal1
		'
		Me.mnuHorizontal1.Key = "mnuHorizontal"
		Me.mnuHorizontal1.Name = "mnuHorizontal1"
		'
		'mnuVertical1
		'
		Me.mnuVertical1.Key = "mnuVertical"
		Me.mnuVertical1.Name = "mnuVertical1"
		'
		'mnuEscala
		'
		Me.mnuEscala.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuHorario1, Me.mnuDiario1, Me.mnuMensual1})
		Me.mnuEscala.Key = "mnuEscala"
		Me.mnuEscala.Name = "mnuEscala"
		Me.mnuEscala.Text = "Escala"
		'
		'mnuHorario1
		'
		Me.mnuHorario1.Key = "mnuHorario"
		Me.mnuHorario1.Name = "mnuHorario1"
		'
		'mnuDiario1
		'
		Me.mnuDiario1.Key = "mnuDiario"
		Me.mnuDiario1.Name = "mnuDiario1"
		'
		'mnuMensual1
		'
		Me.mnuMensual1.Key = "mnuMensual"
		Me.mnuMensual1.Name = "mnuMensual1"
		'
		'mnuAmbas
		'
		Me.mnuAmbas.Checked = Janus.Windows.UI.InheritableBoolean.True
		Me.mnuAmbas.Key = "mnuAmbas"
		Me.mnuAmbas.Name = "mnuAmbas"
		Me.mnuAmbas.Text = "Ambas"
		'
		'mnuHorizontal
		'
		Me.mnuHorizontal.Key = "mnuHorizontal"
		Me.mnuHorizontal.Name = "mnuHorizontal"
		Me.mnuHorizontal.Text = "Horizontales"
		'
		'mnuVertical
		'
		Me.mnuVertical.Key = "mnuVertical"
		Me.mnuVertical.Name = "mnuVertical"
		Me.mnuVertical.Text = "Verticales"
		'
		'mnuHorario
		'
		Me.mnuHorario.Key = "mnuHorario"
		Me.mnuHorario.Name = "mnuHorario"
		Me.mnuHorario.Text = "Horario"
		'
		'mnuDiario
		'
		Me.mnuDiario.Key = "mnuDiario"
		Me.mnuDiario.Name = "mnuDiario"
		Me.mnuDiario.Text = "Diario"
		'
		'mnuMensual
		'
		Me.mnuMensual.Key = "mnuMensual"
		Me.mnuMensual.Name = "mnuMensual"
		Me.mnuMensual.Text = "Mensual"
		'
		'mnuVerSecuencia
		'
		Me.mnuVerSecuencia.Key = "mnuVerSecuencia"
		Me.mnuVerSecuencia.Name = "mnuVerSecuencia"
		Me.mnuVerSecuencia.Text = "Ver Secuencia"
		'
		'mnuFecha
		'
		Me.mnuFecha.CommandType = Janus.Windows.UI.CommandBars.CommandType.Command
		Me.mnuFecha.Key = "mnuFecha"
		Me.mnuFecha.Name = "mnuFecha"
		Me.mnuFecha.Text = "Fecha"
		'
		'mnuRowVisibility
		'
		Me.mnuRowVisibility.Key = "mnuRowVisibility"
		Me.mnuRowVisibility.Name = "mnuRowVisibility"
		Me.mnuRowVisibility.Text = "Ocultar"
		'
		'mnuRows
		'
		Me.mnuRows.Key = "mnuRows"
		Me.mnuRows.Name = "mnuRows"
		Me.mnuRows.Text = "Ver Todo"
		'
		'mnuState
		'
		Me.mnuState.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuScroll1, Me.mnuZoom1, Me.mnuMove1})
		Me.mnuState.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
		Me.mnuState.IsEditableControl = Janus.Windows.UI.InheritableBoolean.True
		Me.mnuState.Key = "mnuState"
		Me.mnuState.Name = "mnuState"
		Me.mnuState.Text = "Estado"
		'
		'mnuScroll1
		'
		Me.mnuScroll1.Key = "mnuScroll"
		Me.mnuScroll1.Name = "mnuScroll1"
		'
		'mnuZoom1
		'
		Me.mnuZoom1.Key = "mnuZoom"
		Me.mnuZoom1.Name = "mnuZoom1"
		'
		'mnuMove1
		'
		Me.mnuMove1.Key = "mnuMove"
		Me.mnuMove1.Name = "mnuMove1"
		'
		'mnuMove
		'
		Me.mnuMove.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
		Me.mnuMove.Key = "mnuMove"
		Me.mnuMove.Name = "mnuMove"
		Me.mnuMove.Text = "Mover"
		'
		'mnuZoom
		'
		Me.mnuZoom.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
		Me.mnuZoom.Key = "mnuZoom"
		Me.mnuZoom.Name = "mnuZoom"
		Me.mnuZoom.Text = "Zoom"
		'
		'mnuScroll
		'
		Me.mnuScroll.CommandStyle = Janus.Windows.UI.CommandBars.CommandStyle.TextImage
		Me.mnuScroll.Key = "mnuScroll"
		Me.mnuScroll.Name = "mnuScroll"
		Me.mnuScroll.Text = "Desplazar"
		'
		'mnuHoy
		'
		Me.mnuHoy.Key = "mnuHoy"
		Me.mnuHoy.Name = "mnuHoy"
		Me.mnuHoy.Text = "Hoy"
		'
		'mnuViewIcon
		'
		Me.mnuViewIcon.Key = "mnuViewIcon"
		Me.mnuViewIcon.Name = "mnuViewIcon"
		Me.mnuViewIcon.Text = "Ver Información"
		'
		'mnuMenu
		'
		Me.mnuMenu.CommandManager = Me.UiCommandManager1
		Me.mnuMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuHoy1, Me.Separator5, Me.mnuGrid1, Me.mnuEscala1, Me.mnuState1, Me.mnuVerSecuencia1})
		Me.mnuMenu.Key = "mnuMenu"
		'
		'mnuHoy1
		'
		Me.mnuHoy1.Key = "mnuHoy"
		Me.mnuHoy1.Name = "mnuHoy1"
		'
		'Separator5
		'
		Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator5.Key = "Separator"
		Me.Separator5.Name = "Separator5"
		'
		'mnuGrid1
		'
		Me.mnuGrid1.Key = "mnuGrid"
		Me.mnuGrid1.Name = "mnuGrid1"
		'
		'mnuEscala1
		'
		Me.mnuEscala1.Key = "mnuEscala"
		Me.mnuEscala1.Name = "mnuEscala1"
		'
		'mnuState1
		'
		Me.mnuState1.Key = "mnuState"
		Me.mnuState1.Name = "mnuState1"
		'
		'mnuVerSecuencia1
		'
		Me.mnuVerSecuencia1.Key = "mnuVerSecuencia"
		Me.mnuVerSecuencia1.Name = "mnuVerSecuencia1"
		'
		'mnuMenuItem
		'
		Me.mnuMenuItem.CommandManager = Me.UiCommandManager1
		Me.mnuMenuItem.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuHoy2, Me.Separator6, Me.mnuGrid2, Me.mnuEscala2, Me.mnuState2, Me.mnuVerSecuencia2, Me.Separator8})
		Me.mnuMenuItem.Key = "mnuMenuItem"
		'
		'mnuHoy2
		'
		Me.mnuHoy2.Key = "mnuHoy"
		Me.mnuHoy2.Name = "mnuHoy2"
		'
		'Separator6
		'
		Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator6.Key = "Separator"
		Me.Separator6.Name = "Separator6"
		'
		'mnuGrid2
		'
		Me.mnuGrid2.Key = "mnuGrid"
		Me.mnuGrid2.Name = "mnuGrid2"
		'
		'mnuEscala2
		'
		Me.mnuEscala2.Key = "mnuEscala"
		Me.mnuEscala2.Name = "mnuEscala2"
		'
		'mnuState2
		'
		Me.mnuState2.Key = "mnuState"
		Me.mnuState2.Name = "mnuState2"
		'
		'mnuVerSecuencia2
		'
		Me.mnuVerSecuencia2.Key = "mnuVerSecuencia"
		Me.mnuVerSecuencia2.Name = "mnuVerSecuencia2"
		'
		'Separator8
		'
		Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator8.Key = "Separator"
		Me.Separator8.Name = "Separator8"
		'
		'mnuMenuRow
		'
		Me.mnuMenuRow.CommandManager = Me.UiCommandManager1
		Me.mnuMenuRow.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuRowVisibility1, Me.mnuRows1, Me.Separator4, Me.mnuViewIcon1, Me.Separator9})
		Me.mnuMenuRow.Key = "mnuMenuRow"
		'
		'mnuRowVisibility1
		'
		Me.mnuRowVisibility1.Key = "mnuRowVisibility"
		Me.mnuRowVisibility1.Name = "mnuRowVisibility1"
		'
		'mnuRows1
		'
		Me.mnuRows1.Key = "mnuRows"
		Me.mnuRows1.Name = "mnuRows1"
		'
		'Separator4
		'
		Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator4.Key = "Separator"
		Me.Separator4.Name = "Separator4"
		'
		'mnuViewIcon1
		'
		Me.mnuViewIcon1.Key = "mnuViewIcon"
		Me.mnuViewIcon1.Name = "mnuViewIcon1"
		'
		'Separator9
		'
		Me.Separator9.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator9.Key = "Separator"
		Me.Separator9.Name = "Separator9"
		'
		'mnuMenuCalendar
		'
		Me.mnuMenuCalendar.CommandManager = Me.UiCommandManager1
		Me.mnuMenuCalendar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuFecha1, Me.Separator3})
		Me.mnuMenuCalendar.Key = "mnuMenuCalendar"
		'
		'mnuFecha1
		'
		Me.mnuFecha1.Key = "mnuFecha"
		Me.mnuFecha1.Name = "mnuFecha1"
		'
		'Separator3
		'
		Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator3.Key = "Separator"
		Me.Separator3.Name = "Separator3"
		'
		'mnuMenuLapse
		'
		Me.mnuMenuLapse.CommandManager = Me.UiCommandManager1
		Me.mnuMenuLapse.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.mnuHoy3, Me.Separator7, Me.mnuGrid3, Me.mnuEscala3, Me.mnuState3, Me.mnuVerSecuencia3, Me.Separator2})
		Me.mnuMenuLapse.Key = "mnuMenuLapse"
		'
		'mnuHoy3
		'
		Me.mnuHoy3.Key = "mnuHoy"
		Me.mnuHoy3.Name = "mnuHoy3"
		'
		'Separator7
		'
		Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator7.Key = "Separator"
		Me.Separator7.Name = "Separator7"
		'
		'mnuGrid3
		'
		Me.mnuGrid3.Key = "mnuGrid"
		Me.mnuGrid3.Name = "mnuGrid3"
		'
		'mnuEscala3
		'
		Me.mnuEscala3.Key = "mnuEscala"
		Me.mnuEscala3.Name = "mnuEscala3"
		'
		'mnuState3
		'
		Me.mnuState3.Key = "mnuState"
		Me.mnuState3.Name = "mnuState3"
		'
		'mnuVerSecuencia3
		'
		Me.mnuVerSecuencia3.Key = "mnuVerSecuencia"
		Me.mnuVerSecuencia3.Name = "mnuVerSecuencia3"
		'
		'Separator2
		'
		Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
		Me.Separator2.Key = "Separator"
		Me.Separator2.Name = "Separator2"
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
		Me.TopRebar1.CommandManager = Me.UiCommandManager1
		Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
		Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
		Me.TopRebar1.Name = "TopRebar1"
		Me.TopRebar1.Size = New System.Drawing.Size(150, 0)
		Me.TopRebar1.TabIndex = 5
		'
		'CFControl
		'
		Me.Controls.Add(Me.DetailPanel)
		Me.Controls.Add(Me.Splitter2)
		Me.Controls.Add(Me.TopPanel)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.LeftPanel)
		Me.Controls.Add(Me.TopRebar1)
		Me.Name = "CFControl"
		Me.Size = New System.Drawing.Size(848, 368)
		Me.LeftPanel.ResumeLayout(False)
		Me.LeftShadowPanel.ResumeLayout(False)
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mnuMenu, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mnuMenuItem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mnuMenuRow, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mnuMenuCalendar, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.mnuMenuLapse, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

#End Region

#Region " Events "

#End Region

End Class
#End Region
