''' <summary>The history of the cost calculations of the articles: its rows of kind Material (tbHistoricoCosteMaterial).</summary>
Public Class HistoricoCosteMaterial
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoCosteMaterial"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
