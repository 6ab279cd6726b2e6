Partial Class AdvancedSearchCtr
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents eleExportExcel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleShowFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleErase1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents elePrint1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleExport1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents fraFilter As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Friend WithEvents pnlFilter As System.Windows.Forms.Panel
    Friend WithEvents eleClose As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleClose1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents pnlResults As System.Windows.Forms.Panel
    Friend WithEvents eleViewFields As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleViewFields1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents fraFields As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents eleFilterLayout As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleFilterLayout1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleSaveCurrentDynamicFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleNewDynamicFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleNewDynamicFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleSaveCurrentDynamicFilterAS As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleSaveCurrentDynamicFilterAS1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleRemoveDynamicFilter As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleRemoveDynamicFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents GridAdvSearch As Grid
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleShowConfiguration As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleShowConfiguration1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleSaveCurrentDynamicFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleRemoveFilterField As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ctxFilterCriteria As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents eleRemoveFilterField1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents eleRemoveResultField As Janus.Windows.UI.CommandBars.UICommand
End Class
