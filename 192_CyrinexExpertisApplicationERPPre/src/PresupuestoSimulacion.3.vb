Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Partial Public Class PresupuestoSimulacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

End Class
