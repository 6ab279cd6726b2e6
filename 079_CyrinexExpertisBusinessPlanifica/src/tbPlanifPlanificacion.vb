Option Compare Text

''' <summary>
''' LINQ to SQL mapping of a production plan row: one demand or supply (sales order, forecast,
''' work order, ...) of a user's plan. The members carry the aliases of the SELECT that
''' ActualizacionTablaPlanFabricacion builds, so ExecuteQuery maps its columns by name.
''' </summary>
<Serializable()> _
<Table(Name:="tbPlanifPlanFabricacion")> Public Class tbPlanifPlanFabricacion
    Private _IDLineaPlan As Guid
    Private _IDOrigen As Integer
    Private _Identificador As String
    Private _IDDocumento As String
    Private _IDArticulo As String
    Private _Cantidad As Decimal
    Private _Fecha As Nullable(Of Date)
    Private _CantidadOF As Decimal
    Private _FechaFin As Nullable(Of Date)
    Private _IDCliente As String
    Private _IDUsuario As Guid
    Private _NDocumento As String
    Private _Tratado As Nullable(Of Integer)
    <Column(Storage:="_IDLineaPlan", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> Public Property IDLineaPlan() As Guid
        Get
            Return Me._IDLineaPlan
        End Get
        Set(ByVal value As Guid)
            Me._IDLineaPlan = value
        End Set
    End Property
    <Column(Storage:="_IDOrigen", DbType:="Int NOT NULL")> Public Property IDOrigen() As Integer
        Get
            Return Me._IDOrigen
        End Get
        Set(ByVal value As Integer)
            Me._IDOrigen = value
        End Set
    End Property
    <Column(Storage:="_Identificador", DbType:="NVarChar(30)")> Public Property Identificador() As String
        Get
            Return Me._Identificador
        End Get
        Set(ByVal value As String)
            Me._Identificador = value
        End Set
    End Property
    <Column(Storage:="_IDDocumento", DbType:="NVarChar(30)")> Public Property IDDocumento() As String
        Get
            Return Me._IDDocumento
        End Get
        Set(ByVal value As String)
            Me._IDDocumento = value
        End Set
    End Property
    <Column(Storage:="_IDArticulo", DbType:="NVarChar(25) NOT NULL", CanBeNull:=False)> Public Property IDArticulo() As String
        Get
            Return Me._IDArticulo
        End Get
        Set(ByVal value As String)
            Me._IDArticulo = value
        End Set
    End Property
    <Column(Storage:="_Cantidad", DbType:="Decimal(23,8) NOT NULL")> Public Property Cantidad() As Decimal
        Get
            Return Me._Cantidad
        End Get
        Set(ByVal value As Decimal)
            Me._Cantidad = value
        End Set
    End Property
    <Column(Storage:="_Fecha", DbType:="DateTime")> Public Property Fecha() As Nullable(Of Date)
        Get
            Return Me._Fecha
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._Fecha = value
        End Set
    End Property
    <Column(Storage:="_CantidadOF", DbType:="Decimal(23,8) NOT NULL")> Public Property CantidadOF() As Decimal
        Get
            Return Me._CantidadOF
        End Get
        Set(ByVal value As Decimal)
            Me._CantidadOF = value
        End Set
    End Property
    <Column(Storage:="_FechaFin", DbType:="DateTime")> Public Property FechaFin() As Nullable(Of Date)
        Get
            Return Me._FechaFin
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._FechaFin = value
        End Set
    End Property
    <Column(Storage:="_IDCliente", DbType:="NVarChar(25)")> Public Property IDCliente() As String
        Get
            Return Me._IDCliente
        End Get
        Set(ByVal value As String)
            Me._IDCliente = value
        End Set
    End Property
    <Column(Storage:="_IDUsuario", DbType:="UniqueIdentifier NOT NULL")> Public Property IDUsuario() As Guid
        Get
            Return Me._IDUsuario
        End Get
        Set(ByVal value As Guid)
            Me._IDUsuario = value
        End Set
    End Property
    <Column(Storage:="_NDocumento", DbType:="NVarChar(30)")> Public Property NDocumento() As String
        Get
            Return Me._NDocumento
        End Get
        Set(ByVal value As String)
            Me._NDocumento = value
        End Set
    End Property
    <Column(Storage:="_Tratado", DbType:="Int")> Public Property Tratado() As Nullable(Of Integer)
        Get
            Return Me._Tratado
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me._Tratado = value
        End Set
    End Property
End Class
''' <summary>
''' LINQ to SQL mapping of a purchase plan row, with the same columns as the production plan.
''' </summary>
<Serializable()> _
<Table(Name:="tbPlanifPlanCompras")> Public Class tbPlanifPlanCompras
    Private _IDLineaPlan As Guid
    Private _IDOrigen As Integer
    Private _Identificador As String
    Private _IDDocumento As String
    Private _IDArticulo As String
    Private _Cantidad As Decimal
    Private _Fecha As Nullable(Of Date)
    Private _CantidadOF As Decimal
    Private _FechaFin As Nullable(Of Date)
    Private _IDCliente As String
    Private _IDUsuario As Guid
    Private _NDocumento As String
    Private _Tratado As Nullable(Of Integer)
    <Column(Storage:="_IDLineaPlan", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> Public Property IDLineaPlan() As Guid
        Get
            Return Me._IDLineaPlan
        End Get
        Set(ByVal value As Guid)
            Me._IDLineaPlan = value
        End Set
    End Property
    <Column(Storage:="_IDOrigen", DbType:="Int NOT NULL")> Public Property IDOrigen() As Integer
        Get
            Return Me._IDOrigen
        End Get
        Set(ByVal value As Integer)
            Me._IDOrigen = value
        End Set
    End Property
    <Column(Storage:="_Identificador", DbType:="NVarChar(30)")> Public Property Identificador() As String
        Get
            Return Me._Identificador
        End Get
        Set(ByVal value As String)
            Me._Identificador = value
        End Set
    End Property
    <Column(Storage:="_IDDocumento", DbType:="NVarChar(30)")> Public Property IDDocumento() As String
        Get
            Return Me._IDDocumento
        End Get
        Set(ByVal value As String)
            Me._IDDocumento = value
        End Set
    End Property
    <Column(Storage:="_IDArticulo", DbType:="NVarChar(25) NOT NULL", CanBeNull:=False)> Public Property IDArticulo() As String
        Get
            Return Me._IDArticulo
        End Get
        Set(ByVal value As String)
            Me._IDArticulo = value
        End Set
    End Property
    <Column(Storage:="_Cantidad", DbType:="Decimal(23,8) NOT NULL")> Public Property Cantidad() As Decimal
        Get
            Return Me._Cantidad
        End Get
        Set(ByVal value As Decimal)
            Me._Cantidad = value
        End Set
    End Property
    <Column(Storage:="_Fecha", DbType:="DateTime")> Public Property Fecha() As Nullable(Of Date)
        Get
            Return Me._Fecha
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._Fecha = value
        End Set
    End Property
    <Column(Storage:="_CantidadOF", DbType:="Decimal(23,8) NOT NULL")> Public Property CantidadOF() As Decimal
        Get
            Return Me._CantidadOF
        End Get
        Set(ByVal value As Decimal)
            Me._CantidadOF = value
        End Set
    End Property
    <Column(Storage:="_FechaFin", DbType:="DateTime")> Public Property FechaFin() As Nullable(Of Date)
        Get
            Return Me._FechaFin
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me._FechaFin = value
        End Set
    End Property
    <Column(Storage:="_IDCliente", DbType:="NVarChar(25)")> Public Property IDCliente() As String
        Get
            Return Me._IDCliente
        End Get
        Set(ByVal value As String)
            Me._IDCliente = value
        End Set
    End Property
    <Column(Storage:="_IDUsuario", DbType:="UniqueIdentifier NOT NULL")> Public Property IDUsuario() As Guid
        Get
            Return Me._IDUsuario
        End Get
        Set(ByVal value As Guid)
            Me._IDUsuario = value
        End Set
    End Property
    <Column(Storage:="_NDocumento", DbType:="NVarChar(30)")> Public Property NDocumento() As String
        Get
            Return Me._NDocumento
        End Get
        Set(ByVal value As String)
            Me._NDocumento = value
        End Set
    End Property
    <Column(Storage:="_Tratado", DbType:="Int")> Public Property Tratado() As Nullable(Of Integer)
        Get
            Return Me._Tratado
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me._Tratado = value
        End Set
    End Property
End Class
''' <summary>
''' LINQ to SQL mapping of the production work store: one row per user and item with its stock,
''' lot, lead times and the deepest structure level at which planning has reached it.
''' </summary>
<Serializable()> _
<Table(Name:="tbPlanifAlmacenTrabajoFabricacion")> Public Class tbPlanifAlmacenTrabajoFabricacion
    Private _IDUsuario As Guid
    Private _IDArticulo As String
    Private _IDAlmacen As String
    Private _Stock As Decimal
    Private _Neto As Decimal
    Private _Bruto As Decimal
    Private _EnCurso As Decimal
    Private _Lote As Decimal
    Private _Plazo As Integer
    Private _PlazoFabrica As Decimal
    Private _PuntoPedido As Decimal
    Private _Produccion As Integer
    Private _NivelMaximo As Integer
    Private _Tratar As Integer
    Private _StockSeguridad As Decimal
    Private _Factor As Integer
    Private _FactorFabrica As Decimal
    Private _PorcentajeRechazo As Decimal
    Private _CapacidadDiaria As Decimal
    Private _AplicarLoteMRP As Boolean
    Private _Fantasma As Boolean
    Private _KitVenta As Boolean
    <Column(Storage:="_IDUsuario", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> Public Property IDUsuario() As Guid
        Get
            Return Me._IDUsuario
        End Get
        Set(ByVal value As Guid)
            Me._IDUsuario = value
        End Set
    End Property
    <Column(Storage:="_IDArticulo", DbType:="NVarChar(25) NOT NULL", CanBeNull:=False, IsPrimaryKey:=True)> Public Property IDArticulo() As String
        Get
            Return Me._IDArticulo
        End Get
        Set(ByVal value As String)
            Me._IDArticulo = value
        End Set
    End Property
    <Column(Storage:="_IDAlmacen", DbType:="NVarChar(10)")> Public Property IDAlmacen() As String
        Get
            Return Me._IDAlmacen
        End Get
        Set(ByVal value As String)
            Me._IDAlmacen = value
        End Set
    End Property
    <Column(Storage:="_Stock", DbType:="Decimal(23,8) NOT NULL")> Public Property Stock() As Decimal
        Get
            Return Me._Stock
        End Get
        Set(ByVal value As Decimal)
            Me._Stock = value
        End Set
    End Property
    <Column(Storage:="_Neto", DbType:="Decimal(23,8) NOT NULL")> Public Property Neto() As Decimal
        Get
            Return Me._Neto
        End Get
        Set(ByVal value As Decimal)
            Me._Neto = value
        End Set
    End Property
    <Column(Storage:="_Bruto", DbType:="Decimal(23,8) NOT NULL")> Public Property Bruto() As Decimal
        Get
            Return Me._Bruto
        End Get
        Set(ByVal value As Decimal)
            Me._Bruto = value
        End Set
    End Property
    <Column(Storage:="_EnCurso", DbType:="Decimal(23,8) NOT NULL")> Public Property EnCurso() As Decimal
        Get
            Return Me._EnCurso
        End Get
        Set(ByVal value As Decimal)
            Me._EnCurso = value
        End Set
    End Property
    <Column(Storage:="_Lote", DbType:="Decimal(23,8) NOT NULL")> Public Property Lote() As Decimal
        Get
            Return Me._Lote
        End Get
        Set(ByVal value As Decimal)
            Me._Lote = value
        End Set
    End Property
    <Column(Storage:="_Plazo", DbType:="Int NOT NULL")> Public Property Plazo() As Integer
        Get
            Return Me._Plazo
        End Get
        Set(ByVal value As Integer)
            Me._Plazo = value
        End Set
    End Property
    <Column(Storage:="_PlazoFabrica", DbType:="Decimal(23,8) NOT NULL")> Public Property PlazoFabrica() As Decimal
        Get
            Return Me._PlazoFabrica
        End Get
        Set(ByVal value As Decimal)
            Me._PlazoFabrica = value
        End Set
    End Property
    <Column(Storage:="_PuntoPedido", DbType:="Decimal(23,8) NOT NULL")> Public Property PuntoPedido() As Decimal
        Get
            Return Me._PuntoPedido
        End Get
        Set(ByVal value As Decimal)
            Me._PuntoPedido = value
        End Set
    End Property
    <Column(Storage:="_Produccion", DbType:="Int NOT NULL")> Public Property Produccion() As Integer
        Get
            Return Me._Produccion
        End Get
        Set(ByVal value As Integer)
            Me._Produccion = value
        End Set
    End Property
    <Column(Storage:="_NivelMaximo", DbType:="Int NOT NULL")> Public Property NivelMaximo() As Integer
        Get
            Return Me._NivelMaximo
        End Get
        Set(ByVal value As Integer)
            Me._NivelMaximo = value
        End Set
    End Property
    <Column(Storage:="_Tratar", DbType:="Int NOT NULL")> Public Property Tratar() As Integer
        Get
            Return Me._Tratar
        End Get
        Set(ByVal value As Integer)
            Me._Tratar = value
        End Set
    End Property
    <Column(Storage:="_StockSeguridad", DbType:="Decimal(23,8) NOT NULL")> Public Property StockSeguridad() As Decimal
        Get
            Return Me._StockSeguridad
        End Get
        Set(ByVal value As Decimal)
            Me._StockSeguridad = value
        End Set
    End Property
    <Column(Storage:="_Factor", DbType:="Int NOT NULL")> Public Property Factor() As Integer
        Get
            Return Me._Factor
        End Get
        Set(ByVal value As Integer)
            Me._Factor = value
        End Set
    End Property
    <Column(Storage:="_FactorFabrica", DbType:="Decimal(23,8) NOT NULL")> Public Property FactorFabrica() As Decimal
        Get
            Return Me._FactorFabrica
        End Get
        Set(ByVal value As Decimal)
            Me._FactorFabrica = value
        End Set
    End Property
    <Column(Storage:="_PorcentajeRechazo", DbType:="Decimal(23,8) NOT NULL")> Public Property PorcentajeRechazo() As Decimal
        Get
            Return Me._PorcentajeRechazo
        End Get
        Set(ByVal value As Decimal)
            Me._PorcentajeRechazo = value
        End Set
    End Property
    <Column(Storage:="_CapacidadDiaria", DbType:="Decimal(23,8) NOT NULL")> Public Property CapacidadDiaria() As Decimal
        Get
            Return Me._CapacidadDiaria
        End Get
        Set(ByVal value As Decimal)
            Me._CapacidadDiaria = value
        End Set
    End Property
    <Column(Storage:="_AplicarLoteMRP", DbType:="Bit NOT NULL")> Public Property AplicarLoteMRP() As Boolean
        Get
            Return Me._AplicarLoteMRP
        End Get
        Set(ByVal value As Boolean)
            Me._AplicarLoteMRP = value
        End Set
    End Property
    <Column(Storage:="_Fantasma", DbType:="Bit NOT NULL")> Public Property Fantasma() As Boolean
        Get
            Return Me._Fantasma
        End Get
        Set(ByVal value As Boolean)
            Me._Fantasma = value
        End Set
    End Property
    <Column(Storage:="_KitVenta", DbType:="Bit NOT NULL")> Public Property KitVenta() As Boolean
        Get
            Return Me._KitVenta
        End Get
        Set(ByVal value As Boolean)
            Me._KitVenta = value
        End Set
    End Property
End Class
''' <summary>
''' LINQ to SQL mapping of a purchase planning need record: an item's quantity and need date,
''' linked to its plan line and to the record it was exploded from.
''' </summary>
<Serializable()> _
<Table(Name:="tbPlanifTempFechasCompras")> Public Class tbPlanifTempFechasCompras
    Private _IDUsuario As Guid
    Private _ID As Integer
    Private _IDArticulo As String
    Private _IDArticuloAnterior As String
    Private _FechaNecesidad As Date
    Private _Cantidad As Decimal
    Private _CantidadNeta As Decimal
    Private _CantidadUnitaria As Decimal
    Private _IDOrigen As Integer
    Private _Origen As Integer
    Private _IDLineaPlan As Guid
    Private _IDLineaNecesidad As Nullable(Of Integer)
    Private _AporteStock As Integer
    Private _Plazo As Decimal
    <Column(Storage:="_IDUsuario", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> Public Property IDUsuario() As Guid
        Get
            Return Me._IDUsuario
        End Get
        Set(ByVal value As Guid)
            Me._IDUsuario = value
        End Set
    End Property
    <Column(Storage:="_ID", DbType:="Int NOT NULL", IsPrimaryKey:=True)> Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            Me._ID = value
        End Set
    End Property
    <Column(Storage:="_IDArticulo", DbType:="NVarChar(25) NOT NULL", CanBeNull:=False)> Public Property IDArticulo() As String
        Get
            Return Me._IDArticulo
        End Get
        Set(ByVal value As String)
            Me._IDArticulo = value
        End Set
    End Property
    <Column(Storage:="_IDArticuloAnterior", DbType:="NVarChar(25)")> Public Property IDArticuloAnterior() As String
        Get
            Return Me._IDArticuloAnterior
        End Get
        Set(ByVal value As String)
            Me._IDArticuloAnterior = value
        End Set
    End Property
    <Column(Storage:="_FechaNecesidad", DbType:="DateTime NOT NULL")> Public Property FechaNecesidad() As Date
        Get
            Return Me._FechaNecesidad
        End Get
        Set(ByVal value As Date)
            Me._FechaNecesidad = value
        End Set
    End Property
    <Column(Storage:="_Cantidad", DbType:="Decimal(23,8) NOT NULL")> Public Property Cantidad() As Decimal
        Get
            Return Me._Cantidad
        End Get
        Set(ByVal value As Decimal)
            Me._Cantidad = value
        End Set
    End Property
    <Column(Storage:="_CantidadNeta", DbType:="Decimal(23,8) NOT NULL")> Public Property CantidadNeta() As Decimal
        Get
            Return Me._CantidadNeta
        End Get
        Set(ByVal value As Decimal)
            Me._CantidadNeta = value
        End Set
    End Property
    <Column(Storage:="_CantidadUnitaria", DbType:="Decimal(23,8) NOT NULL")> Public Property CantidadUnitaria() As Decimal
        Get
            Return Me._CantidadUnitaria
        End Get
        Set(ByVal value As Decimal)
            Me._CantidadUnitaria = value
        End Set
    End Property
    <Column(Storage:="_IDOrigen", DbType:="Int NOT NULL")> Public Property IDOrigen() As Integer
        Get
            Return Me._IDOrigen
        End Get
        Set(ByVal value As Integer)
            Me._IDOrigen = value
        End Set
    End Property
    <Column(Storage:="_Origen", DbType:="Int NOT NULL")> Public Property Origen() As Integer
        Get
            Return Me._Origen
        End Get
        Set(ByVal value As Integer)
            Me._Origen = value
        End Set
    End Property
    <Column(Storage:="_IDLineaPlan", DbType:="UniqueIdentifier NOT NULL")> Public Property IDLineaPlan() As Guid
        Get
            Return Me._IDLineaPlan
        End Get
        Set(ByVal value As Guid)
            Me._IDLineaPlan = value
        End Set
    End Property
    <Column(Storage:="_IDLineaNecesidad", DbType:="Int")> Public Property IDLineaNecesidad() As Nullable(Of Integer)
        Get
            Return Me._IDLineaNecesidad
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me._IDLineaNecesidad = value
        End Set
    End Property
    <Column(Storage:="_AporteStock", DbType:="Int NOT NULL")> Public Property AporteStock() As Integer
        Get
            Return Me._AporteStock
        End Get
        Set(ByVal value As Integer)
            Me._AporteStock = value
        End Set
    End Property
    <Column(Storage:="_Plazo", DbType:="Decimal(23,8) NOT NULL")> Public Property Plazo() As Decimal
        Get
            Return Me._Plazo
        End Get
        Set(ByVal value As Decimal)
            Me._Plazo = value
        End Set
    End Property
End Class
