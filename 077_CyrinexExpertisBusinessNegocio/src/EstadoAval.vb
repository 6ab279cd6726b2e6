''' <summary>States of a guarantee (tbMaestroAvalEstado: IDAvalEstado, DescAvalEstado), kept by 145's MntoEstadoAval.</summary>
Public Class EstadoAval
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroAvalEstado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
