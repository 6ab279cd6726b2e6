''' <summary>The analytic split of a fixed asset's depreciation (tbMaestroElementoAmortizAnalitica: management centre, cost centre, percentage).</summary>
Public Class ElementoAmortizAnalitica
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroElementoAmortizAnalitica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
