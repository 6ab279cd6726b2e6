Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Database
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Input for creating purchase requests from maintenance preventives.
''' </summary>
<Serializable()>
Public Class DataPrcCrearSolicitudMantenimiento
    Public Preventivos() As DataOrigenCompras
    Public IDContador As String
    Public IDOperario As String
    Public IDCentroGestion As String

    Public Sub New(ByVal Preventivos() As DataOrigenCompras, ByVal IDContador As String, ByVal IDOperario As String, Optional ByVal IDCentroGestion As String = Nothing)
        Me.Preventivos = Preventivos
        Me.IDContador = IDContador
        Me.IDOperario = IDOperario
        ' An empty centre is treated as omitted, so the field stays Nothing.
        If Length(IDCentroGestion) > 0 Then Me.IDCentroGestion = IDCentroGestion
    End Sub
End Class

''' <summary>
''' Builds one SolCabCompra per group. The row that opens a group also becomes its first line.
''' </summary>
Public Class GroupUserSolicitudCompraMnto
    Implements IGroupUser

    Friend Solicitudes As SolCabCompra() = New SolCabCompra() {}
    Public Sub AddToGroupObject(ByVal oRow As System.Data.DataRow, ByVal Group As Object) Implements Cyrinex.Expertis.Business.General.IGroupUser.AddToGroupObject
        Dim oLin As New SolLinCompra(oRow)
        Dim oCab As SolCabCompra = CType(Group, SolCabCompra)
        oCab.Add(oLin)
    End Sub

    Public Function NewGroupObject(ByVal oRow As System.Data.DataRow) As Object Implements Cyrinex.Expertis.Business.General.IGroupUser.NewGroupObject
        Dim cab As New SolCabCompraMnto(oRow)
        AddToGroupObject(oRow, cab)
        ' Grows the array by one slot per new group, keeping creation order. For example,
        ' length 2 becomes length 3 with the new header at index 2.
        ReDim Preserve Solicitudes(Solicitudes.Length)
        Solicitudes(Solicitudes.Length - 1) = cab
        Return cab
    End Function
End Class

''' <summary>
''' Validates, registers services, groups the rows into headers, creates a request for each
''' header and returns the log. ValidacionesPrevias must run before DatosIniciales, because it
''' fills the operator that ProcessInfoSolicitud receives.
''' </summary>
Public Class PrcCrearSolicitudMantenimiento
    Inherits Process(Of DataPrcCrearSolicitudMantenimiento, LogProcess)

    Public Overrides Sub RegisterTasks()
        ' Tarea: ValidacionesPrevias
        ' Descripción: Todas las validaciones necesarias sobre los parámetros de entrada y los datos de partida
        ' Parámetros:
        '   data. Los datos recibidos para iniciar el proceso (El TKey del DataDocument actual)
        '   services. Pila de servicios del proceso
        Me.AddTask(Of DataPrcCrearSolicitudMantenimiento)(AddressOf ValidacionesPrevias)

        'Tarea: DatosIniciales
        ' Descripción:  Registra los servicios necesarios
        ' Parámetros:
        '   data. Los datos recibidos para iniciar el proceso (El TKey del DataDocument actual)
        '   services. Pila de servicios del proceso
        Me.AddTask(Of DataPrcCrearSolicitudMantenimiento)(AddressOf DatosIniciales)

        ' The grouped headers returned here are the items the following for-each task runs
        ' over.
        Me.AddTask(Of DataPrcCrearSolicitudMantenimiento, SolCabCompra())(AddressOf ProcesoSolicitudCompra.AgruparMantenimiento)

        ' Tarea: PrcCrearSolicitudCompra
        ' Descripción:  Crea las solicitudes de compra para los pedidos generados a partir de
        '   los preventivos de mantenimiento.
        Me.AddForEachTask(Of PrcCrearSolicitudCompra)(Cyrinex.Expertis.Engine.BE.BusinessProcesses.OnExceptionBehaviour.Error)

        'Tarea: ResultadoProceso
        ' Descripción: Devuelve el resultado del proceso
        ' Parámetros:
        '   data. Los datos recibidos para iniciar el proceso (El TKey del DataDocument actual)
        '   services. Pila de servicios del proceso
        Me.AddTask(Of Object, LogProcess)(AddressOf Negocio.ProcesoComunes.ResultadoLogProcess)
    End Sub

    <Task()> Public Shared Sub ValidacionesPrevias(ByVal data As DataPrcCrearSolicitudMantenimiento, ByVal services As ServiceProvider)
        'Comprobar que tiene el contador
        ProcessServer.ExecuteTask(Of String)(AddressOf ProcesoSolicitudCompra.ValidarContadorDeEntidad, data.IDContador, services)

        'Obtener el Operario Predeterminado
        ProcessServer.ExecuteTask(Of DataPrcCrearSolicitudMantenimiento)(AddressOf ValidarOperarioObligatorio, data, services)
    End Sub

    ''' <summary>
    ''' An empty operator is replaced by the current user's operator.
    ''' </summary>
    <Task()> Public Shared Sub ValidarOperarioObligatorio(ByVal data As DataPrcCrearSolicitudMantenimiento, ByVal services As ServiceProvider)
        ' Validar Operario
        If Length(data.IDOperario) = 0 Then
            data.IDOperario = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
        End If
    End Sub

    ''' <summary>
    ''' Registers the process settings and a new LogProcess for this run.
    ''' </summary>
    <Task()> Public Shared Sub DatosIniciales(ByVal data As DataPrcCrearSolicitudMantenimiento, ByVal services As ServiceProvider)
        services.RegisterService(New ProcessInfoSolicitud(data.IDContador, data.IDOperario, data.IDCentroGestion))
        'Resultado inicial del proceso
        services.RegisterService(New LogProcess)
    End Sub
End Class

''' <summary>
''' Maintenance header. NROT must not be null, since converting DBNull to String throws.
''' </summary>
Public Class SolCabCompraMnto
    Inherits SolCabCompra

    Public Sub New(ByVal oRow As DataRow)
        MyBase.New(oRow)
        Origen = enumOrigenSolicitudCompra.Mantenimiento
        NOrigen = CType(oRow("NROT"), String)
    End Sub
