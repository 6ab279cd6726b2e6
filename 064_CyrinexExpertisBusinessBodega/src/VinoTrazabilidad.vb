''' <summary>A wine the traceability reached (005 BdgCITrazabilidad); EnDeposito while some deposit still holds it.</summary>
<Serializable()> Public Class Vino
    Public Property IDVino As Guid
    Public Property EnDeposito As Boolean
End Class

''' <summary>A sales note lot line of a wine's item and lot the traceability reached (its "Salidas" tab).</summary>
<Serializable()> Public Class VinoTrazabilidadSalidas
    Public Property IDTipoMovimiento As Integer
    Public Property IDDocumento As Integer
    Public Property Documento As String
    Public Property Fecha As Date
    Public Property IDCliente As String
    Public Property DescCliente As String
    Public Property IDArticulo As String
    Public Property Lote As String
    Public Property Cantidad As Double
End Class

''' <summary>The stock of a wine's item and lot the traceability reached, by warehouse and location.</summary>
<Serializable()> Public Class VinoTrazabilidadStock
    Public Property IDArticulo As String
    Public Property DescArticulo As String
    Public Property IDAlmacen As String
    Public Property Lote As String
    Public Property Ubicacion As String
    Public Property StockFisico As Double
End Class

''' <summary>A material lot put on a wine the traceability reached (its material lines), with the purchase
''' delivery note and supplier of that lot (IDAlbaran 0 where no purchase of the lot is found).</summary>
<Serializable()> Public Class VinoTrazabilidadLotes
    Public Property IDVino As Guid
    Public Property IDArticulo As String
    Public Property Lote As String
    Public Property NOperacion As String
    Public Property Fecha As Date
    Public Property Material As String
    Public Property DescMaterial As String
    Public Property LoteMaterial As String
    Public Property Cantidad As Double
    Public Property IDAlbaran As Integer
    Public Property NAlbaran As String
    Public Property IDProveedor As String
End Class
