Option Compare Text

''' <summary>
''' The sources that ReconstruirPlan loads into the production plan, one for each Incluir flag
''' of the user's production parameters.
''' </summary>
Public Enum TipoInsertFabricacion
    PROGRAMAS_VENTA
    PEDIDOS_VENTA
    PRODUCCION_PREVISTA
    ORDENES_FABRICACION
    ORDENES_FABRICACION_INTERMEDIO
    NECESIDADES_OBRA
    NECESIDADES_MANTENIMIENTO
    NECESIDADES_PUNTO_PEDIDO_PT
    NECESIDADES_PUNTO_PEDIDO_INTERMEDIOS
    SOLICITUD_TRANSFERENCIA_PT
    SOLICITUD_TRANSFERENCIA_INTERMEDIO
End Enum

''' <summary>
''' The sources that ReconstruirPlan loads into the purchase plan, one for each Incluir flag of
''' the user's purchase parameters.
''' </summary>
Public Enum TipoInsertCompra
    ProgramaVenta
    PedidoVenta
    Prevision
    OrdenFabricacion
    OrdenCompra
    OrdenFabricacionIntermedios
    OrdenCompraIntermedios
    CompraObra
    CompraMantenimiento
    SolicitudCompra
    ProgramaCompra
    ProgramaCompraIntermedios
    NecesidadesPT
    NecesidadesIntermedios
    NecesidadesCompra
    SolicitudTrasnPT
    SolicitudTrasnIntermedios
    SolicitudTrasnCompra
End Enum

''' <summary>
''' The purchase needs of a user's last purchase planning run.
''' </summary>
Public Class NecesidadesCompra
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPlanifNecesidadesCompra"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class

''' <summary>
''' The adjustments that the orders-to-create screen works on. The grouped needs carry the
''' origin of the plan row they come from, an exploded origin (ExpPedidos, ...) where they come
''' from a parent's structure.
''' </summary>
Public Class MRPAjustesValores
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "MRPAjustesValores"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The document origin of a need's origin: an exploded origin goes back to the origin of
    ''' the document it was exploded from (the reverse of General.TratarOrigen), any other stays.
    ''' </summary>
    <Task()> Public Shared Function CalcularOrigen(ByVal Origen As Integer, ByVal services As ServiceProvider) As Integer
        Select Case Origen
            Case enumTipoOrigenPlanif.ExpOrdenes
                Return enumTipoOrigenPlanif.Ordenes
            Case enumTipoOrigenPlanif.ExpPedidos
                Return enumTipoOrigenPlanif.Pedidos
            Case enumTipoOrigenPlanif.ExpPrevisiones
                Return enumTipoOrigenPlanif.Previsiones
            Case enumTipoOrigenPlanif.ExpProgramas
                Return enumTipoOrigenPlanif.Programas
            Case enumTipoOrigenPlanif.ExpObras
                Return enumTipoOrigenPlanif.Obras
            Case enumTipoOrigenPlanif.ExpMnto
                Return enumTipoOrigenPlanif.Mnto
            Case enumTipoOrigenPlanif.ExpAlmacen
                Return enumTipoOrigenPlanif.Almacen
            Case enumTipoOrigenPlanif.ExpSolicitudTransferencia
                Return enumTipoOrigenPlanif.SolicitudTransferencia
            Case Else
                Return Origen
        End Select
    End Function

End Class

