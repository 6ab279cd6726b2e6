' Grid maintenance form that adds nothing to its GridMnto base.
Option Compare Text

Public Class BdgMntoTipoMermaVino
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

End Class
