''' <summary>
''' Serializable price-update payload: a date with a list of article, warehouse and price entries,
''' each set once through the constructor.
''' </summary>
<Serializable()> Public Class DataActualizarPrecio

    Public fecha As Date
    Public listaArtAlmParecio As List(Of DataArticuloAlmacenPrecio)

    Public Sub New(ByVal fecha As Date, ByVal listaArtAlmParecio As List(Of DataArticuloAlmacenPrecio))
        Me.fecha = fecha
        Me.listaArtAlmParecio = listaArtAlmParecio
    End Sub

End Class

''' <summary>
''' Holds one entry of that list, tying a price to an article and warehouse pair.
''' </summary>
<Serializable()> Public Class DataArticuloAlmacenPrecio

    Public IDArticulo As String
    Public IDAlmacen As String
    Public Precio As Double

    Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Precio As Double)
        Me.IDArticulo = IDArticulo
        Me.IDAlmacen = IDAlmacen
        Me.Precio = Precio
    End Sub

End Class
