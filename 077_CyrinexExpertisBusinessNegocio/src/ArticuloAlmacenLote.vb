''' <summary>
''' The stock of an article in a warehouse by lot and location (tbArticuloAlmacenLote: IDArticulo,
''' IDAlmacen, Lote, Ubicacion, StockFisico and, in the second unit, StockFisico2), which the stock
''' movements of a lot move.
''' </summary>
Public Class ArticuloAlmacenLote
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbArticuloAlmacenLote"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
