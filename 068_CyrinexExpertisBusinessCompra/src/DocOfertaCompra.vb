' Builds purchase offer documents from data rows, with a path for maintenance work orders.
' PrcCrearOfertaMantenimiento first validates an optional counter. It then registers ProcessInfo
' and LogProcess services and groups its input into OferCabCompraMantenimiento headers through
' ProcesoOfertaCompra.AgruparMantenimiento. Next it runs PrcCrearOfertaCompra once per header and
' ends by returning the shared log. PrcCrearOfertaCompra turns one OferCabCompra into a
' DocumentoOferta, fills and saves it, and records either the new offer ID or the error in the
' LogProcess. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

<Serializable()> _
Public Class DataOrigenCompras

    Public IDOrigen As Integer
    Public Cantidad As Double

    Public Sub New(ByVal IDOrigen As Integer, ByVal Cantidad As Double)
        Me.IDOrigen = IDOrigen
        Me.Cantidad = Cantidad
    End Sub
End Class
<Serializable()> _
Public Class DataPrcCrearOfertaMantenimiento
    Public Preventivos() As DataOrigenCompras
    Public IDContador As String
    Public IDOperario As String

    Public Sub New(ByVal Preventivos() As DataOrigenCompras, ByVal IDContador As String, ByVal IDOperario As String)
        Me.Preventivos = Preventivos
        Me.IDContador = IDContador
        Me.IDOperario = IDOperario
    End Sub
End Class

Public Class GroupUserOfertaCompraMnto
    Implements IGroupUser
    ''' <summary>
    ''' Starts with upper bound -1, so Length is 0 and the first NewGroupObject grows it to exactly
    ''' one element.
    ''' </summary>
    Friend Ofertas() As OferCabCompraMantenimiento = New OferCabCompraMantenimiento(-1) {}

    Public Sub New()
    End Sub

#Region "Group"
    ''' <summary>
    ''' Intentionally empty: later rows that join an existing group add nothing, so each header
    ''' keeps only the values of the row that created it.
    ''' </summary>
    Public Sub AddToGroupObject(ByVal oRow As System.Data.DataRow, ByVal Group As Object) Implements Cyrinex.Expertis.Business.General.IGroupUser.AddToGroupObject
    End Sub
    Public Function NewGroupObject(ByVal oRow As System.Data.DataRow) As Object Implements Cyrinex.Expertis.Business.General.IGroupUser.NewGroupObject
        Dim oOferta As New OferCabCompraMantenimiento(oRow)
        ' Replaces the Manual origin set by the base constructor; OnException relies on this value
        ' to label errors with the OT number.
        oOferta.Origen = OfertaCabecera.enumOrigenOfertaCompra.Mantenimiento

        ' Grows the array by one while keeping existing entries, e.g. Length 2 becomes indices
        ' 0..2 and the new header lands in slot 2.
        ReDim Preserve Ofertas(Ofertas.Length)
        Ofertas(Ofertas.Length - 1) = oOferta
        Return oOferta
    End Function

#End Region

End Class

Public Class OferCabCompraMantenimiento
    Inherits OferCabCompra
    Public IDOT As Integer
    Public NROT As String

    Public Sub New(ByVal oRow As System.Data.DataRow)
        MyBase.New(oRow)
        ' Unlike the base constructor, these reads don't check Columns.Contains, so IDOT, NROT and
        ' IDMntoOTPrev must exist in the row.
        If (Length(oRow("IDOT")) > 0) Then Me.IDOT = CInt(oRow("IDOT"))
        If (Length(oRow("NROT")) > 0) Then Me.NROT = CStr(oRow("NROT"))
        ' The base constructor may already have set IDMntoOTPrev; this assigns it again from the
        ' same column.
        If (Length(oRow("IDMntoOTPrev")) > 0) Then Me.IDMntoOTPrev = CType(oRow("IDMntoOTPrev"), System.Nullable(Of Integer))
    End Sub

