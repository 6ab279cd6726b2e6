''' <summary>States of a tariff (tbMaestroTarifaEstado: IDEstado, DescEstado), kept by 059's MntoEstadoTarifa; a tariff names its state.</summary>
Public Class TarifaEstado
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTarifaEstado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
