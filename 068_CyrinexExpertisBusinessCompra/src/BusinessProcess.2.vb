' Builds purchase offers from purchase-request lines as a chain of process tasks. DatosIniciales
' checks the optional counter against the counters defined for the "OfertaCabecera" entity. It
' then registers process info and a log in the shared service provider.
' ProcesoOfertaCompra.AgruparSolicitudes turns the input into an OferCabCompra array, and
' PrcCrearOfertaCompra runs per item with NextLoop on exceptions. Resultado returns the log
' registered at the start, so DatosIniciales must run first.
Option Compare Text

<Serializable()> _
Public Class DataPrcCreacionOfertaCompraSolicitud
    Public Solicitudes() As DataSolicitud
    Public IDContador As String
    Public Sub New(ByVal Solicitudes() As DataSolicitud, ByVal IDContador As String)
        Me.Solicitudes = Solicitudes
        Me.IDContador = IDContador
    End Sub
End Class

<Serializable()> _
Public Class DataSolicitud
    Public IDLineaSolicitud As Integer
    Public Cantidad As Double
    Public IDArticulo As String
    Public IDUDCompra As String
    Public IDUDInterna As String
    ''' <summary>
    ''' Nullable, and the constructor never sets it, so it stays Nothing unless a caller assigns it
    ''' afterwards.
    ''' </summary>
    Public Factor As Nullable(Of Double)
    ''' <summary>
    ''' Only the line id, quantity, article and purchase unit are filled here; IDUDInterna stays
    ''' Nothing and Factor has no value.
    ''' </summary>
    Public Sub New(ByVal IDLineaSolicitud As Integer, ByVal Cantidad As Double, ByVal IDArticulo As String, ByVal IDUDCompra As String)
        Me.IDLineaSolicitud = IDLineaSolicitud
        Me.Cantidad = Cantidad
        Me.IDArticulo = IDArticulo
        Me.IDUDCompra = IDUDCompra
    End Sub
End Class

Public Class PrcCrearOfertaSolicitud
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcCreacionOfertaCompraSolicitud, Business.General.LogProcess)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcCreacionOfertaCompraSolicitud)(AddressOf DatosIniciales)
        Me.AddTask(Of DataPrcCreacionOfertaCompraSolicitud, OferCabCompra())(AddressOf ProcesoOfertaCompra.AgruparSolicitudes)
        Me.AddForEachTask(Of PrcCrearOfertaCompra)(Engine.BE.BusinessProcesses.OnExceptionBehaviour.NextLoop)
        Me.AddTask(Of Object, Business.General.LogProcess)(AddressOf Resultado)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub DatosIniciales(ByVal data As Compra.DataPrcCreacionOfertaCompraSolicitud, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        ' The counter is optional: with an empty or missing IDContador no lookup is made and no
        ' ProcessInfo is registered.
        If Engine.Global.Length(data.IDContador) > 0 Then
            Dim oEntidad As New Business.Negocio.EntidadContador
            Dim fContador As New Engine.Filter
            fContador.Add(New Engine.StringFilterItem("Entidad", Engine.FilterOperator.Equal, "OfertaCabecera"))
            fContador.Add(New Engine.StringFilterItem("IDContador", Engine.FilterOperator.Equal, data.IDContador))
            Dim dt As DataTable = oEntidad.Filter(fContador, Nothing, Nothing)
            ' A counter only counts as defined when a row matches both the entity name and the
            ' given id.
            If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                Engine.BE.ApplicationService.GenerateError("El contador '|' no está definido para las ofertas de compra.", data.IDContador)
            End If
            services.RegisterService(New Business.General.ProcessInfo(data.IDContador))
        End If
        ' Registered on every run, whether or not a counter was given, because Resultado reads
        ' this same instance back at the end.
        services.RegisterService(New Business.General.LogProcess)
    End Sub

    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function Resultado(ByVal data As Object, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As Business.General.LogProcess
        ' Returns the log registered by DatosIniciales, which the later tasks share through the
        ' service provider.
        Return services.GetService(Of Business.General.LogProcess)()
    End Function
End Class
