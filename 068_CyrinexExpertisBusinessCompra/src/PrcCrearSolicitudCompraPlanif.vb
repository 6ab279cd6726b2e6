' Creates purchase requests from planning data. It first checks the counter and fills in a missing
' operator, then registers the shared request settings and a new log in the services. Next it
' groups the data into SolCabCompra headers and runs PrcCrearSolicitudCompra once per header.
' Finally it returns the collected log.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class PrcCrearSolicitudCompraPlanif
    Inherits Process(Of DataPrcCrearSolicitudCompraPlanif, LogProcess)

    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcCrearSolicitudCompraPlanif)(AddressOf ValidacionesPrevias)
        AddTask(Of DataPrcCrearSolicitudCompraPlanif)(AddressOf DatosIniciales)
        AddTask(Of DataPrcCrearSolicitudCompraPlanif, SolCabCompra())(AddressOf ProcesoSolicitudCompra.AgruparPlanificacion)
        ' Ignore lets the remaining headers go on after one fails. The failure itself is still
        ' written to the log by that process's OnException.
        AddForEachTask(Of PrcCrearSolicitudCompra)(OnExceptionBehaviour.Ignore)
        AddTask(Of Object, LogProcess)(AddressOf ProcesoComunes.ResultadoLogProcess)
    End Sub

    <Task()> Public Shared Sub ValidacionesPrevias(ByVal data As DataPrcCrearSolicitudCompraPlanif, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of String)(AddressOf ProcesoSolicitudCompra.ValidarContadorDeEntidad, data.IDContador, services)
        ProcessServer.ExecuteTask(Of DataPrcCrearSolicitudCompraPlanif)(AddressOf ValidarOperarioObligatorio, data, services)
    End Sub

    <Task()> Public Shared Sub ValidarOperarioObligatorio(ByVal data As DataPrcCrearSolicitudCompraPlanif, ByVal services As ServiceProvider)
        ' When no operator is given, the operator returned for the current user takes its place.
        ' Later steps therefore always receive an operator value from here.
        If Length(data.IDOperario) = 0 Then
            data.IDOperario = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
        End If
    End Sub

    <Task()> Public Shared Sub DatosIniciales(ByVal data As DataPrcCrearSolicitudCompraPlanif, ByVal services As ServiceProvider)
        ' This runs after the validations, so it carries the operator that
        ' ValidarOperarioObligatorio has resolved.
        services.RegisterService(New ProcessInfoSolicitud(data.IDContador, data.IDOperario, data.IDCentroGestion))
        services.RegisterService(New LogProcess)
    End Sub

End Class
