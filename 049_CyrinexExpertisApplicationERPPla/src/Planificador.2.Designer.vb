Option Compare Text

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form

    Friend WithEvents uiPanelOTs As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiCITareas As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanelContainerTareas As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlTareas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents uiCIOTs As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanelContainerOTs As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlOTs As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraCriteriosTareas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridOTs As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FraCriteriosOTs As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridTareas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents chkFiltrarOperariosTareas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblFechaInicioTareas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFinTareas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinTareas As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioTareas As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblObraTareas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTrabajoTareas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvObraTareas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTrabajoTareas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOficioTareas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOficioTareas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTarea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDTarea As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents mnuPaneles1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblOperarioTareas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperarioTareas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOperarioTrabajos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperarioTrabajos As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents chkFiltrarOperariosOTs As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblOficioOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOficioOTs As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblNumOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFechaInicioOTsDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicioOTsHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioOTsHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaInicioOTsDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents mnuRefresh2 As Janus.Windows.UI.CommandBars.UICommand
End Class