End Class

''' <summary>
''' Input for creating purchase requests from site works.
''' </summary>
<Serializable()>
Public Class DataPrcCrearSolicitudCompraObra
    Public dtInfoObra As DataTable
    Public IDContador As String
    Public IDOperario As String
    Public IDCentroGestion As String
    Public Tipo As enumOrigenSolicitudCompra

    Public Sub New(ByVal dtInfoObra As DataTable, ByVal IDContador As String, ByVal IDOperario As String, ByVal IDCentroGestion As String, ByVal Tipo As enumOrigenSolicitudCompra)
        Me.dtInfoObra = dtInfoObra
        Me.IDContador = IDContador
        Me.IDOperario = IDOperario
        Me.IDCentroGestion = IDCentroGestion
        Me.Tipo = Tipo
    End Sub
End Class

''' <summary>
''' Same grouping as maintenance, but each header is a SolCabCompraObra.
''' </summary>
Public Class GroupUserSolicitudCompraObra
    Implements IGroupUser

    Friend Solicitudes As SolCabCompra() = New SolCabCompra() {}
    Public Sub AddToGroupObject(ByVal oRow As System.Data.DataRow, ByVal Group As Object) Implements Cyrinex.Expertis.Business.General.IGroupUser.AddToGroupObject
        Dim oLin As New SolLinCompra(oRow)
        Dim oCab As SolCabCompra = CType(Group, SolCabCompra)
        oCab.Add(oLin)
    End Sub

    Public Function NewGroupObject(ByVal oRow As System.Data.DataRow) As Object Implements Cyrinex.Expertis.Business.General.IGroupUser.NewGroupObject
        Dim cab As New SolCabCompraObra(oRow)
        AddToGroupObject(oRow, cab)
        ReDim Preserve Solicitudes(Solicitudes.Length)
        Solicitudes(Solicitudes.Length - 1) = cab
        Return cab
    End Function
End Class

