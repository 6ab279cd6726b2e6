''' <summary>
''' One stock movement asked of a warehouse: the article and warehouse, the quantity (and in the second
''' unit), its prices, date, movement type and document, and, when the article is broken down, the lot
''' and location, the serial number with its state and operator, and the seal range used. The stock
''' processes take arrays of these; the lot and serial dialogs of the screens build them from the
''' breakdown the user picks. Text fields start empty (never Nothing), so they can be written straight
''' into data rows.
''' </summary>
<Serializable()> Public Class StockData
    Public Articulo As String = String.Empty
    Public Almacen As String = String.Empty
    Public Cantidad As Double
    Public Cantidad2 As Double
    Public PrecioA As Double
    Public PrecioB As Double
    Public FechaDocumento As Date
    Public TipoMovimiento As BusinessEnum.enumTipoMovimiento
    Public Documento As String = String.Empty
    Public IDDocumento As Integer
    Public Lote As String = String.Empty
    Public Ubicacion As String = String.Empty
    Public NSerie As String = String.Empty
    Public EstadoNSerie As String = String.Empty
    Public Operario As String = String.Empty
    Public Obra As Integer
    ''' <summary>Series of the seals (precintas) the movement uses, and the first and last number used.</summary>
    Public PrecintaNSerie As String = String.Empty
    Public PrecintaUtilizadaDesde As Double
    Public PrecintaUtilizadaHasta As Double

    ''' <summary>An empty movement (for serialization).</summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal Articulo As String, ByVal Almacen As String, ByVal Cantidad As Double, ByVal PrecioA As Double, ByVal PrecioB As Double, _
                   ByVal FechaDocumento As Date, ByVal TipoMovimiento As BusinessEnum.enumTipoMovimiento, _
                   Optional ByVal Documento As String = Nothing, Optional ByVal IDDocumento As Integer = 0)
        Me.Articulo = Articulo & String.Empty
        Me.Almacen = Almacen & String.Empty
        Me.Cantidad = Cantidad
        Me.PrecioA = PrecioA
        Me.PrecioB = PrecioB
        Me.FechaDocumento = FechaDocumento
        Me.TipoMovimiento = TipoMovimiento
        Me.Documento = Documento & String.Empty
        Me.IDDocumento = IDDocumento
    End Sub
End Class
