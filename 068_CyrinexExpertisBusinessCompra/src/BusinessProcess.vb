' Builds purchase offers from project (work) material lines, using the same task chain as the
' request-based process. DatosIniciales validates the optional counter against the
' "OfertaCabecera" counters and registers process information. It also registers an operator and
' management-centre record when either is given, plus a log. ProcesoOfertaCompra.AgruparProy
' groups the input into OferCabCompra items, and PrcCrearOfertaCompra runs per item, skipping to
' the next on exceptions. Resultado hands back the log registered in the first task. Option
' Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

<Serializable()> _
Public Class DataProy
    ''' <summary>
    ''' Nullable so that a work can be referenced with or without a specific material line.
    ''' </summary>
    Public IDTrabajo As Nullable(Of Integer)
    Public IDLineaMaterial As Nullable(Of Integer)
    Public Cantidad As Double
    Public FechaTopeResp As Date
    Public Sub New(ByVal IDTrabajo As Integer, ByVal IDLineaMaterial As Integer, ByVal Cantidad As Double, ByVal FechaTopeResp As Date)
        Me.IDTrabajo = IDTrabajo
        Me.IDLineaMaterial = IDLineaMaterial
        Me.Cantidad = Cantidad
        Me.FechaTopeResp = FechaTopeResp
    End Sub
    ''' <summary>
    ''' Work-level entry: IDLineaMaterial stays Nothing, as opposed to the four-argument constructor
    ''' that also names a material line.
    ''' </summary>
    Public Sub New(ByVal IDTrabajo As Integer, ByVal Cantidad As Double, ByVal FechaTopeResp As Date)
        Me.IDTrabajo = IDTrabajo
        Me.Cantidad = Cantidad
        Me.FechaTopeResp = FechaTopeResp
    End Sub
End Class

<Serializable()> _
Public Class DataPrcCreacionOfertaCompraProy

    Public Proyectos() As DataProy
    Public IDContador As String
    Public IDOperario As String
    Public IDCentroGestion As String
    Public FechaTopeResp As Date
    Public FechaEntrega As Date
    ''' <summary>
    ''' Both dates are optional and default to Nothing, which for Date is the minimum date value.
    ''' </summary>
    Public Sub New(ByVal Proyectos() As DataProy, ByVal IDContador As String, ByVal IDOperario As String, ByVal IDCentroGestion As String, Optional ByVal FechaEntrega As Date = Nothing, Optional ByVal FechaTopeResp As Date = Nothing)
        Me.Proyectos = Proyectos
        Me.IDContador = IDContador
        Me.IDOperario = IDOperario
        Me.IDCentroGestion = IDCentroGestion
        ' Comparing against Nothing compares with the default Date, so an omitted date leaves the
        ' field at its own default value.
        If FechaEntrega <> Nothing Then
            Me.FechaEntrega = FechaEntrega
        End If
        If FechaTopeResp <> Nothing Then
            Me.FechaTopeResp = FechaTopeResp
        End If
    End Sub
End Class

Public Class PrcCrearOfertaProy

    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcCreacionOfertaCompraProy, Business.General.LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCreacionOfertaCompraProy)(AddressOf DatosIniciales)
        ' Grouping yields the OferCabCompra array that the following per-item task consumes.
        Me.AddTask(Of DataPrcCreacionOfertaCompraProy, OferCabCompra())(AddressOf ProcesoOfertaCompra.AgruparProy)
        Me.AddForEachTask(Of PrcCrearOfertaCompra)(Engine.BE.BusinessProcesses.OnExceptionBehaviour.NextLoop)
        Me.AddTask(Of Object, Business.General.LogProcess)(AddressOf Resultado)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub DatosIniciales(ByVal data As Compra.DataPrcCreacionOfertaCompraProy, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' As in the request process, a blank counter skips validation and the ProcessInfo
        ' registration.
        If Engine.Global.Length(data.IDContador) > 0 Then
            Dim oEntidad As New Business.Negocio.EntidadContador
            Dim fContador As New Engine.Filter
            fContador.Add(New Engine.StringFilterItem("Entidad", Engine.FilterOperator.Equal, "OfertaCabecera"))
            fContador.Add(New Engine.StringFilterItem("IDContador", Engine.FilterOperator.Equal, data.IDContador))
            Dim dt As DataTable = oEntidad.Filter(fContador, Nothing, Nothing)
            If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                Engine.BE.ApplicationService.GenerateError("El contador '|' no está definido para las ofertas de compra.", data.IDContador)
            End If
            services.RegisterService(New Business.General.ProcessInfo(data.IDContador))
        End If
        ' Operator and management centre are registered only when given, in the process info
        ' that also carries the counter, so the counter registered above is kept.
        If Engine.Global.Length(data.IDOperario) > 0 OrElse Engine.Global.Length(data.IDCentroGestion) > 0 Then
            services.RegisterService(New ProcessInfoSolicitud(data.IDContador, data.IDOperario, data.IDCentroGestion))
        End If
        ' Always registered, so Resultado can return it even when no offer is created.
        services.RegisterService(New Business.General.LogProcess)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function Resultado(ByVal data As Object, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As Business.General.LogProcess
        Return services.GetService(Of Business.General.LogProcess)()
    End Function
End Class
