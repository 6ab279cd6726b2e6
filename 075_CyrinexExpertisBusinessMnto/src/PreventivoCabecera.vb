''' <summary>
''' Preventive maintenance plans (tbPreventivoCabecera: IDPreventivo, DescPreventivo, the route of
''' work orders it belongs to, IDRutaOT, and the planned time of a visit, TiempoPrev, and of the stop
''' it needs, ParadaPrev). The assets it applies to, with their period or counter, are its
''' PreventivoActivo rows; its work lines, PreventivoLinea.
''' </summary>
Public Class PreventivoCabecera
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPreventivoCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
