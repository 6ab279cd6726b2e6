''' <summary>
''' The inventory closings (tbCierreInventario), one per exercise and closing period: whether the
''' stock regularisation of the period was posted, and its entry.
''' </summary>
Public Class CierreInventario
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCierreInventario"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
