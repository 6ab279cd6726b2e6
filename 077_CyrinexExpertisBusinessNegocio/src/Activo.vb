''' <summary>
''' Assets (tbMaestroActivo: IDActivo, DescActivo, its class, state, zone and cost centre, and
''' CosteParada, the cost of an hour of the asset stopped), the machines maintenance work orders are
''' made for.
''' </summary>
Partial Public Class Activo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroActivo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
