' Declares BdgRiego with no members of its own here.
Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Public Class BdgRiego

End Class
End Namespace