End Class

Public Class PrcCrearOfertaMantenimiento
    Inherits Process(Of DataPrcCrearOfertaMantenimiento, LogProcess)

    ''' <summary>
    ''' Validation runs before any service is registered. The header array from AgruparMantenimiento
    ''' feeds the for-each task, and ContinueNextElement lets one failed offer leave the others
    ''' running. ResultadoLogProcess runs last and yields the LogProcess.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCrearOfertaMantenimiento)(AddressOf ValidacionesPrevias)
        Me.AddTask(Of DataPrcCrearOfertaMantenimiento)(AddressOf DatosIniciales)
        Me.AddTask(Of DataPrcCrearOfertaMantenimiento, OferCabCompraMantenimiento())(AddressOf ProcesoOfertaCompra.AgruparMantenimiento)
        Me.AddForEachTask(Of PrcCrearOfertaCompra)(OnExceptionBehaviour.ContinueNextElement)
        Me.AddTask(Of Object, LogProcess)(AddressOf Negocio.ProcesoComunes.ResultadoLogProcess)
    End Sub

    <TaskAttribute()> _
    Public Shared Sub ValidacionesPrevias(ByVal data As DataPrcCrearOfertaMantenimiento, ByVal services As ServiceProvider)
        ' An empty IDContador skips validation entirely; the entity name passed is
        ' OfertaCabecera's type name.
        If Length(data.IDContador) > 0 Then
            Dim oData As New Negocio.ProcesoComunes.DataValidarContadorEntidad(data.IDContador, GetType(OfertaCabecera).Name)
            ProcessServer.ExecuteTask(Of Negocio.ProcesoComunes.DataValidarContadorEntidad)(AddressOf Negocio.ProcesoComunes.ValidarContadorEntidad, oData, services)
        End If
    End Sub

    <TaskAttribute()> _
    Public Shared Sub DatosIniciales(ByVal data As DataPrcCrearOfertaMantenimiento, ByVal services As ServiceProvider)
        If Length(data.IDContador) > 0 Then
            ' ProcessInfo is registered only when a counter was supplied.
            services.RegisterService(New ProcessInfo(data.IDContador))
        End If

        ' Registered on every run, so AñadirAResultado and OnException in PrcCrearOfertaCompra
        ' find one shared log across all offers.
        services.RegisterService(New LogProcess)
    End Sub

End Class

