' Sends tax-service requests in blocks: cancellations of issued invoices and submissions of
' received invoices, each path repeating the same cycle per block. For each block a business task
' builds the request data, the controller turns it into XML, the XML is saved to a file, and a
' control row with a new Guid is created before the call. The Finally step stores that row whether
' the call succeeds or fails. A response is saved next to the sent file, converted, and handed to
' a task that records the outcome, while every block's messages are merged into one LogProcess.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII
Imports System.Data
Imports System.Security.Cryptography.X509Certificates
Imports System.Net
Imports System.Dynamic

Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Imports Cyrinex.Expertis.Business.SII.FacturasRecibidas

Partial Public Class ServiciosSII

#Region "Facturas Emitidas"

    ''' <summary>
    ''' Walks IDFacturas from offset IDFactura, which starts at 0, in blocks no larger than the
    ''' SIINumMaxRegistros parameter allows, and returns the merged log. The result is only assigned
    ''' after the loop, so any early Exit Function returns Nothing.
    ''' </summary>
    Public Function BajasFacturasEmitidas(ByVal IDFacturas() As Integer) As LogProcess
        Dim LogTotal As LogProcess
        Dim Log As LogProcess
        Dim IDFactura As Integer
        Dim btn As New Cyrinex.Expertis.Business.SII.SIIParametro
        Dim CertificateX509_2 As X509Certificate2
        Dim NumMaxReg As Integer
        Dim XMLRespuesta As Object
        Dim RegistrosEnviados() As Integer

        NumMaxReg = btn.SIINumMaxRegistros
        ' Without a client certificate no request can be signed, so the method returns Nothing
        ' before anything is sent or recorded.
        CertificateX509_2 = New SIISecurity().GetCertificateX509_2

        If CertificateX509_2 Is Nothing Then
            Exit Function
        End If

        ' The offset moves by the size of each block returned. For example, with 250 ids and
        ' blocks of 100, the offsets are 0, 100 and 200, and the loop stops at 300.
        While IDFactura < IDFacturas.Count
            RegistrosEnviados = General.PrepararBloqueEnvio(IDFacturas, IDFactura, NumMaxReg)

            ' An empty block would never advance the offset, so the loop would not end; the method
            ' exits instead.
            If RegistrosEnviados Is Nothing OrElse RegistrosEnviados.Count = 0 Then
                Exit Function
            End If

            'Preparo el objeto datos para que me genere el objeto a enviar al servicio.
            Dim dt As New Cyrinex.Expertis.Business.SII.DataBajaFactura(RegistrosEnviados)
            'Ejecuto el método que me genera la petición al servicio.
            Dim RESULTADO As Cyrinex.Expertis.Business.SII.DataBajaFacturasEmitidasResult = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.SII.DataBajaFactura, Cyrinex.Expertis.Business.SII.DataBajaFacturasEmitidasResult)(AddressOf Cyrinex.Expertis.Business.SII.SIIControlEnvio.PrepararMensajeBajasFacturasEmitidas, dt)
            'Posibles errores
            If Not RESULTADO Is Nothing AndAlso Not RESULTADO.Log Is Nothing Then
                ' Preparation messages for the block are kept even if nothing is sent for it.
                LogTotal = JoinLog(LogTotal, RESULTADO.Log)
            End If

            'Envio al servicio, si tenemos facturas que enviar.
            If Not RESULTADO Is Nothing AndAlso Not RESULTADO.FrasBajas Is Nothing Then
                Dim ctr As New Cyrinex.Expertis.Application.ERP.SII.ControladorServicio.FacturasEmitidas
                Dim XMLEnvio = ctr.ConvertirAnulacionFE(RESULTADO.FrasBajas)

                'Grabo el fichero enviado.
                Dim TipoOperacion = Cyrinex.Expertis.Business.SII.enumSIITipoOperacion.BajaFacturasEmitidas
                Dim rgf As New General.DataGrabarFichero(XMLEnvio, Cyrinex.Expertis.Business.SII.enumSIIServicios.FacturasEmitidas, TipoOperacion)
                ' RutaFicheroProcesado of the sent file is kept both in the control row and as the
                ' reference passed when the response file is saved.
                Dim RGFResult As General.DataGrabarFicheroResult = General.GrabarFichero(rgf)

                'Metemos los datos en el log
                Dim IDControlEnvio As Guid = Guid.NewGuid
                Dim CE As New Cyrinex.Expertis.Business.SII.SIIControlEnvio
                ' The control row is only added to the in-memory table here. It is written by
                ' CE.Update in the Finally step, after an error description may have been set.
                Dim dtSIIControlEnvio As DataTable = CE.AddNew()
                Dim drSIIControlEnvio As DataRow = dtSIIControlEnvio.NewRow

                drSIIControlEnvio("IDSIIControlEnvio") = IDControlEnvio
                drSIIControlEnvio("FechaEnvio") = Now()
                drSIIControlEnvio("TipoOperacion") = TipoOperacion
                drSIIControlEnvio("FicheroEnviado") = RGFResult.RutaFicheroProcesado

                dtSIIControlEnvio.Rows.Add(drSIIControlEnvio)

                Dim MarcarEnvioErroneo As Boolean = False
                ' ServicePointManager is process-wide, so this callback governs certificate checks
                ' for every later HTTPS call in the process, not only this one.
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                ' Cleared per block, so a failed call cannot leave the previous block's response
                ' to be saved and processed again.
                XMLRespuesta = Nothing
                Try
                    ' Any exception from the call is caught for this block only, and the loop goes
                    ' on with the next block.
                    XMLRespuesta = ctr.AnulacionLRFacturasEmitidas(RESULTADO.UrlServicio, CertificateX509_2, XMLEnvio)

                Catch ex As Exception
                    Dim cError = New ClassErrors()
                    cError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                    cError.MessageError &= ex.Message

                    If LogTotal Is Nothing Then LogTotal = New LogProcess
                    ' ReDim Preserve grows Errors by one slot and the new error fills the last
                    ' slot, so earlier errors are kept.
                    ReDim Preserve LogTotal.Errors(LogTotal.Errors.Count)
                    LogTotal.Errors(LogTotal.Errors.Count - 1) = cError
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(CType(GetExceptionProperties(ex), String))

                    If dtSIIControlEnvio.Rows.Count > 0 Then
                        ' The stored description is cut to LENG_MAX_ERROR characters to fit the
                        ' column; the full exception details go only to GenerateLog.
                        dtSIIControlEnvio.Rows(0)("DescripcionError") = Strings.Left(cError.MessageError, LENG_MAX_ERROR)
                    End If

                    MarcarEnvioErroneo = True

                Finally
                    If dtSIIControlEnvio.Rows.Count > 0 Then
                        ' Runs on success and on failure, so every attempted send leaves a control
                        ' row, with DescripcionError set only on failure.
                        CE.Update(dtSIIControlEnvio)
                    End If

                    If MarcarEnvioErroneo Then
                        'Marcamos los registros como errores y mostramos el Log
                        Dim drParams As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(IDControlEnvio, _
                                                                                                 RESULTADO.FrasExpertis, _
                                                                                                 Cyrinex.Expertis.Business.SII.enumSIIServicios.FacturasEmitidas)
                        ' On failure, the invoices in RESULTADO.FrasExpertis are recorded as
                        ' failed, linked to this send through IDControlEnvio.
                        ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, drParams)
                    End If
                End Try

                ' Only a call that returned a response gets here; a failed call has already been
                ' handled in Finally.
                If Not XMLRespuesta Is Nothing Then
                    'Grabo el fichero de respuesta
                    Dim rgfRespuesta As New General.DataGrabarFichero(XMLRespuesta, Cyrinex.Expertis.Business.SII.enumSIIServicios.FacturasEmitidas, TipoOperacion, True, RGFResult.RutaFicheroProcesado)
                    ' The True flag and the sent file path tie the response file to the request it
                    ' answers.
                    Dim RGFResultRespuesta As General.DataGrabarFicheroResult = General.GrabarFichero(rgfRespuesta)

                    'Convierto la respuesta.
                    Dim Respuesta As Cyrinex.Expertis.Business.SII.FacturasEmitidas.RespuestaLRBajaFEmitidasType = ctr.ConvertirRespuesta(XMLRespuesta, GetType(Cyrinex.Expertis.Business.SII.FacturasEmitidas.RespuestaLRBajaFEmitidasType))

                    Dim drTrataResultado As New Cyrinex.Expertis.Business.SII.DataTratarRespuestaBajaFEmitidas(IDControlEnvio, RGFResultRespuesta.RutaFicheroProcesado, Respuesta, RESULTADO.FrasExpertis)
                    ' The task gets the control id, the response file path, the typed response and
                    ' the invoices sent, and returns a log that is merged into the total.
                    Log = ExpertisApp.ExecuteTask(Of DataTratarRespuestaBajaFEmitidas, LogProcess)(AddressOf Cyrinex.Expertis.Business.SII.SIIControlEnvio.TratarMensajeBajasFacturasEmitidas, drTrataResultado)
                    LogTotal = JoinLog(LogTotal, Log)
                End If

            End If

            'Siguiente bloque
            IDFactura = IDFactura + RegistrosEnviados.Count
        End While

        ' Holds Nothing if no step added any log.
        BajasFacturasEmitidas = LogTotal
    End Function

#End Region

#Region "Facturas Recibidas"

    ''' <summary>
    ''' Same block cycle as the cancellations, but TipoOperacion is passed to the request builder,
    ''' the saved files and the control row. Before sending, related import invoices are reset
    ''' through a bulk update.
    ''' </summary>
    Public Function SuministroFacturasRecibidas(ByVal TipoOperacion As Cyrinex.Expertis.Business.SII.enumSIITipoOperacion, ByVal IDFacturas() As Integer) As LogProcess
        Dim LogTotal As LogProcess
        Dim Log As LogProcess
        Dim IDFactura As Integer
        Dim btn As Cyrinex.Expertis.Business.SII.SIIParametro
        Dim CertificateX509_2 As X509Certificate2
        Dim NumMaxReg As Integer
        Dim XMLRespuesta As Object
        Dim RegistrosEnviados() As Integer

        ' Unlike the cancellation path, an empty or Nothing list returns Nothing before the
        ' certificate is loaded.
        If IDFacturas Is Nothing OrElse IDFacturas.Count = 0 Then
            Exit Function
        End If

        btn = New Cyrinex.Expertis.Business.SII.SIIParametro
        NumMaxReg = btn.SIINumMaxRegistros
        CertificateX509_2 = New SIISecurity().GetCertificateX509_2

        If CertificateX509_2 Is Nothing Then
            Exit Function
        End If

        'Desmarcamos los datos de facturas sin enviar que hayan podido quedar marcados.
        Dim fltFacturasSinEnviar As New Filter(FilterUnionOperator.Or)
        For Each IDFra As Integer In IDFacturas
            ' The OR filter matches view rows whose IDFacturaAduana equals any requested id.
            fltFacturasSinEnviar.Add(New FilterItem("IDFacturaAduana", IDFra))
        Next
        ' Starts empty so that, when the view returns no rows, the bulk update below is skipped.
        RegistrosEnviados = New Integer() {}
        Dim dtFacturasSinEnviar As DataTable = New DataEngine().Filter("vSIIFRImportacion", fltFacturasSinEnviar)
        If Not dtFacturasSinEnviar Is Nothing AndAlso dtFacturasSinEnviar.Rows.Count > 0 Then
            Dim RegistosEnviados As New Hashtable
            For Each IDFra As Integer In IDFacturas
                ' The Hashtable holds the requested ids, so only IDFacturaImportacion values
                ' outside the request are collected.
                RegistosEnviados(IDFra) = IDFra
            Next
            ' Rows are read in IDFacturaImportacion order. Each new id is also added to the
            ' Hashtable, so an id found on several rows is collected once. For example, requested
            ' {5, 7} and rows with 7, 9, 9 give {9}.
            For Each drFactura As DataRow In dtFacturasSinEnviar.Select(Nothing, "IDFacturaImportacion")
                Dim ID As Integer = drFactura("IDFacturaImportacion")
                If Not RegistosEnviados.ContainsKey(ID) Then
                    ' The array grows by one and the new id goes into the last slot.
                    ReDim Preserve RegistrosEnviados(RegistrosEnviados.Length)
                    RegistrosEnviados(RegistrosEnviados.Length - 1) = ID
                    RegistosEnviados(ID) = ID
                End If
            Next
        End If
        If Not RegistrosEnviados Is Nothing AndAlso RegistrosEnviados.Count > 0 Then
            ' Runs only when at least one related id was collected. The flag and value pattern is
            ' passed to ActualizacionMasiva unchanged.
            Dim da As New SIIControlEnvio.DataActualizacionMasiva(RegistrosEnviados, True, String.Empty, True, String.Empty, True, String.Empty, True, String.Empty, False, String.Empty, True, False.ToString, False, False, False, Nothing, False, Nothing, False, False, False, False, False)
            ExpertisApp.ExecuteTask(Of SIIControlEnvio.DataActualizacionMasiva)(AddressOf SIIControlEnvio.ActualizacionMasiva, da)
        End If

        While IDFactura < IDFacturas.Count
            ' RegistrosEnviados is reused here: from now on it holds the current block, and the
            ' offset starts at 0.
            RegistrosEnviados = General.PrepararBloqueEnvio(IDFacturas, IDFactura, NumMaxReg)

            If RegistrosEnviados Is Nothing OrElse RegistrosEnviados.Count = 0 Then
                Exit Function
            End If

            'Preparo el objeto datos para que me genere el objeto a enviar al servicio.
            Dim dt As New Cyrinex.Expertis.Business.SII.DataSuministroFacturas(TipoOperacion, RegistrosEnviados)
            'Ejecuto el método que me genera la petición al servicio.
            Dim RESULTADO As Cyrinex.Expertis.Business.SII.DataSuministroFacturasRecibidasResult = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.SII.DataSuministroFacturas, Cyrinex.Expertis.Business.SII.DataSuministroFacturasRecibidasResult)(AddressOf Cyrinex.Expertis.Business.SII.SIIControlEnvio.PrepararMensajeFacturasRecibidas, dt)
            'Posibles errores
            If Not RESULTADO Is Nothing AndAlso Not RESULTADO.Log Is Nothing Then
                ' Preparation messages are merged before the check on FrasRecibidas, so they
                ' survive a block with nothing to send.
                LogTotal = JoinLog(LogTotal, RESULTADO.Log)
            End If

            'Envio al servicio, si tenemos facturas que enviar.
            If Not RESULTADO Is Nothing AndAlso Not RESULTADO.FrasRecibidas Is Nothing Then
                Dim ctr As New Cyrinex.Expertis.Application.ERP.SII.ControladorServicio.FacturasRecibidas
                Dim XMLEnvio = ctr.ConvertirSuministroFR(RESULTADO.FrasRecibidas)

                'Grabo el fichero enviado.
                Dim rgf As New General.DataGrabarFichero(XMLEnvio, Cyrinex.Expertis.Business.SII.enumSIIServicios.FacturasRecibidas, TipoOperacion)
                ' The file is classified by service and by the TipoOperacion received, which is
                ' the same value stored in the control row.
                Dim RGFResult As General.DataGrabarFicheroResult = General.GrabarFichero(rgf)

                'Metemos los datos en el log
                Dim IDControlEnvio As Guid = Guid.NewGuid
                Dim CE As New Cyrinex.Expertis.Business.SII.SIIControlEnvio
                Dim dtSIIControlEnvio As DataTable = CE.AddNew()
                Dim drSIIControlEnvio As DataRow = dtSIIControlEnvio.NewRow

                drSIIControlEnvio("IDSIIControlEnvio") = IDControlEnvio
                drSIIControlEnvio("FechaEnvio") = Now()
                drSIIControlEnvio("TipoOperacion") = TipoOperacion
                drSIIControlEnvio("FicheroEnviado") = RGFResult.RutaFicheroProcesado

                dtSIIControlEnvio.Rows.Add(drSIIControlEnvio)

                Dim MarcarEnvioErroneo As Boolean = False
                ' As in the cancellation path, this replaces the process-wide validation callback
                ' before each call.
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                XMLRespuesta = Nothing
                Try
                    ' The request goes to RESULTADO.UrlServicio, signed with the certificate
                    ' loaded once for all blocks.
                    XMLRespuesta = ctr.SuministroLRFacturasRecibidas(RESULTADO.UrlServicio, CertificateX509_2, XMLEnvio)

                Catch ex As Exception
                    Dim cError = New ClassErrors()
                    cError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                    cError.MessageError &= ex.Message

                    If LogTotal Is Nothing Then LogTotal = New LogProcess
                    ReDim Preserve LogTotal.Errors(LogTotal.Errors.Count)
                    LogTotal.Errors(LogTotal.Errors.Count - 1) = cError
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(CType(GetExceptionProperties(ex), String))

                    If dtSIIControlEnvio.Rows.Count > 0 Then
                        ' The first row is the only row in this table, the one added above.
                        dtSIIControlEnvio.Rows(0)("DescripcionError") = Strings.Left(cError.MessageError, LENG_MAX_ERROR)
                    End If

                    MarcarEnvioErroneo = True

                Finally
                    If dtSIIControlEnvio.Rows.Count > 0 Then
                        ' The control row is written before any failure marking, so the failed
                        ' lines can refer to an existing send.
                        CE.Update(dtSIIControlEnvio)
                    End If

                    If MarcarEnvioErroneo Then
                        'Marcamos los registros como errores y mostramos el Log
                        Dim drParams As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(IDControlEnvio, _
                                                                                                 RESULTADO.FrasExpertis, _
                                                                                                 Cyrinex.Expertis.Business.SII.enumSIIServicios.FacturasRecibidas)
                        ' Failed invoices are recorded under the received-invoices service value,
                        ' so they are kept apart from the cancellation records.
                        ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, drParams)
                    End If
                End Try

                If Not XMLRespuesta Is Nothing Then
                    'Grabo el fichero de respuesta
                    Dim rgfRespuesta As New General.DataGrabarFichero(XMLRespuesta, Cyrinex.Expertis.Business.SII.enumSIIServicios.FacturasRecibidas, TipoOperacion, True, RGFResult.RutaFicheroProcesado)
                    ' The response file is saved before it is converted, so the raw answer is kept
                    ' even if conversion throws.
                    Dim RGFResultRespuesta As General.DataGrabarFicheroResult = General.GrabarFichero(rgfRespuesta)

                    'Convierto la respuesta.
                    Dim Respuesta As Cyrinex.Expertis.Business.SII.FacturasRecibidas.RespuestaLRFRecibidasType = ctr.ConvertirRespuesta(XMLRespuesta, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.RespuestaLRFRecibidasType))

                    'Tratamos resultados y los ponemos en el log.
                    Dim drTrataResultado As New Cyrinex.Expertis.Business.SII.DataTratarRespuestaSuministroFRecibidas(IDControlEnvio, RGFResultRespuesta.RutaFicheroProcesado, Respuesta, RESULTADO.FrasExpertis)
                    ' The typed response, together with FrasExpertis, lets the task match each
                    ' returned line to its invoice.
                    Log = ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroFRecibidas, LogProcess)(AddressOf Cyrinex.Expertis.Business.SII.SIIControlEnvio.TratarMensajeFacturasRecibidas, drTrataResultado)
                    LogTotal = JoinLog(LogTotal, Log)
                End If

            End If

            'Siguiente bloque
            IDFactura = IDFactura + RegistrosEnviados.Count
        End While

        ' Returns the merged log of all blocks, or Nothing if none added anything.
        SuministroFacturasRecibidas = LogTotal
    End Function

#End Region

End Class
