Partial Public Class MntoBancosPropios
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


    Friend WithEvents AdvIDMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlConfirming As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraTextoFactoring As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtTextoFactoringFacturae As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents PnlFactoringCab As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlInteresesComisiones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblNCuentaExtranjera As Cyrinex.Expertis.Engine.UI.Label

End Class
