Partial Class BdgOrigenVino
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents CtxVinosMenu As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents mnuLanzarAnalisis As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuLanzarAnalisis1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCosteElaboracion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHcoCosteElaboracion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCosteElaboracion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHcoCosteElaboracion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDesgloseCosteActual2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuCosteElaboracion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuHcoCosteElaboracion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExportarExcel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExportarExcel1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents BtnConfig As Cyrinex.Expertis.Engine.UI.Button
End Class
