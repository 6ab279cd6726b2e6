''' <summary>How a wine of the origin tree came to be: by hand (an operation), from grapes, from a work order or a sales note.</summary>
Public Enum BdgOrigenVino
    Manual = 0
    Uva = 1
    Ofs = 2
    AV = 3
End Enum

''' <summary>A node of the wine origin tree: a wine (article and lot in a deposit) under its parent node (IDPdr, 0 at the top).</summary>
<Serializable()> Public Class VinoExplosionArbol
    Public Property ID As Integer
    Public Property IDPdr As Integer
    Public Property IDVino As Guid
    Public Property IDArticulo As String
    Public Property DescArticulo As String
    Public Property Lote As String
    Public Property Fecha As Date
    Public Property IDAlbaran As Integer?
    Public Property NOperacion As String
    Public Property Prctj As Decimal
    Public Property IDAlmacen As String
    Public Property Origen As Integer
    Public Property IDDeposito As String
    Public Property TipoDeposito As Integer
    Public Property TieneCosteEstanciaNave As Boolean
    Public Property TieneCosteElaboracion As Boolean
    Public Property TieneCosteInicial As Boolean
    Public Property IDUDLitros As String
    Public Property QUdLitros As Decimal
    Public Property IDUdDeposito As String
    Public Property QUdDeposito As Decimal
    Public Property IDUDArticulo As String
    Public Property QUdArticulo As Decimal
End Class

''' <summary>A movement under a wine of the origin tree (TipoNodo: 0 an operation's origin, 1 its destination,
''' 4 a grape intake, ...); it belongs to the wine whose article and lot it names as destination.</summary>
<Serializable()> Public Class VinoExplosionArbolDetalle
    Public Property IDVino As Guid
    Public Property TipoNodo As Integer
    Public Property Fecha As Date
    Public Property IDOperacion As String
    Public Property NOperacion As String
    Public Property NArticuloOrigen As String
    Public Property IDArticuloDestino As String
    Public Property LoteDestino As String
    Public Property IDNodo As String
    Public Property DescNodo As String
    Public Property Lote As String
    Public Property NDocumento As String
    Public Property IDDocumentoInt As String
    Public Property IDDocumentoGuid As Guid?
    Public Property Cantidad As Decimal?
    Public Property Merma As Decimal?
    Public Property IDUdInterna As String
End Class