''' <summary>
''' Same steps as the maintenance process, grouping with AgruparObraMaterial instead.
''' </summary>
Public Class PrcCrearSolicitudCompraObra
    Inherits Process(Of DataPrcCrearSolicitudCompraObra, LogProcess)

    Public Overrides Sub RegisterTasks()
        ' Tarea: ValidacionesPrevias
        ' Descripción: Todas las validaciones necesarias sobre los parámetros de entrada y los datos de partida
        ' Parámetros:
        '   data. Los datos recibidos para iniciar el proceso (El TKey del DataDocument actual)
        '   services. Pila de servicios del proceso
        Me.AddTask(Of DataPrcCrearSolicitudCompraObra)(AddressOf ValidacionesPrevias)

        'Tarea: DatosIniciales
        ' Descripción:  Registra los servicios necesarios
        ' Parámetros:
        '   data. Los datos recibidos para iniciar el proceso (El TKey del DataDocument actual)
        '   services. Pila de servicios del proceso
        Me.AddTask(Of DataPrcCrearSolicitudCompraObra)(AddressOf DatosIniciales)

        Me.AddTask(Of DataPrcCrearSolicitudCompraObra, SolCabCompra())(AddressOf ProcesoSolicitudCompra.AgruparObraMaterial)

        ' Tarea: PrcCrearSolicitudCompra
        ' Descripción:  Crea las solicitudes de compra para los pedidos generados desde los albaranes de obra
        Me.AddForEachTask(Of PrcCrearSolicitudCompra)(Cyrinex.Expertis.Engine.BE.BusinessProcesses.OnExceptionBehaviour.Error)

        'Tarea: ResultadoProceso
        ' Descripción: Devuelve el resultado del proceso
        ' Parámetros:
        '   data. Los datos recibidos para iniciar el proceso (El TKey del DataDocument actual)
        '   services. Pila de servicios del proceso
        Me.AddTask(Of Object, LogProcess)(AddressOf Negocio.ProcesoComunes.ResultadoLogProcess)
    End Sub

    <Task()> Public Shared Sub ValidacionesPrevias(ByVal data As DataPrcCrearSolicitudCompraObra, ByVal services As ServiceProvider)
        'Comprobar que tiene el contador
        ProcessServer.ExecuteTask(Of String)(AddressOf ProcesoSolicitudCompra.ValidarContadorDeEntidad, data.IDContador, services)

        'Obtener el Operario Predeterminado
        ProcessServer.ExecuteTask(Of DataPrcCrearSolicitudCompraObra)(AddressOf ValidarOperarioObligatorio, data, services)
    End Sub

    <Task()> Public Shared Sub ValidarOperarioObligatorio(ByVal data As DataPrcCrearSolicitudCompraObra, ByVal services As ServiceProvider)
        ' Validar Operario
        If Length(data.IDOperario) = 0 Then
            data.IDOperario = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
        End If
    End Sub

    <Task()> Public Shared Sub DatosIniciales(ByVal data As DataPrcCrearSolicitudCompraObra, ByVal services As ServiceProvider)
        services.RegisterService(New ProcessInfoSolicitud(data.IDContador, data.IDOperario, data.IDCentroGestion))
        'Resultado inicial del proceso
        services.RegisterService(New LogProcess)
    End Sub
End Class


''' <summary>
''' CantidadMarcaFecha1 must hold a date and NObra must not be null, or the conversions throw.
''' The origin is always ObraMaterial.
''' </summary>
Public Class SolCabCompraObra
    Inherits SolCabCompra

    Public Sub New(ByVal oRow As DataRow)
        MyBase.New(oRow)
        FechaTopeResp = CType(oRow("CantidadMarcaFecha1"), Date)
        Origen = enumOrigenSolicitudCompra.ObraMaterial
        NOrigen = CType(oRow("NObra"), String)
    End Sub

End Class
''' <summary>
''' Input for creating purchase requests from planning. The constructor always sets Tipo to
''' Planificacion.
''' </summary>
<Serializable()>
Public Class DataPrcCrearSolicitudCompraPlanif
    Public dtPlanificacion As DataTable
    Public IDContador As String
    Public IDOperario As String
    Public IDCentroGestion As String
    Public Tipo As enumOrigenSolicitudCompra

    Public Sub New(ByVal dtPlanificacion As DataTable, ByVal IDContador As String, ByVal IDOperario As String, _
                     ByVal IDCentroGestion As String)
        Me.dtPlanificacion = dtPlanificacion
        Me.IDContador = IDContador
        Me.IDOperario = IDOperario
        Me.IDCentroGestion = IDCentroGestion
        Me.Tipo = enumOrigenSolicitudCompra.Planificacion
    End Sub
End Class

''' <summary>
''' Groups planning rows. The group object must be a SolCabCompraPlanif, or the cast throws.
''' </summary>
Public Class GroupUserSolicitudCompraPlanif
    Implements IGroupUser

    Friend Solicitudes As SolCabCompraPlanif() = New SolCabCompraPlanif() {}
    Public Sub AddToGroupObject(ByVal oRow As System.Data.DataRow, ByVal Group As Object) Implements Cyrinex.Expertis.Business.General.IGroupUser.AddToGroupObject
        Dim oLin As New SolLinCompra(oRow)
        Dim oCab As SolCabCompraPlanif = CType(Group, SolCabCompraPlanif)
        oCab.Add(oLin)
    End Sub

    Public Function NewGroupObject(ByVal oRow As System.Data.DataRow) As Object Implements Cyrinex.Expertis.Business.General.IGroupUser.NewGroupObject
        Dim cab As New SolCabCompraPlanif(oRow)
        AddToGroupObject(oRow, cab)
        ReDim Preserve Solicitudes(Solicitudes.Length)
        Solicitudes(Solicitudes.Length - 1) = cab
        Return cab
    End Function
End Class
