Partial Public Class MntoAccionFormativa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

End Class
