' Builds outgoing SILICIE tax messages and processes their responses, covering alcohol, warehouse,
' hydrocarbon and tobacco declarations, their queries, entry cancellation and stock queries. Each
' Preparar task runs a builder task in the matching helper class through ProcessServer.ExecuteTask
' with the same ServiceProvider, then gets the endpoint from BdgSilicieGeneral.GetUrlService for
' one SilicieServicios value and packs both into a ResultSrv object for the caller. Submission and
' cancellation tasks fill that object only when the builder returns at least one entry, while
' query tasks always fill it. Tratar tasks pass a response to its helper only when IdAsientos is
' set, and they return the LogProcess held by the shared provider. Option Compare Text makes
' string comparisons in this file ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta

''' <summary>
''' Business helper bound to the tbBdgSilicieControlEnvio entity; all the message work is in Shared
''' task functions, so callers do not need an instance to use them.
''' </summary>
Public Class BdgSilicieControlEnvio
    Inherits BusinessHelper

#Region "Contructores"

    ''' <summary>
    ''' Entity name handed to the BusinessHelper constructor; changing it rebinds this helper to a
    ''' different table or entity.
    ''' </summary>
    Const cnEntidad As String = "tbBdgSilicieControlEnvio"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region " Declaración de Tareas "

    ''' <summary>
    ''' None of the task registration overrides adds a step of its own, so add, validate, update and
    ''' delete behave exactly as in BusinessHelper; new steps belong after the base call so the
    ''' inherited ones still run first.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

    End Sub

#End Region

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

        ' The rules set stays empty, so this entity has no field-level business rules beyond what
        ' the engine applies by default.
        Dim oBrs As New BusinessRules()


        Return oBrs

    End Function

#Region "Tratar Asiento"

    ''' <summary>
    ''' Envio del movimiento (asiento contable) al servicio de declaracion de Impuestos sobre el Alcohol.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararSuministroImpuestosAlcohol(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosAlcoholResultSrv

        Dim oDatos As DataSuministroImpuestosAlcoholResult()
        Dim oResultSrv As New DataSuministroImpuestosAlcoholResultSrv
        ' The builder receives the same services provider, so anything it logs or caches there is
        ' visible to later tasks in the same process.
        oDatos = ProcessServer.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosAlcoholResult())(AddressOf BdgSilicieSuministroImpuestosAlcohol.PrepararMensajeSuministroAsientoContable, data, services)
        ' Guard against a Nothing or empty result: for example, 3 built entries are exposed and
        ' the URL is fetched, but with 0 entries the returned object keeps default AsientosEnvio
        ' and UrlServicio, which tells the caller there is nothing to send.
        If Not oDatos Is Nothing AndAlso oDatos.Count > 0 Then
            oResultSrv.AsientosEnvio = oDatos
            ' The URL lookup is skipped when there is nothing to send, so GetUrlService is never
            ' consulted for an empty submission.
            oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosAlcoholSuministro, services)
        End If
        Return oResultSrv
    End Function

    ''' <summary>
    ''' Procesa la respuesta del servicio de suministros de Impuestos sobre el Alcohol.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function TratarMensajeImpuestosAlcohol(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess
        ' When IdAsientos is Nothing, the response is ignored entirely. The helper's own
        ' LogProcess return value is discarded; the caller only sees what the provider holds.
        If Not data.IdAsientos Is Nothing Then ProcessServer.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosAlcohol.TratarRespuestaSuministroImpuestosAlcohol, data, services)
        ' The result comes from the provider, so it reflects whatever LogProcess is registered
        ' there, whether or not the helper ran.
        Return services.GetService(Of LogProcess)
    End Function

#End Region

#Region "Consulta asiento"

    ''' <summary>
    ''' Envia el Mensaje de consulta de Impuestos sobre el Alcohol 
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararConsultaImpuestosAlcohol(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As DataConsultaImpuestosAlcoholResultSrv
        Dim oResultSrv As New DataConsultaImpuestosAlcoholResultSrv
        ' Unlike submissions there is no emptiness check here; the query payload is stored as
        ' returned, even if it is Nothing.
        oResultSrv.DatosConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlcoholConsulta.IESA2V1Ent)(AddressOf BdgSilicieConsultaImpuestosAlcohol.PrepararMensajeConsultaImpuestosAlcohol, data, services)
        ' The consultation endpoint is always resolved, so UrlServicio is set even when
        ' DatosConsulta is empty.
        oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosAlcoholConsulta, services)
        Return oResultSrv
    End Function

#End Region

