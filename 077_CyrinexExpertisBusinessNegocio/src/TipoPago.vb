''' <summary>Kinds of payment (tbMaestroTipoPago: IDTipoPago, DescTipo), chosen on the payments and by the treasury simulation's filter (056).</summary>
Public Class TipoPago
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoPago"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