Public Class OferCabCompra
    Public IDArticulo As String
    Public DescArticulo As String
    Public IDUDCompra As String
    Public Observaciones As String
    Public Cantidad As Double
    Public Precio As Double
    Public FechaEntrega As Date
    Public FechaTopeResp As Date
    Public IDOperario As String
    Public IDCentroGestion As String
    Public Agrupacion As String
    Public Origen As OfertaCabecera.enumOrigenOfertaCompra
    Public IDSolicitud As String
    Public IDLineaSolicitud As Integer?
    Public IDObra As Integer?
    Public NObra As String
    Public IDTrabajo As Integer?
    Public IDLineaMaterial As Integer?
    Public IDMntoOTPrev As Integer?
    Public Proveedor As String

    ''' <summary>
    ''' IDArticulo, DescArticulo, FechaEntrega and IDProveedor are read unconditionally and must be
    ''' present. Every other column is optional, and an empty value leaves the field at its default
    ''' (Nothing, 0 or Date.MinValue).
    ''' </summary>
    Public Sub New(ByVal oRow As System.Data.DataRow)
        Me.IDArticulo = CStr(oRow("IDArticulo"))
        Me.DescArticulo = CStr(oRow("DescArticulo"))
        If oRow.Table.Columns.Contains("IDUDCompra") AndAlso Length(oRow("IDUDCompra")) > 0 Then Me.IDUDCompra = CStr(oRow("IDUDCompra"))
        If oRow.Table.Columns.Contains("Observaciones") Then Me.Observaciones = CStr(Nz(oRow("Observaciones"), Nothing))
        ' Precio wins when it has a value; otherwise PrecioPrevMatA is used. For example, with
        ' Precio empty and PrecioPrevMatA 12.5 the price is 12.5, and with neither it stays 0.
        If oRow.Table.Columns.Contains("Precio") AndAlso Length(oRow("Precio")) > 0 Then
            Me.Precio = CDbl(oRow("Precio"))
        ElseIf oRow.Table.Columns.Contains("PrecioPrevMatA") AndAlso Length(oRow("PrecioPrevMatA")) > 0 Then
            Me.Precio = CDbl(oRow("PrecioPrevMatA"))
        End If
        Me.FechaEntrega = CDate(oRow("FechaEntrega"))
        ' A stored Date.MinValue is treated the same as no value.
        If oRow.Table.Columns.Contains("FechaTopeResp") AndAlso Length(oRow("FechaTopeResp")) > 0 AndAlso oRow("FechaTopeResp") <> Date.MinValue Then Me.FechaTopeResp = CDate(oRow("FechaTopeResp"))
        If oRow.Table.Columns.Contains("IDOperario") AndAlso Length(oRow("IDOperario")) > 0 Then Me.IDOperario = CStr(oRow("IDOperario"))
        If oRow.Table.Columns.Contains("IDCentroGestion") AndAlso Length(oRow("IDCentroGestion")) > 0 Then Me.IDCentroGestion = CStr(oRow("IDCentroGestion"))
        ' Manual is the default origin; OferCabCompraMantenimiento overwrites it after this
        ' constructor returns.
        Me.Origen = OfertaCabecera.enumOrigenOfertaCompra.Manual
        If oRow.Table.Columns.Contains("IDLineaSolicitud") AndAlso Length(oRow("IDLineaSolicitud")) > 0 Then Me.IDLineaSolicitud = CType(oRow("IDLineaSolicitud"), System.Nullable(Of Integer))
        If oRow.Table.Columns.Contains("IDSolicitud") AndAlso Length(oRow("IDSolicitud")) > 0 Then Me.IDSolicitud = CStr(oRow("IDSolicitud"))
        If oRow.Table.Columns.Contains("IDTrabajo") AndAlso Length(oRow("IDTrabajo")) > 0 Then Me.IDTrabajo = CType(oRow("IDTrabajo"), System.Nullable(Of Integer))
        If oRow.Table.Columns.Contains("IDLineaMaterial") AndAlso Length(oRow("IDLineaMaterial")) > 0 Then Me.IDLineaMaterial = CType(oRow("IDLineaMaterial"), System.Nullable(Of Integer))
        If oRow.Table.Columns.Contains("IDObra") AndAlso Length(oRow("IDObra")) > 0 Then Me.IDObra = CType(oRow("IDObra"), System.Nullable(Of Integer))
        If oRow.Table.Columns.Contains("NObra") AndAlso Length(oRow("NObra")) > 0 Then Me.NObra = CStr(oRow("NObra"))
        If oRow.Table.Columns.Contains("IDMntoOTPrev") AndAlso Length(oRow("IDMntoOTPrev")) > 0 Then Me.IDMntoOTPrev = CType(oRow("IDMntoOTPrev"), System.Nullable(Of Integer))
        If Length(oRow("IDProveedor")) > 0 Then Me.Proveedor = CStr(oRow("IDProveedor"))
    End Sub

End Class
Public Class PrcCrearOfertaCompra
    Inherits Process(Of OferCabCompra, DocumentoOferta)

    ''' <summary>
    ''' Order matters: the document must exist before the counter, defaults, origin link, grouping
    ''' and state are applied. Lines and specifications are added before GrabarDocumento saves it.
    ''' The request update and the result entry, which reads HeaderRow("IDOferta"), come after
    ''' saving.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of OferCabCompra, DocumentoOferta)(AddressOf ProcesoOfertaCompra.CrearDocumentoOferta)

        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.AsignarContador)
        Me.AddTask(Of DocumentoOferta)(AddressOf AsignarValoresPredeterminados)
        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.EstablecerEnlaceConOrigen)
        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.AsignarAgupador)
        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.TratarEstadoOferta)
        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.CrearLinea)
        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.AñadirEspecificaciones)
        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.GrabarDocumento)
        Me.AddTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.ActualizarSolicitud)
        Me.AddTask(Of DocumentoOferta)(AddressOf AñadirAResultado)
    End Sub
    <TaskAttribute()> _
    Public Shared Sub AsignarValoresPredeterminados(ByVal Doc As DocumentoOferta, ByVal services As ServiceProvider)
        ' Defaults are applied to the header row only, through the shared ProcesoOfertaCompra
        ' task.
        ProcessServer.ExecuteTask(Of System.Data.DataRow)(AddressOf ProcesoOfertaCompra.AsignarValoresPredeterminados, Doc.HeaderRow, services)
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Sub AñadirAResultado(ByVal Doc As DocumentoOferta, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim oServ As LogProcess = services.GetService(Of LogProcess)
        If oServ Is Nothing Then oServ = New LogProcess
        ' Grows by one using UBound; with an empty array (UBound -1) the new element goes to index
        ' 0.
        ReDim Preserve oServ.CreatedElements(UBound(oServ.CreatedElements) + 1)
        oServ.CreatedElements(UBound(oServ.CreatedElements)) = New CreateElement
        oServ.CreatedElements(UBound(oServ.CreatedElements)).NElement = Doc.HeaderRow("IDOferta")
    End Sub

    ''' <summary>
    ''' Rolls back the transaction before logging and appends one error per failure. The error's
    ''' label depends on the header's origin: request ID, project number or OT number.
    ''' </summary>
    Protected Overrides Function OnException(ByVal exceptionArgs As ProcessExceptionArgs) As OnExceptionBehaviour
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, New ServiceProvider)
        Dim olog As LogProcess = exceptionArgs.Services.GetService(Of LogProcess)
        ' Reserves a new last slot for this error; each branch below fills index Length - 1.
        ReDim Preserve olog.Errors(olog.Errors.Length)
        Dim oDoc As DocumentoOferta = TryCast(exceptionArgs.TaskData, DocumentoOferta)
        ' When TaskData isn't yet a DocumentoOferta, e.g. a failure while the OferCabCompra input
        ' is being turned into a document, the error gets an empty label.
        If oDoc Is Nothing Then
            olog.Errors(olog.Errors.Length - 1) = New ClassErrors(String.Empty, exceptionArgs.Exception.Message)
            Return MyBase.OnException(exceptionArgs)
        End If
        Select Case oDoc.cabecera.Origen
            Case OfertaCabecera.enumOrigenOfertaCompra.Solicitud
                olog.Errors(olog.Errors.Length - 1) = New ClassErrors(" Solicitud: " & oDoc.cabecera.IDSolicitud, exceptionArgs.Exception.Message)
            Case OfertaCabecera.enumOrigenOfertaCompra.ObraDia
                olog.Errors(olog.Errors.Length - 1) = New ClassErrors(" Proyecto: " & oDoc.cabecera.NObra, exceptionArgs.Exception.Message)
            Case OfertaCabecera.enumOrigenOfertaCompra.Mantenimiento
                ' This cast relies on Mantenimiento origin being set, in this file, only by
                ' GroupUserOfertaCompraMnto on OferCabCompraMantenimiento instances.
                olog.Errors(olog.Errors.Length - 1) = New ClassErrors(" OT: " & CType(oDoc.cabecera, OferCabCompraMantenimiento).NROT, exceptionArgs.Exception.Message)
        End Select
        Return MyBase.OnException(exceptionArgs)
    End Function
End Class
