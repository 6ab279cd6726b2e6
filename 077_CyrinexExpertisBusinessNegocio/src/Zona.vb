''' <summary>Sales zones (tbMaestroZona: IDZona, DescZona) of customers and representatives.</summary>
Public Class Zona
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroZona"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