#Region "Impuestos Almacenes"

    ''' <summary>
    ''' Envio de un movimiento (asiento contable) al servicio de declaracion de Impuestos de Almacenes.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararSuministroImpuestosAlmacenes(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosAlmacenesResultSrv
        Dim oDatos As DataSuministroImpuestosAlmacenesResult()
        Dim oResultSrv As New DataSuministroImpuestosAlmacenesResultSrv
        ' Same two-step flow as the alcohol submission, using the warehouse builder and the
        ' warehouse submission endpoint.
        oDatos = ProcessServer.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosAlmacenesResult())(AddressOf BdgSilicieSuministroImpuestosAlmacenes.PrepararMensajeSuministroAsientoContable, data, services)
        ' For example, an empty array from the builder leaves both fields unset, and a single
        ' entry fills both.
        If Not oDatos Is Nothing AndAlso oDatos.Count > 0 Then
            oResultSrv.AsientosEnvio = oDatos
            oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosAlmacenesSuministro, services)
        End If
        Return oResultSrv
    End Function

    ''' <summary>
    ''' Procesa la respuesta del servicio de suministros de Impuestos de Almacenes.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function TratarMensajeImpuestosAlmacenes(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess
        ' Response handling runs only when entry identifiers are present; the warehouse helper's
        ' return value is not used.
        If Not data.IdAsientos Is Nothing Then ProcessServer.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosAlmacenes.TratarRespuestaSuministroImpuestosAlmacenes, data, services)
        Return services.GetService(Of LogProcess)
    End Function

#End Region

#Region "Consulta Impuestos Almacenes"

    ''' <summary>
    ''' Envia el Mensaje de consulta de Impuestos de Almacenes.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararConsultaImpuestosAlmacenes(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As DataConsultaImpuestosAlmacenesResultSrv
        Dim oResultSrv As New DataConsultaImpuestosAlmacenesResultSrv
        ' The warehouse query payload is built unconditionally and stored as returned.
        oResultSrv.DatosConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.IESM2V1Ent)(AddressOf BdgSilicieConsultaImpuestosAlmacenes.PrepararMensajeConsultaImpuestosAlmacenes, data, services)
        ' The URL is resolved for the warehouse query service regardless of the payload.
        oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosAlmacenesConsulta, services)
        Return oResultSrv
    End Function

#End Region

#Region "Impuestos Hidrocarburos"

    ''' <summary>
    ''' Envio del movimiento (asiento contable) al servicio de declaracion de Impuestos sobre Hidrocarburos.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararSuministroImpuestosHidrocarburos(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosHidrocarburosResultSrv
        Dim oDatos As DataSuministroImpuestosHidrocarburosResult()
        Dim oResultSrv As New DataSuministroImpuestosHidrocarburosResultSrv
        ' The hydrocarbon builder receives the shared provider and returns the entries to submit.
        oDatos = ProcessServer.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosHidrocarburosResult())(AddressOf BdgSilicieSuministroImpuestosHidrocarburos.PrepararMensajeSuministroAsientoContable, data, services)
        ' A Nothing or zero-length array means no submission, and the URL lookup below is skipped.
        If Not oDatos Is Nothing AndAlso oDatos.Count > 0 Then
            oResultSrv.AsientosEnvio = oDatos
            oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosHidrocarburosSuministro, services)
        End If
        Return oResultSrv
    End Function

    ''' <summary>
    ''' Procesa la respuesta del servicio de suministros de Impuestos sobre Hidrocarburos.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function TratarMensajeImpuestosHidrocarburos(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess
        ' Skipped when IdAsientos is Nothing; otherwise the hydrocarbon helper processes the
        ' response and any effect reaches the caller through the provider.
        If Not data.IdAsientos Is Nothing Then ProcessServer.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosHidrocarburos.TratarRespuestaSuministroImpuestosHidrocarburos, data, services)
        Return services.GetService(Of LogProcess)
    End Function

#End Region

#Region "Consulta Impuestos Hidrocarburos"

    ''' <summary>
    ''' Envia el Mensaje de consulta de Impuestos sobre Hidrocarburos.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararConsultaImpuestosHidrocarburos(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As DataConsultaImpuestosHidrocarburosResultSrv
        Dim oResultSrv As New DataConsultaImpuestosHidrocarburosResultSrv
        ' The hydrocarbon query message is built with no check on its result.
        oResultSrv.DatosConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.IESH2V1Ent)(AddressOf BdgSilicieConsultaImpuestosHidrocarburos.PrepararMensajeConsultaImpuestosHidrocarburos, data, services)
        ' The hydrocarbon query endpoint is always looked up.
        oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosHidrocarburosConsulta, services)
        Return oResultSrv
    End Function

