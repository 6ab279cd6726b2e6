''' <summary>Reasons why a customer's risk is not insured (tbMaestroMotivoNoAsegurado: IDMotivo, DescMotivo); a payment condition may name one.</summary>
Public Class MotivoNoAsegurado
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroMotivoNoAsegurado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
