Partial Public Class BdgCuadernoCampoEstatal
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

End Class
