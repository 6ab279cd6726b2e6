' Maps one row of tbPlanifAlmacenTrabajoCompras for LINQ to SQL, identified by the pair of user ID
' and article ID. Each column is a private field exposed by a property whose Column attribute
' names that field as Storage and gives its SQL type. Setters assign only when the value differs;
' because the class raises no change notifications, this behaves like a plain assignment.
Option Compare Text
Imports System.Data.Linq.Mapping
Imports System.Data.Linq

''' <summary>
''' Serializable lets instances be serialized along with their fields. The Table attribute supplies
''' the table name the mapper uses in SQL.
''' </summary>
<Serializable()> _
<Table(name:="tbPlanifAlmacenTrabajoCompras")> Public Class tbPlanifAlmacenTrabajoCompras
    ''' <summary>
    ''' Backing fields named by each Column's Storage. LINQ to SQL writes these directly when it
    ''' materializes rows, so the property setters do not run on load.
    ''' </summary>
    Private _IDUsuario As Guid
    Private _IDArticulo As String
    Private _IDProveedor As String
    Private _IDUdCompra As String
    Private _Stock As Decimal
    Private _Neto As Decimal
    Private _Bruto As Decimal
    Private _EnCurso As Decimal
    Private _Lote As Decimal
    Private _Plazo As Int32
    Private _PlazoFabrica As Decimal
    Private _PuntoPedido As Decimal
    Private _Compra As Int32
    Private _Produccion As Int32
    Private _Comercial As Int32
    Private _NivelMaximo As Decimal
    Private _Tratar As Int32
    Private _StockSeguridad As Decimal
    Private _Factor As Int32
    Private _FactorFabrica As Decimal
    Private _Fantasma As Decimal
    Private _KitVenta As Boolean
    ''' <summary>
    ''' IDUsuario is one half of the composite primary key; IDArticulo is the other. Both must be
    ''' set before a row can be identified or saved.
    ''' </summary>
    <Column(Storage:="_IDUsuario", DbType:="UniqueIdentifier NOT NULL", IsPrimaryKey:=True)> Public Property IDUsuario() As Guid
        Get
            Return Me._IDUsuario
        End Get
        Set(ByVal value As Guid)
            If (Me._IDUsuario <> value) Then Me._IDUsuario = value
        End Set
    End Property
    ''' <summary>
    ''' NVarChar(25) limits article IDs to 25 characters in the database, and CanBeNull False
    ''' declares the key column non-nullable to the mapper.
    ''' </summary>
    <Column(Storage:="_IDArticulo", DbType:="NVarChar(25) NOT NULL", CanBeNull:=False, IsPrimaryKey:=True)> Public Property IDArticulo() As String
        Get
            Return Me._IDArticulo
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals overload accepts Nothing on either side, so setting or
            ' replacing a Nothing value does not throw.
            If (String.Equals(Me._IDArticulo, value) = False) Then Me._IDArticulo = value
        End Set
    End Property
    ''' <summary>
    ''' IDProveedor and IDUdCompra have no NOT NULL in their DbType and no CanBeNull, so as
    ''' reference types the mapper treats them as nullable.
    ''' </summary>
    <Column(Storage:="_IDProveedor", DbType:="NVarChar(25)")> Public Property IDProveedor() As String
        Get
            Return Me._IDProveedor
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IDProveedor, value) = False) Then Me._IDProveedor = value
        End Set
    End Property
    <Column(Storage:="_IDUdCompra", DbType:="NVarChar(25)")> Public Property IDUdCompra() As String
        Get
            Return Me._IDUdCompra
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IDUdCompra, value) = False) Then Me._IDUdCompra = value
        End Set
    End Property
    ''' <summary>
    ''' Decimal(23,8) holds up to 15 digits before the point and 8 after it. For example,
    ''' 123.456789012 is stored with its last digit rounded to 8 decimals.
    ''' </summary>
    <Column(Storage:="_Stock", DbType:="Decimal(23,8) NOT NULL")> Public Property Stock() As Decimal
        Get
            Return Me._Stock
        End Get
        Set(ByVal value As Decimal)
            If (Me._Stock <> value) Then Me._Stock = value
        End Set
    End Property
    <Column(Storage:="_Neto", DbType:="Decimal(23,8) NOT NULL")> Public Property Neto() As Decimal
        Get
            Return Me._Neto
        End Get
        Set(ByVal value As Decimal)
            If (Me._Neto <> value) Then Me._Neto = value
        End Set
    End Property
    <Column(Storage:="_Bruto", DbType:="Decimal(23,8) NOT NULL")> Public Property Bruto() As Decimal
        Get
            Return Me._Bruto
        End Get
        Set(ByVal value As Decimal)
            If (Me._Bruto <> value) Then Me._Bruto = value
        End Set
    End Property
    <Column(Storage:="_EnCurso", DbType:="Decimal(23,8) NOT NULL")> Public Property EnCurso() As Decimal
        Get
            Return Me._EnCurso
        End Get
        Set(ByVal value As Decimal)
            If (Me._EnCurso <> value) Then Me._EnCurso = value
        End Set
    End Property
    <Column(Storage:="_Lote", DbType:="Decimal(23,8) NOT NULL")> Public Property Lote() As Decimal
        Get
            Return Me._Lote
        End Get
        Set(ByVal value As Decimal)
            If (Me._Lote <> value) Then Me._Lote = value
        End Set
    End Property
    ''' <summary>
    ''' Plazo is an Int column, while PlazoFabrica is Decimal(23,8), so the two hold different
    ''' numeric types.
    ''' </summary>
    <Column(Storage:="_Plazo", DbType:="Int NOT NULL")> Public Property Plazo() As Int32
        Get
            Return Me._Plazo
        End Get
        Set(ByVal value As Int32)
            ' ((x = value) = False) is the same test as x <> value and is used by every Int32
            ' property here.
            If ((Me._Plazo = value) = False) Then Me._Plazo = value
        End Set
    End Property
    <Column(Storage:="_PlazoFabrica", DbType:="Decimal(23,8) NOT NULL")> Public Property PlazoFabrica() As Decimal
        Get
            Return Me._PlazoFabrica
        End Get
        Set(ByVal value As Decimal)
            If (Me._PlazoFabrica <> value) Then Me._PlazoFabrica = value
        End Set
    End Property
    <Column(Storage:="_PuntoPedido", DbType:="Decimal(23,8) NOT NULL")> Public Property PuntoPedido() As Decimal
        Get
            Return Me._PuntoPedido
        End Get
        Set(ByVal value As Decimal)
            If (Me._PuntoPedido <> value) Then Me._PuntoPedido = value
        End Set
    End Property
    ''' <summary>
    ''' Compra, Produccion and Comercial are Int NOT NULL rather than Bit, so they accept any Int32
    ''' value, not just 0 and 1.
    ''' </summary>
    <Column(Storage:="_Compra", DbType:="Int NOT NULL")> Public Property Compra() As Int32
        Get
            Return Me._Compra
        End Get
        Set(ByVal value As Int32)
            If ((Me._Compra = value) = False) Then Me._Compra = value
        End Set
    End Property
    <Column(Storage:="_Produccion", DbType:="Int NOT NULL")> Public Property Produccion() As Int32
        Get
            Return Me._Produccion
        End Get
        Set(ByVal value As Int32)
            If ((Me._Produccion = value) = False) Then Me._Produccion = value
        End Set
    End Property
    <Column(Storage:="_Comercial", DbType:="Int NOT NULL")> Public Property Comercial() As Int32
        Get
            Return Me._Comercial
        End Get
        Set(ByVal value As Int32)
            If ((Me._Comercial = value) = False) Then Me._Comercial = value
        End Set
    End Property
    <Column(Storage:="_NivelMaximo", DbType:="Decimal(23,8) NOT NULL")> Public Property NivelMaximo() As Decimal
        Get
            Return Me._NivelMaximo
        End Get
        Set(ByVal value As Decimal)
            If (Me._NivelMaximo <> value) Then Me._NivelMaximo = value
        End Set
    End Property
    ''' <summary>
    ''' Tratar is also an Int column, with the same comparison-guarded setter as the other Int32
    ''' fields.
    ''' </summary>
    <Column(Storage:="_Tratar", DbType:="Int NOT NULL")> Public Property Tratar() As Int32
        Get
            Return Me._Tratar
        End Get
        Set(ByVal value As Int32)
            If ((Me._Tratar = value) = False) Then Me._Tratar = value
        End Set
    End Property
    <Column(Storage:="_StockSeguridad", DbType:="Decimal(23,8) NOT NULL")> Public Property StockSeguridad() As Decimal
        Get
            Return Me._StockSeguridad
        End Get
        Set(ByVal value As Decimal)
            If (Me._StockSeguridad <> value) Then Me._StockSeguridad = value
        End Set
    End Property
    <Column(Storage:="_Factor", DbType:="Int NOT NULL")> Public Property Factor() As Int32
        Get
            Return Me._Factor
        End Get
        Set(ByVal value As Int32)
            If ((Me._Factor = value) = False) Then Me._Factor = value
        End Set
    End Property
    <Column(Storage:="_FactorFabrica", DbType:="Decimal(23,8) NOT NULL")> Public Property FactorFabrica() As Decimal
        Get
            Return Me._FactorFabrica
        End Get
        Set(ByVal value As Decimal)
            If (Me._FactorFabrica <> value) Then Me._FactorFabrica = value
        End Set
    End Property
    ''' <summary>
    ''' Fantasma is mapped as Decimal(23,8) NOT NULL, so it holds a numeric value, unlike the
    ''' Boolean KitVenta.
    ''' </summary>
    <Column(Storage:="_Fantasma", DbType:="Decimal(23,8) NOT NULL")> Public Property Fantasma() As Decimal
        Get
            Return Me._Fantasma
        End Get
        Set(ByVal value As Decimal)
            If (Me._Fantasma <> value) Then Me._Fantasma = value
        End Set
    End Property
    ''' <summary>
    ''' KitVenta is the only Bit column. A Boolean cannot be Nothing, which matches NOT NULL, and a
    ''' new instance starts at False.
    ''' </summary>
    <Column(Storage:="_KitVenta", DbType:="Bit NOT NULL")> Public Property KitVenta() As Boolean
        Get
            Return Me._KitVenta
        End Get
        Set(ByVal value As Boolean)
            If ((Me._KitVenta = value) = False) Then Me._KitVenta = value
        End Set
    End Property
End Class
