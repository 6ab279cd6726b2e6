Partial Public Class BdgParteTrabajoAgrup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

End Class
