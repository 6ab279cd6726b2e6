''' <summary>
''' The quotes to launch as orders (PrcCrearPedidoVentaOfertaComercial, PrcCrearPedidoCompraOfertaComercial)
''' and the counter of the orders (empty: the orders' default counter); PorLineas: only the detail lines
''' given (the quotes' treatment screen), else every line of the quotes marked to launch.
''' </summary>
<Serializable()> Public Class DataPrcCrearPedidoOfertaComercial
    Public Ofertas() As DataOfertaComercial
    Public IDContador As String
    Public PorLineas As Boolean

    Public Sub New(ByVal Ofertas() As DataOfertaComercial, ByVal IDContador As String, ByVal PorLineas As Boolean)
        Me.Ofertas = Ofertas
        Me.IDContador = IDContador
        Me.PorLineas = PorLineas
    End Sub

    ''' <summary>The quotes given, each once, with the order reference and delivery date of its first entry.</summary>
    Public Function OfertasDistintas() As List(Of DataOfertaComercial)
        Dim r As New List(Of DataOfertaComercial)
        For Each o As DataOfertaComercial In Ofertas
            If Not r.Exists(Function(x) x.IDOfertaComercial = o.IDOfertaComercial) Then r.Add(o)
        Next
        Return r
    End Function

    ''' <summary>Whether a detail line of a quote is to be launched: any when not by lines, else one given.</summary>
    Public Function Incluye(ByVal IDLineaOfertaDetalle As Integer) As Boolean
        If Not PorLineas Then Return True
        For Each o As DataOfertaComercial In Ofertas
            If o.IDLineaOfertaDetalle = IDLineaOfertaDetalle Then Return True
        Next
        Return False
    End Function
End Class
