''' <summary>Departments of the operators (tbMaestroDepartamento: IDDepartamento, DescDepartamento).</summary>
Public Class Departamento
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroDepartamento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
