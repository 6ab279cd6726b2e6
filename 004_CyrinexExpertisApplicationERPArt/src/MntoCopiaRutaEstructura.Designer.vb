Option Strict Off
Option Explicit On

Partial Public Class MntoCopiaRutaEstructura
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    Friend WithEvents GridSustitucionComp As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents CheckAll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UncheckAll As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents CheckAll1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ulblArticuloOrigenEstructura As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblArticuloOrigenImplosion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulblArticuloOrigenRuta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents UncheckAll1 As Janus.Windows.UI.CommandBars.UICommand
End Class
