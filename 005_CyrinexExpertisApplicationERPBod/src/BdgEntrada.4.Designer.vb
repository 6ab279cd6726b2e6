Partial Public Class BdgEntrada
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents lblfwiIDAnalisis As Cyrinex.Expertis.Engine.UI.Label
End Class
