''' <summary>
''' The columns of the screen's grid (DataSource of a stock dialog) the dialog reads from the current
''' line: article, warehouse, quantity and, when set, the quantity in the second unit.
''' </summary>
Public Class DesgloseDataSchema
    Private mIDArticulo As String = "IDArticulo"
    Private mIDAlmacen As String = "IDAlmacen"
    Private mCantidad As String = "Cantidad"
    Private mCantidad2 As String

    Public Property IDArticulo() As String
        Get
            Return mIDArticulo
        End Get
        Set(ByVal value As String)
            mIDArticulo = value
        End Set
    End Property

    Public Property IDAlmacen() As String
        Get
            Return mIDAlmacen
        End Get
        Set(ByVal value As String)
            mIDAlmacen = value
        End Set
    End Property

    Public Property Cantidad() As String
        Get
            Return mCantidad
        End Get
        Set(ByVal value As String)
            mCantidad = value
        End Set
    End Property

    ''' <summary>Column of the second-unit quantity; none when Nothing.</summary>
    Public Property Cantidad2() As String
        Get
            Return mCantidad2
        End Get
        Set(ByVal value As String)
            mCantidad2 = value
        End Set
    End Property
End Class
