''' <summary>Sections of the company (tbMaestroSeccion: IDSeccion, DescSeccion), kept by 127's MntoSeccion.</summary>
Public Class Seccion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroSeccion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
