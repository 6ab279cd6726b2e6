''' <summary>
''' The operations of the routes (tbMaestroOperacion: IDOperacion, DescOperacion), the steps a route
''' and a quality plan of process control name.
''' </summary>
Partial Public Class Operacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroOperacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
