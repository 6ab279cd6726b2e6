''' <summary>Classes of guarantee (tbMaestroAvalClase: IDAvalClase, DescAvalClase), kept by 145's MntoClaseAval.</summary>
Public Class ClaseAval
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroAvalClase"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
