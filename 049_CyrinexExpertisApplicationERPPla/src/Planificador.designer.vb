Option Strict Off
Option Explicit On

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form
    Friend WithEvents mnuInicial1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuInicial2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CFControl1 As CFControl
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
    Friend WithEvents mnuSavePlanificacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSavePlanificacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLoadPlanificacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLoadPlanificacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSavePlanificacion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLoadPlanificacion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanelTrabajos As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiCITrabajos As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanelContainerTrabajos As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlOficios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraCriteriosTrabajos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvOficioTrabajos As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOficioTrabajos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents mnuPaneles As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblObraTrabajos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTrabajoTrabajos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvObraTrabajos As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTrabajoTrabajos As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaInicioTrabajos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinTrabajos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FilterPanel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FilterPanel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DeleteFilterPanel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents DeleteFilterPanel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cbxFechaFinTrabajos As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioTrabajos As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents GridTrabajos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents chkFiltrarOperariosTrabajos As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents uiPanelTareas As Janus.Windows.UI.Dock.UIPanelGroup
End Class
