''' <summary>The warehouses that supply a management centre's internal requests (tbCentroGestAlmSuminist:
''' IDCentroGestion, IDAlmacen), kept in the Solicitudes Internas tab of 012's MntoCentroGestion.</summary>
Public Class CentroGestAlmSuminist
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCentroGestAlmSuminist"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
