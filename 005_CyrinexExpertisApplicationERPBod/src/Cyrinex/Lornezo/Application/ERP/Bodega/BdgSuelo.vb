' Declares BdgSuelo with no members of its own here.
Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Public Class BdgSuelo

End Class
End Namespace
