''' <summary>
''' The stock history (tbHistoricoMovimiento): one row a stock movement of an article in a warehouse,
''' its quantity signed (an output below 0), date, kind (enumTipoMovimiento) and unit prices; the
''' movement a document line made is the row its IDMovimiento names (IDLineaMovimiento).
''' </summary>
Partial Public Class HistoricoMovimiento
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbHistoricoMovimiento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