#End Region

#Region "Impuesto Labores de Tabaco"

    ''' <summary>
    ''' Envio del movimiento (asiento contable) al servicio de declaracion de Impuestos sobre las labores del tabaco.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararSuministroImpuestosTabaco(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosTabacoResultSrv
        Dim oDatos As DataSuministroImpuestosTabacoResult()
        Dim oResultSrv As New DataSuministroImpuestosTabacoResultSrv
        ' The tobacco builder runs first; its output decides whether an endpoint is needed at all.
        oDatos = ProcessServer.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosTabacoResult())(AddressOf BdgSilicieSuministroImpuestosTabaco.PrepararMensajeSuministroAsientoContable, data, services)
        ' For example, with 2 entries both are exposed together with the tobacco submission URL;
        ' with none the object returns unfilled.
        If Not oDatos Is Nothing AndAlso oDatos.Count > 0 Then
            oResultSrv.AsientosEnvio = oDatos
            oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosTabacoSuministro, services)
        End If
        Return oResultSrv
    End Function

    ''' <summary>
    ''' Procesa la respuesta del servicio de suministros de Impuestos sobra las labores del tabaco.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function TratarMensajeImpuestosTabaco(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess
        ' The tobacco response is processed only when entry identifiers were supplied.
        If Not data.IdAsientos Is Nothing Then ProcessServer.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosTabaco.TratarRespuestaSuministroImpuestosTabaco, data, services)
        Return services.GetService(Of LogProcess)
    End Function

#End Region

#Region "Consulta Impuestos Tabaco"

    ''' <summary>
    ''' Envia el Mensaje de consulta de Impuestos sobre las labores del tabaco.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararConsultaImpuestosTabaco(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As DataConsultaImpuestosTabacoResultSrv
        Dim oResultSrv As New DataConsultaImpuestosTabacoResultSrv
        ' The tobacco query payload is built unconditionally.
        oResultSrv.DatosConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.IEST2V1Ent)(AddressOf BdgSilicieConsultaImpuestosTabaco.PrepararMensajeConsultaImpuestosTabaco, data, services)
        ' The tobacco query endpoint is resolved even when no payload was produced.
        oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosTabacoConsulta, services)
        Return oResultSrv
    End Function

#End Region

#Region "Anulacion Asiento"

    ''' <summary>
    ''' Envio de anulación de un asiento al servicio.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararAnulacionAsiento(ByVal data As DataAsientoEnvioAnulacion, ByVal services As ServiceProvider) As DataAnulacionAsientoResultSrv

        Dim oDatos As DataAnulacionAsientoResult()
        Dim oResultSrv As New DataAnulacionAsientoResultSrv
        ' Cancellation takes its own input type, but the flow otherwise matches submissions: build
        ' the entries first, then resolve the URL.
        oDatos = ProcessServer.ExecuteTask(Of DataAsientoEnvioAnulacion, DataAnulacionAsientoResult())(AddressOf BdgSilicieAnulacionAsiento.PrepararMensajeAnulacionAsiento, data, services)
        ' With no cancellation entries, the caller gets an object without entries or URL and
        ' should send nothing.
        If Not oDatos Is Nothing AndAlso oDatos.Count > 0 Then
            oResultSrv.AsientosEnvio = oDatos
            ' Only one cancellation endpoint is used, so the same URL serves cancellations for
            ' every tax type handled above.
            oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.AnulacionAsiento, services)
        End If
        Return oResultSrv

    End Function

#End Region

#Region "Consulta Existencias de Almacén"

    ''' <summary>
    ''' Envia el Mensaje de consulta de existencias de almacén.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    <Task()> Public Shared Function PrepararConsultaExistencias(ByVal data As DataConsultaExistencias, ByVal services As ServiceProvider) As DataConsultaExistenciasResultSrv
        Dim oResultSrv As New DataConsultaExistenciasResultSrv
        ' The stock query builder receives DataConsultaExistencias rather than the entry query
        ' input, and its result is stored without a check.
        oResultSrv.DatosConsulta = ProcessServer.ExecuteTask(Of DataConsultaExistencias, ConsultaExistencias.IESX3V1Ent)(AddressOf BdgSilicieConsultaExistencias.PrepararMensajeConsultaExistencias, data, services)
        ' The stock query endpoint is always resolved, matching the other query tasks.
        oResultSrv.UrlServicio = ProcessServer.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ConsultaExistencias, services)
        Return oResultSrv
    End Function

#End Region

End Class
