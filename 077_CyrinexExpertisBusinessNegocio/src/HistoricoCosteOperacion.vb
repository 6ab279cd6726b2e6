''' <summary>The history of the cost calculations of the articles: its rows of kind Operacion (tbHistoricoCosteOperacion).</summary>
Public Class HistoricoCosteOperacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoCosteOperacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
