' Builds and handles messages for the SII invoice-reporting services, and updates invoice header
' rows before or after sending. Each PrepararMensaje task runs a matching builder task on
' ProcessServer, attaches the URL that SIIGeneral.GetUrlService returns for one enumSIIServicios
' value, and then clears the ListasSII instance kept in the ServiceProvider. Each TratarMensaje
' task passes a response to its handler and returns the LogProcess instance from that same
' provider. The services object is the shared state, so a prepare call and the handling of its
' response should use one provider. ActualizacionMasiva writes chosen SII fields onto many sales
' or purchase invoices, and the two ActualizarFactura tasks clear the EnviarSII flag on one
' invoice.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General


''' <summary>
''' Business object for the send-control entity; apart from key assignment, its members are shared
''' tasks that other processes call through ProcessServer.
''' </summary>
Public Class SIIControlEnvio

    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name given to the base constructor; it names the table this object reads and writes.
    ''' </summary>
    Private Const cnEntidad As String = "tbSIIControlEnvio"

    ''' <summary>Initializes a new SIIControlEnvio instance</summary>
    Public Sub New()
        ' The entity is passed to BusinessHelper here, so the base class's data access works
        ' against the control table.
        MyBase.New(SII.SIIControlEnvio.cnEntidad)
    End Sub

    ''' <summary>
    ''' Extends the base update process with key assignment and keeps every task the base class
    ''' registers.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' Added after the base tasks, so any caller saving rows through this object gets a primary
        ' key filled in without setting one.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Gives new rows a GUID key when the caller left it blank; rows that already have a key keep
    ''' it, so a key supplied by the caller is not replaced.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Modified, deleted and unchanged rows are skipped; only inserts may need a key.
        If data.RowState = DataRowState.Added Then
            ' Both cases count as missing: an empty or DBNull value (length 0) and a column that
            ' holds Guid.Empty.
            If Length(data("IDSIIControlEnvio")) = 0 OrElse data("IDSIIControlEnvio").Equals(Guid.Empty) Then
                ' A fresh random GUID is used, so the key does not depend on any counter or
                ' database sequence.
                Dim nID As Guid = Guid.NewGuid
                data("IDSIIControlEnvio") = nID
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the submission message for issued invoices; the result is returned even when it is
    ''' Nothing, and the caller must check for that.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeFacturasEmitidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As DataSuministroFacturasEmitidasResult
        ' The builder task does the work of reading the invoices; this method only wraps it with
        ' the URL and the list cleanup.
        Dim dataRes As DataSuministroFacturasEmitidasResult = ProcessServer.ExecuteTask(Of DataSuministroFacturas, DataSuministroFacturasEmitidasResult)(AddressOf SII_SuministroFacturasEmitidas.PrepararMensajeSuministroFacturasEmitidas, data, services)
        ' The URL is set only when a result exists and has invoices; otherwise UrlServicio stays
        ' unset and the result can be returned without a target.
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasEmitidas Is Nothing Then
            ' The URL comes from the FacturasEmitidas service entry, the same one the
            ' issued-invoice query and cancellation tasks below use.
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasEmitidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        ' Runs whether or not a message was built, so a failed or empty build also leaves the
        ' shared list empty for the next message type.
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the response to an issued-invoice submission and returns the log kept in the service
    ''' provider, or Nothing when the response holds no sent invoices.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeFacturasEmitidas(ByVal data As DataTratarRespuestaSuministroFEmitidas, ByVal services As ServiceProvider) As LogProcess
        ' With no sent invoices the handler is not run and the function ends without a Return, so
        ' VB gives back Nothing rather than a log.
        If Not data.FrasEnviadas Is Nothing Then
            ' The log is taken from services before the handler runs, and the same instance is
            ' returned, so the caller sees whatever was written to it during handling.
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ' The value the handler returns is discarded; the result of this method is the
            ' provider's LogProcess, not the handler's return value.
            ProcessServer.ExecuteTask(Of DataTratarRespuestaSuministroFEmitidas, LogProcess)(AddressOf SII_SuministroFacturasEmitidas.TratarRespuestaSuministroFEmitidas, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Query message for issued invoices; the steps match the submission task, including the
    ''' FacturasEmitidas URL and clearing ListasSII.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaFacturasEmitidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasEmitidasResult
        Dim dataRes As DataConsultaFacturasEmitidasResult = ProcessServer.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasEmitidasResult)(AddressOf SII_ConsultaFacturasEmitidas.PrepararMensajeConsultaFacturasEmitidas, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasEmitidas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasEmitidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Query of invoices reported by the client side, returned as its own result type; it still
    ''' uses the FacturasEmitidas URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaFactInformadasCliente(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasEmitidasClienteResult
        Dim dataRes As DataConsultaFacturasEmitidasClienteResult = ProcessServer.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasEmitidasClienteResult)(AddressOf SII_ConsultaFacturasEmitidas.PrepararMensajeConsultaFactInformadasCliente, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasEmitidas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasEmitidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function
    ''' <summary>
    ''' Grouped form of the client-reported query; the result is checked through FrasEmitidas before
    ''' it gets the FacturasEmitidas URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaFactInformadasClienteAgr(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasEmitidasClienteAgrResult
        Dim dataRes As DataConsultaFacturasEmitidasClienteAgrResult = ProcessServer.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasEmitidasClienteAgrResult)(AddressOf SII_ConsultaFacturasEmitidas.PrepararMensajeConsultaFactInformadasClienteAgr, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasEmitidas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasEmitidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function
    ''' <summary>
    ''' Cancellation message for issued invoices; the check looks at FrasBajas rather than
    ''' FrasEmitidas, and the URL is still the FacturasEmitidas one.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeBajasFacturasEmitidas(ByVal data As DataBajaFactura, ByVal services As ServiceProvider) As DataBajaFacturasEmitidasResult
        Dim dataRes As DataBajaFacturasEmitidasResult = ProcessServer.ExecuteTask(Of DataBajaFactura, DataBajaFacturasEmitidasResult)(AddressOf SII_BajaFacturasEmitidas.PrepararMensajeBajaFacturasEmitidas, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasBajas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasEmitidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes

    End Function

    ''' <summary>
    ''' Handles the cancellation response for issued invoices; it returns the provider's log, or
    ''' Nothing when FrasEnviadas is missing.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeBajasFacturasEmitidas(ByVal data As DataTratarRespuestaBajaFEmitidas, ByVal services As ServiceProvider) As LogProcess
        If Not data.FrasEnviadas Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaBajaFEmitidas, LogProcess)(AddressOf SII_BajaFacturasEmitidas.TratarRespuestaBajaFEmitidas, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Submission message for received invoices; from here on the tasks use the FacturasRecibidas
    ''' service URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeFacturasRecibidas(ByVal data As DataSuministroFacturas, ByVal services As ServiceProvider) As DataSuministroFacturasRecibidasResult
        Dim dataRes As DataSuministroFacturasRecibidasResult = ProcessServer.ExecuteTask(Of DataSuministroFacturas, DataSuministroFacturasRecibidasResult)(AddressOf SII_SuministroFacturasRecibidas.PrepararMensajeSuministroFacturasRecibidas, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasRecibidas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasRecibidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Unlike the other handlers, this one checks FrasRecibidas on the response data before running
    ''' the received-invoice handler.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeFacturasRecibidas(ByVal data As DataTratarRespuestaSuministroFRecibidas, ByVal services As ServiceProvider) As LogProcess
        If Not data.FrasRecibidas Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaSuministroFRecibidas, LogProcess)(AddressOf SII_SuministroFacturasRecibidas.TratarRespuestaSuministroFRecibidas, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Query of received invoices; it is checked on FrasRecibidas and uses the FacturasRecibidas
    ''' URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaFacturasRecibidas(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaFacturasRecibidasResult
        Dim dataRes As DataConsultaFacturasRecibidasResult = ProcessServer.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasRecibidasResult)(AddressOf SII_ConsultaFacturasRecibidas.PrepararMensajeConsultaFacturasRecibidas, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasRecibidas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasRecibidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function
    ''' <summary>
    ''' The cancellation builder for received invoices is GetMensajeBajaFacturasRecibidas; the
    ''' result is checked on FrasBajas and uses the FacturasRecibidas URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeBajasFacturasRecibidas(ByVal data As DataBajaFactura, ByVal services As ServiceProvider) As DataBajaFacturasRecibidasResult
        Dim dataRes As DataBajaFacturasRecibidasResult = ProcessServer.ExecuteTask(Of DataBajaFactura, DataBajaFacturasRecibidasResult)(AddressOf SII_BajaFacturasRecibidas.GetMensajeBajaFacturasRecibidas, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasBajas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasRecibidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro tipo de factura
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function
    ''' <summary>
    ''' Handles the cancellation response for received invoices; with no FrasEnviadas it returns
    ''' Nothing without calling the handler.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeBajasFacturasRecibidas(ByVal data As DataTratarRespuestaBajaFRecibidas, ByVal services As ServiceProvider) As LogProcess
        If Not data.FrasEnviadas Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaBajaFRecibidas, LogProcess)(AddressOf SII_BajaFacturasRecibidas.TratarRespuestaBajaFRecibidas, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Submission message for investment goods records; the result is checked on BienesInv and uses
    ''' the BienesInversion URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeBienesInversion(ByVal data As DataSuministroBienesInversion, ByVal services As ServiceProvider) As DataSuministroBienesInversionResult
        Dim dataRes As DataSuministroBienesInversionResult = ProcessServer.ExecuteTask(Of DataSuministroBienesInversion, DataSuministroBienesInversionResult)(AddressOf SII_SuministroBienesInversion.PrepararMensajeSuministroBienesInversion, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.BienesInv Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.BienesInversion, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the investment goods response; it runs only when BienesRecibidos is set.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeBienesInversion(ByVal data As DataTratarRespuestaSuministroBienesInversion, ByVal services As ServiceProvider) As LogProcess
        If Not data.BienesRecibidos Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaSuministroBienesInversion, LogProcess)(AddressOf SII_SuministroBienesInversion.TratarRespuestaSuministroBienesInversion, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Query of investment goods, built by PrepararMensajeConsultaFacturasInversion and checked on
    ''' FrasInversion before the BienesInversion URL is attached.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaBienesInversion(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaBienesInversionResult
        Dim dataRes As DataConsultaBienesInversionResult = ProcessServer.ExecuteTask(Of DataConsultaSII, DataConsultaBienesInversionResult)(AddressOf SII_ConsultaBienesInversion.PrepararMensajeConsultaFacturasInversion, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasInversion Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.BienesInversion, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Cancellation of investment goods records; it is checked on RegsBajas and uses the
    ''' BienesInversion URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeBajasBienesInversion(ByVal data As DataBajaBienesInversion, ByVal services As ServiceProvider) As DataBajaBienesInversionResult
        Dim dataRes As DataBajaBienesInversionResult = ProcessServer.ExecuteTask(Of DataBajaBienesInversion, DataBajaBienesInversionResult)(AddressOf SII_BajaBienesInversion.PrepararMensajeBajaBienesInversion, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.RegsBajas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.BienesInversion, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the investment goods cancellation response; it is keyed on RegsEnviados.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeBajasBienesInversion(ByVal data As DataTratarRespuestaBajaBienesInversion, ByVal services As ServiceProvider) As LogProcess
        If Not data.RegsEnviados Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaBajaBienesInversion, LogProcess)(AddressOf SII_BajaBienesInversion.TratarRespuestaBajaBienesInversion, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Submission of collections on issued invoices, built from due-date input
    ''' (DataSuministroVencimientos) and checked on VtosEmitidos; it uses the CobrosEmitidas URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCobrosEmitidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As DataSuministroCobrosEmitidosResult
        Dim dataRes As DataSuministroCobrosEmitidosResult = ProcessServer.ExecuteTask(Of DataSuministroVencimientos, DataSuministroCobrosEmitidosResult)(AddressOf SII_SuministroCobrosEmitidos.PrepararMensajeSuministroCobrosEmitidos, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.VtosEmitidos Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.CobrosEmitidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the collections response; it runs only when VtosEnviados is set.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeCobrosEmitidos(ByVal data As DataTratarRespuestaSuministroCobrosEmitidos, ByVal services As ServiceProvider) As LogProcess
        If Not data.VtosEnviados Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaSuministroCobrosEmitidos, LogProcess)(AddressOf SII_SuministroCobrosEmitidos.TratarRespuestaSuministroCobrosEmitidos, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Query of collections; it takes DataConsultaSIIVencimientos instead of DataConsultaSII and is
    ''' checked on Cobros.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaCobrosEmitidos(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As DataConsultaCobrosEmitidosResult
        Dim dataRes As DataConsultaCobrosEmitidosResult = ProcessServer.ExecuteTask(Of DataConsultaSIIVencimientos, DataConsultaCobrosEmitidosResult)(AddressOf SII_ConsultaCobrosEmitidos.PrepararMensajeConsultaCobrosEmitidos, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.Cobros Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.CobrosEmitidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Submission of payments on received invoices, built from the same due-date input type as
    ''' collections; it is checked on VtosRecibidos and uses the PagosRecibidas URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajePagosRecibidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As DataSuministroPagosRecibidosResult
        Dim dataRes As DataSuministroPagosRecibidosResult = ProcessServer.ExecuteTask(Of DataSuministroVencimientos, DataSuministroPagosRecibidosResult)(AddressOf SII_SuministroPagosRecibidos.PrepararMensajeSuministroPagosRecibidos, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.VtosRecibidos Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.PagosRecibidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the payments response; it runs only when VtosRecibidos is set.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajePagosRecibidos(ByVal data As DataTratarRespuestaSuministroPagosRecibidos, ByVal services As ServiceProvider) As LogProcess
        If Not data.VtosRecibidos Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaSuministroPagosRecibidos, LogProcess)(AddressOf SII_SuministroPagosRecibidos.TratarRespuestaSuministroPagosRecibidos, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Query of payments; it is checked on Pagos and uses the PagosRecibidas URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaPagosRecibidos(ByVal data As DataConsultaSIIVencimientos, ByVal services As ServiceProvider) As DataConsultaPagosRecibidosResult
        Dim dataRes As DataConsultaPagosRecibidosResult = ProcessServer.ExecuteTask(Of DataConsultaSIIVencimientos, DataConsultaPagosRecibidosResult)(AddressOf SII_ConsultaPagosRecibidos.PrepararMensajeConsultaPagosRecibidos, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.Pagos Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.PagosRecibidas, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Submission of intra-community operations; it is checked on OpIntra and uses the
    ''' OperacionesIntracomunitarias URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeOpIntracomunitarias(ByVal data As DataSuministroOpIntracomunitarias, ByVal services As ServiceProvider) As DataSuministroOpIntracomunitariasResult
        Dim dataRes As DataSuministroOpIntracomunitariasResult = ProcessServer.ExecuteTask(Of DataSuministroOpIntracomunitarias, DataSuministroOpIntracomunitariasResult)(AddressOf SII_SuministroOpIntracomunitarias.PrepararMensajeSuministroOpIntracomunitarias, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.OpIntra Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.OperacionesIntracomunitarias, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the intra-community submission response; it runs only when OpIntracomunitarias is
    ''' set.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeOpIntracomunitarias(ByVal data As DataTratarRespuestaSuministroOpIntracomunitarias, ByVal services As ServiceProvider) As LogProcess
        If Not data.OpIntracomunitarias Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaSuministroOpIntracomunitarias, LogProcess)(AddressOf SII_SuministroOpIntracomunitarias.TratarRespuestaSuministroOpIntracomunitarias, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Query of intra-community operations; it is checked on FrasOpIntracomunitarias.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaOpIntracomunitarias(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaOpIntracomunitariasResult
        Dim dataRes As DataConsultaOpIntracomunitariasResult = ProcessServer.ExecuteTask(Of DataConsultaSII, DataConsultaOpIntracomunitariasResult)(AddressOf SII_ConsultaOpIntracomunitarias.PrepararMensajeConsultaOpIntracomunitarias, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.FrasOpIntracomunitarias Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.OperacionesIntracomunitarias, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Cancellation of intra-community operations, built by GetMensajeBajaOpIntracomunitarias and
    ''' checked on RegsBajas.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeBajasOpIntracomunitarias(ByVal data As DataBajaOpIntracomunitarias, ByVal services As ServiceProvider) As DataBajaOpIntracomunitariasResult
        Dim dataRes As DataBajaOpIntracomunitariasResult = ProcessServer.ExecuteTask(Of DataBajaOpIntracomunitarias, DataBajaOpIntracomunitariasResult)(AddressOf SII_BajaOpIntracomunitarias.GetMensajeBajaOpIntracomunitarias, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.RegsBajas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.OperacionesIntracomunitarias, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the intra-community cancellation response; it checks the same OpIntracomunitarias
    ''' member as the submission handler.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeBajasOpIntracomunitarias(ByVal data As DataTratarRespuestaBajaOpIntracomunitarias, ByVal services As ServiceProvider) As LogProcess
        If Not data.OpIntracomunitarias Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaBajaOpIntracomunitarias, LogProcess)(AddressOf SII_BajaOpIntracomunitarias.TratarRespuestaBajaOpIntracomunitarias, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Submission of cash collections, built from DataSuministroIdentificadores; it is checked on
    ''' OpTrascenTributaria and uses the CobrosMetalico URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCobrosMetalico(ByVal data As DataSuministroIdentificadores, ByVal services As ServiceProvider) As DataSuministroCobrosMetalicoResult
        Dim dataRes As DataSuministroCobrosMetalicoResult = ProcessServer.ExecuteTask(Of DataSuministroIdentificadores, DataSuministroCobrosMetalicoResult)(AddressOf SII_SuministroCobrosMetalico.PrepararMensajeSuministroCobrosMetalico, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.OpTrascenTributaria Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.CobrosMetalico, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the cash collection response; it runs only when OpCobrosMetalico is set.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeCobrosMetalico(ByVal data As DataTratarRespuestaSuministroCobrosMetalico, ByVal services As ServiceProvider) As LogProcess
        If Not data.OpCobrosMetalico Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaSuministroCobrosMetalico, LogProcess)(AddressOf SII_SuministroCobrosMetalico.TratarRespuestaSuministroCobrosMetalico, data, services)
            Return log
        Else
        End If
    End Function

    ''' <summary>
    ''' Query of cash collections; it is checked on RegistrosCI and uses the CobrosMetalico URL.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaCobrosMetalico(ByVal data As DataConsultaSII, ByVal services As ServiceProvider) As DataConsultaCobrosMetalicoResult
        Dim dataRes As DataConsultaCobrosMetalicoResult = ProcessServer.ExecuteTask(Of DataConsultaSII, DataConsultaCobrosMetalicoResult)(AddressOf SII_ConsultaCobrosMetalico.PrepararMensajeConsultaCobrosMetalico, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.RegistrosCI Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.CobrosMetalico, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Cancellation of cash collections, built by GetMensajeBajaCobrosMetalico from
    ''' DataBajaIdentificadores and checked on RegsBajas.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeBajasCobrosMetalico(ByVal data As DataBajaIdentificadores, ByVal services As ServiceProvider) As DataBajaCobrosMetalicoResult
        Dim dataRes As DataBajaCobrosMetalicoResult = ProcessServer.ExecuteTask(Of DataBajaIdentificadores, DataBajaCobrosMetalicoResult)(AddressOf SII_BajaCobrosMetalico.GetMensajeBajaCobrosMetalico, data, services)
        If Not dataRes Is Nothing AndAlso Not dataRes.RegsBajas Is Nothing Then
            Dim UrlServicio As String = ProcessServer.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.CobrosMetalico, services)
            dataRes.UrlServicio = UrlServicio
        End If
        ' borro la lista de mensajes para no enviarlo otra vez al declarar otro registro
        Dim oLista As ListasSII = services.GetService(Of ListasSII)()
        oLista.Clear()
        Return dataRes
    End Function

    ''' <summary>
    ''' Handles the cash collection cancellation response; it is keyed on RegsEnviados.
    ''' </summary>
    <Task()> Public Shared Function TratarMensajeBajasCobrosMetalico(ByVal data As DataTratarRespuestaBajaCobrosMetalico, ByVal services As ServiceProvider) As LogProcess
        If Not data.RegsEnviados Is Nothing Then
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            ProcessServer.ExecuteTask(Of DataTratarRespuestaBajaCobrosMetalico, LogProcess)(AddressOf SII_BajaCobrosMetalico.TratarRespuestaBajaCobrosMetalico, data, services)
            Return log
        Else
        End If
    End Function


    ''' <summary>
    ''' Input for ActualizacionMasiva: the invoice IDs, a sales/purchase switch, and value/flag
    ''' pairs. A value is applied only when its Specified flag is True, so a flag lets a caller
    ''' clear a field as well as leave it alone.
    ''' </summary>
    <Serializable()> Public Class DataActualizacionMasiva
        ''' <summary>
        ''' Starts as an empty array, so an instance whose IDs were never set makes
        ''' ActualizacionMasiva return at once.
        ''' </summary>
        Public IDFacturas() As Integer = New Integer() {}
        ''' <summary>
        ''' True selects purchase invoice headers, False sales invoice headers.
        ''' </summary>
        Public Compra As Boolean
        Public IDClaveRegimenEspecial As String
        Public IDClaveRegimenEspecialSpecified As Boolean
        Public IDClaveRegimenEspecial1 As String
        Public IDClaveRegimenEspecial1Specified As Boolean
        Public IDClaveRegimenEspecial2 As String
        Public IDClaveRegimenEspecial2Specified As Boolean
        Public TipoDocumentoIdentificativo As String
        Public TipoDocumentoIdentificativoSpecified As Boolean
        Public IDClaveTipoFactura As String
        Public IDClaveTipoFacturaSpecified As Boolean
        Public EnviarSII As Boolean
        Public EnviarSIISpecified As Boolean
        Public CensadoAEAT As Boolean
        Public CensadoAEATSpecified As Boolean
        Public FechaOperacion As Date
        Public FechaOperacionSpecified As Boolean
        Public FechaRegContable As Date
        Public FechaRegContableSpecified As Boolean
        Public EmitidaPorTerceros As Boolean
        Public EmitidaPorTercerosSpecified As Boolean
        Public Cupon As Boolean
        Public CuponSpecified As Boolean

        ''' <summary>
        ''' Copies every argument to its field unchanged, except EnviarSII, which arrives as a
        ''' String and is converted.
        ''' </summary>
        Public Sub New(ByVal IDFacturas() As Integer, ByVal Compra As Boolean, ByVal IDClaveRegimenEspecial As String, ByVal IDClaveRegimenEspecialSpecified As Boolean, _
                       ByVal IDClaveRegimenEspecial1 As String, ByVal IDClaveRegimenEspecial1Specified As Boolean, ByVal IDClaveRegimenEspecial2 As String, _
                       ByVal IDClaveRegimenEspecial2Specified As Boolean, ByVal TipoDocumentoIdentificativo As String, ByVal TipoDocumentoIdentificativoSpecified As Boolean, _
                       ByVal IDClaveTipoFactura As String, ByVal IDClaveTipoFacturaSpecified As Boolean, ByVal EnviarSII As String, ByVal EnviarSIISpecified As Boolean, _
                       ByVal CensadoAEAT As Boolean, ByVal CensadoAEATSpecified As Boolean, ByVal FechaOperacion As Date, ByVal FechaOperacionSpecified As Boolean, _
                       ByVal FechaRegContable As Date, ByVal FechaRegContableSpecified As Boolean, ByVal EmitidaPorTerceros As Boolean, _
                       ByVal EmitidaPorTercerosSpecified As Boolean, ByVal Cupon As Boolean, ByVal CuponSpecified As Boolean)
            Me.IDFacturas = IDFacturas
            Me.Compra = Compra
            Me.IDClaveRegimenEspecial = IDClaveRegimenEspecial
            Me.IDClaveRegimenEspecialSpecified = IDClaveRegimenEspecialSpecified
            Me.IDClaveRegimenEspecial1 = IDClaveRegimenEspecial1
            Me.IDClaveRegimenEspecial1Specified = IDClaveRegimenEspecial1Specified
            Me.IDClaveRegimenEspecial2 = IDClaveRegimenEspecial2
            Me.IDClaveRegimenEspecial2Specified = IDClaveRegimenEspecial2Specified
            Me.TipoDocumentoIdentificativo = TipoDocumentoIdentificativo
            Me.TipoDocumentoIdentificativoSpecified = TipoDocumentoIdentificativoSpecified
            Me.IDClaveTipoFactura = IDClaveTipoFactura
            Me.IDClaveTipoFacturaSpecified = IDClaveTipoFacturaSpecified
            ' CBool accepts strings such as "True" or "False"; a string that is not a Boolean
            ' makes the constructor throw InvalidCastException.
            Me.EnviarSII = CBool(EnviarSII)
            Me.EnviarSIISpecified = EnviarSIISpecified
            Me.CensadoAEAT = CensadoAEAT
            Me.CensadoAEATSpecified = CensadoAEATSpecified
            Me.FechaOperacion = FechaOperacion
            Me.FechaOperacionSpecified = FechaOperacionSpecified
            Me.FechaRegContable = FechaRegContable
            Me.FechaRegContableSpecified = FechaRegContableSpecified
            Me.EmitidaPorTerceros = EmitidaPorTerceros
            Me.EmitidaPorTercerosSpecified = EmitidaPorTercerosSpecified
            Me.Cupon = Cupon
            Me.CuponSpecified = CuponSpecified
        End Sub

    End Class

    ''' <summary>
    ''' Applies the Specified fields of data to every selected invoice header in one pass and saves
    ''' the table once at the end.
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionMasiva(ByVal data As DataActualizacionMasiva, ByVal services As ServiceProvider)
        ' Nothing to update when the data, its ID array or the array contents are missing; no
        ' query is run.
        If data Is Nothing OrElse data.IDFacturas Is Nothing OrElse data.IDFacturas.Count = 0 Then Exit Sub
        Dim Var_IdFactura As Integer
        Dim oTabla As DataTable
        Dim Tabla As String
        Dim Sql As String
        Dim fil As Filter
        ' Compra picks both the SQL text and the table name, so the rows and the save target
        ' always belong to the same invoice side.
        If data.Compra Then
            Sql = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetSQLActualizacionesMasivasCompra, Nothing, services)
            Tabla = "FacturaCompraCabecera"
        Else
            Sql = ProcessServer.ExecuteTask(Of Object, String)(AddressOf SIIGeneral.GetSQLActualizacionesMasivasVenta, Nothing, services)
            Tabla = "FacturaVentaCabecera"
        End If
        ' One OR filter over all IDs, for example {10, 12} gives IDFactura = 10 OR IDFactura = 12,
        ' so a single query loads every invoice.
        fil = New Filter(FilterUnionOperator.Or)
        For Each c As Integer In data.IDFacturas
            fil.Add(New FilterItem("IDFactura", c))
        Next
        ' Loads the rows of the chosen query, limited to the given IDs.
        oTabla = New DataEngine().Filter(Sql, fil, Nothing, Nothing, False, False)
        ' When none of the IDs match, nothing is changed or saved.
        If oTabla.Rows.Count > 0 Then
            ' The variable fil is reused: the ID filter has already been applied, and now it holds
            ' an extra restriction from SIIGeneral that is applied in memory.
            fil = ProcessServer.ExecuteTask(Of Object, Filter)(AddressOf SIIGeneral.GetFiltroActualizacionesMasivas, Nothing, services)
            Dim where As String
            ' When SIIGeneral gives no filter or an empty one, no expression is composed and where
            ' keeps no value.
            If Not fil Is Nothing AndAlso fil.Count > 0 Then
                ' Composed in ADO expression syntax, because it is passed to DataTable.Select and
                ' not sent to the database.
                where = fil.Compose(New AdoFilterComposer())
            End If
            ' Gives the loaded table the header entity name chosen above before its rows are
            ' changed and saved.
            oTabla.TableName = Tabla
            ' Select returns rows of oTabla itself sorted by IDFactura, so edits made to them are
            ' what UpdateTable saves, and equal IDs come next to each other for the check below.
            Dim dr() As DataRow = oTabla.Select(where, "IDFactura")
            Dim Var_IdFactura2 As Integer
            ' Var_IdFactura holds the previous row's ID. For sorted IDs 5, 5, 7 only the first row
            ' of 5 and the row of 7 are changed, so an invoice that the query returns more than
            ' once is updated on a single row.
            For Each dr1 As DataRow In dr
                Var_IdFactura2 = dr1("IDFactura")
                If Var_IdFactura <> Var_IdFactura2 Then
                    ' Each text key follows one rule: flag off leaves the column as it is, a
                    ' non-empty value is written, and an empty value writes DBNull to clear the
                    ' column.
                    If data.IDClaveRegimenEspecialSpecified Then
                        If Length(data.IDClaveRegimenEspecial) > 0 Then
                            dr1("IDClaveRegimenEspecial") = data.IDClaveRegimenEspecial
                        Else : dr1("IDClaveRegimenEspecial") = DBNull.Value
                        End If
                    End If
                    If data.IDClaveRegimenEspecial1Specified Then
                        If Length(data.IDClaveRegimenEspecial1) > 0 Then
                            dr1("IDClaveRegimenEspecial1") = data.IDClaveRegimenEspecial1
                        Else : dr1("IDClaveRegimenEspecial1") = DBNull.Value
                        End If
                    End If
                    If data.IDClaveRegimenEspecial2Specified Then
                        If Length(data.IDClaveRegimenEspecial2) > 0 Then
                            dr1("IDClaveRegimenEspecial2") = data.IDClaveRegimenEspecial2
                        Else : dr1("IDClaveRegimenEspecial2") = DBNull.Value
                        End If
                    End If
                    If data.TipoDocumentoIdentificativoSpecified Then
                        If Length(data.TipoDocumentoIdentificativo) > 0 Then
                            ' The document type is stored as an integer: "2" becomes 2, and text
                            ' that is not numeric makes CInt throw before anything is saved.
                            dr1("TipoDocIdentidad") = CInt(data.TipoDocumentoIdentificativo)
                        Else : dr1("TipoDocIdentidad") = DBNull.Value
                        End If
                    End If
                    If data.IDClaveTipoFacturaSpecified Then
                        If Length(data.IDClaveTipoFactura) > 0 Then
                            dr1("IDClaveTipoFactura") = data.IDClaveTipoFactura
                        Else : dr1("IDClaveTipoFactura") = DBNull.Value
                        End If
                    End If
                    ' Boolean fields have no clear case; when the flag is on, the value given
                    ' (True or False) is written.
                    If data.EnviarSIISpecified Then dr1("EnviarSII") = data.EnviarSII
                    If data.CensadoAEATSpecified Then dr1("CensadoAEAT") = data.CensadoAEAT
                    ' The default Date value stands for "clear": it writes DBNull, and any other
                    ' date is stored as given.
                    If data.FechaOperacionSpecified Then
                        If data.FechaOperacion = Nothing Then
                            dr1("FechaOperacion") = DBNull.Value
                        Else
                            dr1("FechaOperacion") = data.FechaOperacion
                        End If
                    End If
                    ' Unlike FechaOperacion, a default date here writes nothing, so the accounting
                    ' date can be set but not cleared through this path.
                    If data.FechaRegContableSpecified Then
                        If data.FechaRegContable <> Nothing Then
                            dr1("FechaRegContable") = data.FechaRegContable
                        End If
                    End If
                    If data.EmitidaPorTercerosSpecified Then dr1("EmitidaPorTerceros") = data.EmitidaPorTerceros
                    If data.CuponSpecified Then dr1("Cupon") = data.Cupon
                End If
                ' Updated after every row, including skipped ones, so the comparison is always
                ' with the row just before it.
                Var_IdFactura = Var_IdFactura2
            Next
            ' One save for all changed rows; if no row passed the Select filter, the table is
            ' saved with no changes.
            BusinessHelper.UpdateTable(oTabla)
        End If
    End Sub

    ''' <summary>
    ''' Marks one sales invoice as not to be sent to SII by setting EnviarSII to False.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFacturaVenta(ByVal ID As Integer, ByVal services As ServiceProvider)
        ' ID 0 is treated as no invoice, and nothing is read or written.
        If Not ID = 0 Then
            ' Only IDFactura and EnviarSII are loaded, so the save touches just the send flag.
            Dim oTabla As DataTable = BusinessHelper.CreateBusinessObject("FacturaVentaCabecera").Filter(New NumberFilterItem("IDFactura", ID), Nothing, "IDFactura, EnviarSII")
            If Not oTabla Is Nothing AndAlso oTabla.Rows.Count > 0 Then
                ' Only the first row is changed; the filter is on the single invoice ID.
                oTabla.Rows(0)("EnviarSII") = False
                BusinessHelper.UpdateTable(oTabla)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as ActualizarFacturaVenta, but for purchase invoice headers: ID 0 is skipped and
    ''' EnviarSII is set to False on the first matching row.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFacturaCompra(ByVal ID As Integer, ByVal services As ServiceProvider)
        If Not ID = 0 Then
            Dim oTabla As DataTable = BusinessHelper.CreateBusinessObject("FacturaCompraCabecera").Filter(New NumberFilterItem("IDFactura", ID), Nothing, "IDFactura, EnviarSII")
            If Not oTabla Is Nothing AndAlso oTabla.Rows.Count > 0 Then
                oTabla.Rows(0)("EnviarSII") = False
                BusinessHelper.UpdateTable(oTabla)
            End If
        End If
    End Sub


End Class
