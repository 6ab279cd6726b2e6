''' <summary>
''' The kinds of stock movement (tbMaestroTipoMovimiento: IDTipoMovimiento, enumTipoMovimiento's
''' value, CodTipoMovimiento, DescTipoMovimiento), which the stock movement screens filter by.
''' </summary>
Public Class TipoMovimiento
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoMovimiento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
