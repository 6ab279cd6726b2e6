''' <summary>Where a fixed asset is located, by date (tbMaestroElementoAmortizUbicacion: management centre, operator, quantity).</summary>
Public Class ElementoAmortizUbicacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroElementoAmortizUbicacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
