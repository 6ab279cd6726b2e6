Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents mnuOperacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDesgloseCoste As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDesgloseCosteActual As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CtxtMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents mnuContraer As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpandir As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOperacion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDesgloseCoste1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDesgloseCosteActual1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuContraer1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpandir1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuContraer2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpandir2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grdDetalle As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents mnuGuion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEntradaUvaDeposito As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEntradaUvaDeposito1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGuion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GridOperacionesPlan As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tpOperacionesPrev As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblVinoSinAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents grdElaboracion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents grdEstancia As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents tpElaboracion As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tpEstancia As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tpArbol As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents tvwExplosionTraza As System.Windows.Forms.TreeView
    Friend WithEvents mnuAnalisis As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEntradaUva As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAnalisis1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEntradaUva1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents FrmTraza As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents SplOrigenVino As System.Windows.Forms.SplitContainer
    Friend WithEvents FrmSizes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FlowButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BtnMaxCtrl As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents BtnMaxTree As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents mnuLote As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLote1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents tpAñadas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents grdAñadas As Cyrinex.Expertis.Engine.UI.GridBase
    Friend WithEvents mnuEntradaVino As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuEntradaVino1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSalidaAV As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSalidaAV1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOtrasEntradas As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOtrasEntradas1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOfs As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuOfs1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents LblDescDeposito As Cyrinex.Expertis.Engine.UI.Label
End Class
