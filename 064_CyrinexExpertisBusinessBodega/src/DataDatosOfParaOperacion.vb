''' <summary>
''' A work order and the quantity an operation takes from it (BdgGeneral.DatosOfParaOperacion fills
''' them): the order's output lines to put into deposits (dtDestino: IDUbicacion, IDArticulo,
''' DescArticulo, IDUdInterna, Lote) and the wines it consumes (dtOrigen: Ubicacion, IDVino, Cantidad).
''' </summary>
<Serializable()> Public Class DataDatosOfParaOperacion
    Public IDOrden As Integer
    Public Cantidad As Double
    Public dtDestino As DataTable
    Public dtOrigen As DataTable

    Public Sub New(ByVal IDOrden As Integer, ByVal Cantidad As Double)
        Me.IDOrden = IDOrden
        Me.Cantidad = Cantidad
    End Sub
End Class