''' <summary>
''' Moves the planning processes' rows between lists of LINQ to SQL rows, DataTables and the
''' database.
''' </summary>
Public Class Utilidades

    ''' <summary>
    ''' Inserts every row of the table into the database table named, as new rows, without the
    ''' business rules of its entity (as a bulk copy does), through the entity of that table.
    ''' </summary>
    Public Shared Sub BulkCopy(ByVal dt As DataTable, ByVal Tabla As String)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim dtCopia As DataTable = dt.Clone
        Dim Entidad As EntityInfo = AdminData.FindEntity(Tabla)
        dtCopia.TableName = If(Entidad Is Nothing, Tabla, Entidad.Name)
        For Each dr As DataRow In dt.Rows
            If dr.RowState <> DataRowState.Deleted Then dtCopia.Rows.Add(dr.ItemArray)
        Next
        AdminData.SetData(dtCopia, False)
    End Sub

    ''' <summary>
    ''' A DataTable with a column for each mapped member of T (Nullable members as their base
    ''' type) and a row for each item, named as T's table.
    ''' </summary>
    Public Shared Function GenericListToDataTable(Of T)(ByVal Lista As List(Of T)) As DataTable
        Dim dt As New DataTable
        Dim tabla As Object() = GetType(T).GetCustomAttributes(GetType(System.Data.Linq.Mapping.TableAttribute), True)
        If tabla.Length > 0 Then dt.TableName = CType(tabla(0), System.Data.Linq.Mapping.TableAttribute).Name Else dt.TableName = GetType(T).Name
        Dim props As List(Of System.Reflection.PropertyInfo) = PropiedadesMapeadas(GetType(T))
        For Each p As System.Reflection.PropertyInfo In props
            Dim tipo As Type = p.PropertyType
            If tipo.IsGenericType AndAlso tipo.GetGenericTypeDefinition Is GetType(Nullable(Of )) Then tipo = Nullable.GetUnderlyingType(tipo)
            dt.Columns.Add(p.Name, tipo)
        Next
        If Not Lista Is Nothing Then
            For Each item As T In Lista
                Dim dr As DataRow = dt.NewRow
                For Each p As System.Reflection.PropertyInfo In props
                    Dim valor As Object = p.GetValue(item, Nothing)
                    dr(p.Name) = If(valor Is Nothing, DBNull.Value, valor)
                Next
                dt.Rows.Add(dr)
            Next
        End If
        Return dt
    End Function

    ''' <summary>
    ''' The rows of the table as items of T, each mapped member filled from the column of its
    ''' name (a missing column or a null leaves the member's default).
    ''' </summary>
    Public Shared Function DataTableToGenericList(Of T As New)(ByVal dt As DataTable) As List(Of T)
        Dim lista As New List(Of T)
        If dt Is Nothing Then Return lista
        Dim props As List(Of System.Reflection.PropertyInfo) = PropiedadesMapeadas(GetType(T))
        For Each dr As DataRow In dt.Rows
            Dim item As New T
            For Each p As System.Reflection.PropertyInfo In props
                If dt.Columns.Contains(p.Name) AndAlso Not dr.IsNull(p.Name) Then
                    Dim tipo As Type = p.PropertyType
                    If tipo.IsGenericType AndAlso tipo.GetGenericTypeDefinition Is GetType(Nullable(Of )) Then tipo = Nullable.GetUnderlyingType(tipo)
                    Dim valor As Object = dr(p.Name)
                    If tipo Is GetType(Guid) AndAlso Not TypeOf valor Is Guid Then
                        valor = New Guid(valor.ToString)
                    ElseIf tipo Is GetType(Boolean) AndAlso Not TypeOf valor Is Boolean Then
                        valor = (CDbl(valor) <> 0)
                    Else
                        valor = Convert.ChangeType(valor, tipo)
                    End If
                    p.SetValue(item, valor, Nothing)
                End If
            Next
            lista.Add(item)
        Next
        Return lista
    End Function

    ''' <summary>
    ''' A connection, not yet open, of the data provider's own kind (the one AdminData works
    ''' through) to the database of the connection string: the LINQ to SQL contexts of the
    ''' planning take it, as a context given only the string opens it with SqlClient.
    ''' </summary>
    Public Shared Function Conexion(ByVal CadenaConexion As String) As System.Data.Common.DbConnection
        Dim cn As System.Data.Common.DbConnection = AdminData.GetSystemConnection()
        cn.ConnectionString = CadenaConexion
        Return cn
    End Function

    Private Shared Function PropiedadesMapeadas(ByVal tipo As Type) As List(Of System.Reflection.PropertyInfo)
        Dim props As New List(Of System.Reflection.PropertyInfo)
        For Each p As System.Reflection.PropertyInfo In tipo.GetProperties
            If p.CanRead AndAlso p.CanWrite AndAlso p.GetIndexParameters.Length = 0 Then
                If p.GetCustomAttributes(GetType(System.Data.Linq.Mapping.ColumnAttribute), True).Length > 0 Then props.Add(p)
            End If
        Next
        Return props
    End Function

End Class

''' <summary>
''' The LINQ to SQL context of the purchase planning tables.
''' </summary>
Public Class MRPComprasDataContext
    Inherits System.Data.Linq.DataContext

    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource

    Public Sub New(ByVal connection As String)
        MyBase.New(Utilidades.Conexion(connection), mappingSource)
        Me.CommandTimeout = 0
    End Sub

    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
        Me.CommandTimeout = 0
    End Sub

    Public ReadOnly Property tbPlanifPlanCompras() As System.Data.Linq.Table(Of tbPlanifPlanCompras)
        Get
            Return Me.GetTable(Of tbPlanifPlanCompras)()
        End Get
    End Property

    Public ReadOnly Property tbPlanifAlmacenTrabajoCompras() As System.Data.Linq.Table(Of tbPlanifAlmacenTrabajoCompras)
        Get
            Return Me.GetTable(Of tbPlanifAlmacenTrabajoCompras)()
        End Get
    End Property

    Public ReadOnly Property tbPlanifTempFechasCompras() As System.Data.Linq.Table(Of tbPlanifTempFechasCompras)
        Get
            Return Me.GetTable(Of tbPlanifTempFechasCompras)()
        End Get
    End Property

End Class
