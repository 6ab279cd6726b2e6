Partial Public Class MntoFichaModelo
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

End Class
