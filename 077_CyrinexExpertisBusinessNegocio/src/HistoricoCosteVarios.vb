''' <summary>The history of the cost calculations of the articles: its rows of kind Varios (tbHistoricoCosteVarios).</summary>
Public Class HistoricoCosteVarios
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoCosteVarios"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
