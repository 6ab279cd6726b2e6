''' <summary>
''' A commercial quote (tbOfertaComercialCabecera) to launch as an order, or one of its detail lines
''' (IDLineaOfertaDetalle, the quotes' treatment screen), with the customer's order reference and the
''' delivery date the order takes (Nothing: none).
''' </summary>
<Serializable()> Public Class DataOfertaComercial
    Public IDLineaOfertaDetalle As Integer
    Public IDOfertaComercial As Integer
    Public PedidoCliente As String
    Public FechaEntrega As Object

    ''' <summary>A whole quote (its IDOfertaComercial as the screen reads it from its record).</summary>
    Public Sub New(ByVal IDOfertaComercial As Object, ByVal PedidoCliente As String, ByVal FechaEntrega As Object)
        Me.IDOfertaComercial = CInt(IDOfertaComercial)
        Me.PedidoCliente = PedidoCliente
        Me.FechaEntrega = FechaEntrega
    End Sub

    Public Sub New(ByVal IDLineaOfertaDetalle As Integer, ByVal IDOfertaComercial As Integer, Optional ByVal PedidoCliente As String = Nothing, Optional ByVal FechaEntrega As Object = Nothing)
        Me.New(IDOfertaComercial, PedidoCliente, FechaEntrega)
        Me.IDLineaOfertaDetalle = IDLineaOfertaDetalle
    End Sub
End Class
