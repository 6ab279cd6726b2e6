''' <summary>
''' The history of a building's cost spread over its wines (tbBdgNaveHist, keyed by IDNave and FechaDesde): the dates,
''' the centre and the cost spread (BdgNave.CrearVinosCentro); the next run starts the day after the last.
''' </summary>
Public Class BdgNaveHist
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgNaveHist"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
