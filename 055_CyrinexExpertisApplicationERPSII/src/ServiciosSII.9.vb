' Queries and deletes cash collection records through the SII OpTrascendenciaTributaria web
' service. Both functions follow the same path: a Business task builds the request, the service
' controller converts it into a message, GrabarFichero saves the outgoing message, one
' SIIControlEnvio row is stored per send, and the service is called with the X509 certificate.
' Each response is saved with the path of the file that was sent, which links it to its request,
' and is then processed. The query repeats the call page by page and merges the rows into one
' DataTable. The deletion sends the IDs in blocks and merges every step's log.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.SII.Consultas
Imports Cyrinex.Expertis.Business.SII.SIITools

Partial Public Class ServiciosSII


    ''' <summary>
    ''' Consultar cobros en metálico
    ''' </summary>
    ''' <param name="datEnv">Datos para generar la trama </param>
    Function ConsultaCobrosMetalico(ByVal datEnv As Business.SII.DataConsultaSII, _
                                    ByVal dtListasCodigos As DataTable) As DataConsultaSIIResult

        ' Exit Function leaves the result as Nothing, so callers get no result object and no log.
        If datEnv Is Nothing Then Exit Function
        ' Both Ejercicio and Periodo must be filled in. If either is empty, the user is told so
        ' and no request is built.
        If Length(datEnv.Ejercicio) = 0 OrElse Length(datEnv.Periodo) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Ejercicio y Período a consultar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If
        Dim numMaxRegistros As Integer = (New Business.SII.SIIParametro()).SIINumMaxRegistros
        Dim certificate As System.Security.Cryptography.X509Certificates.X509Certificate2 = (New SIISecurity).GetCertificateX509_2
        ' Without a certificate no service call is attempted, and the function returns Nothing
        ' instead of a result carrying a log.
        If certificate Is Nothing Then Return Nothing
        Dim dt As DataTable
        Dim log As Business.General.LogProcess = Nothing

        ' fin forces the first pass of the loop. After that, the loop only continues while iv
        ' holds a pagination key taken from the previous response.
        Dim fin As Boolean = True
        Dim iv As Business.SII.OpTrascendenciaTributaria.LRFiltroCobrosMetalicoTypeClavePaginacion = Nothing

        ' Recuperando la primera cabecera
        Dim resultado As Business.SII.DataConsultaCobrosMetalicoResult
        ' Generando el primer mensaje
        resultado = ExpertisApp.ExecuteTask(Of Business.SII.DataConsultaSII, Business.SII.DataConsultaCobrosMetalicoResult)( _
            AddressOf Business.SII.SIIControlEnvio.PrepararMensajeConsultaCobrosMetalico, datEnv)
        If Not resultado Is Nothing AndAlso Not resultado.Log Is Nothing Then
            log = JoinLog(log, resultado.Log)
        End If
        If Not resultado Is Nothing AndAlso Not resultado.RegistrosCI Is Nothing Then
            ' Example: if the first two responses have IndicadorPaginacion S and the third does
            ' not, the loop runs three times. A failed call leaves respuesta as Nothing, so iv
            ' stays Nothing and the loop ends.
            Do While fin OrElse Not iv Is Nothing
                ' The same RegistrosCI filter is reused for every page, so the Ejercicio and
                ' Periodo criteria stay the same and only the pagination key changes.
                If Not iv Is Nothing Then resultado.RegistrosCI.FiltroConsulta.ClavePaginacion = iv
                ' Resetting both flags here means the loop stops unless this page's response sets
                ' a new key.
                iv = Nothing
                fin = False

                ' Conexión y proceso del primer punto de información
                Dim OpTrascendenciaTributaria As New Application.ERP.SII.ControladorServicio.OpTrascendenciaTributaria
                ' The converted message is both saved to file and sent, so the file on disk
                ' matches what was sent.
                Dim mensaje As Object = OpTrascendenciaTributaria.ConvertirConsultaOpTrib(resultado.RegistrosCI)
                Dim dgr As New DataGrabarFichero(mensaje, Business.SII.enumSIIServicios.OpTrascendenciaTributaria, Business.SII.enumSIITipoOperacion.Consultar, False, "")
                Dim resSF As DataGrabarFicheroResult = GrabarFichero(dgr)

                ' Insertar una línea de control por envío
                Dim idSIIControlEnvio As Guid = Guid.NewGuid
                Dim ebr As New Business.SII.SIIControlEnvio
                Dim dtEnvio As DataTable = ebr.AddNew
                Dim drEnvio As DataRow = dtEnvio.NewRow
                drEnvio("IDSIIControlEnvio") = idSIIControlEnvio
                drEnvio("FechaEnvio") = Now()
                drEnvio("TipoOperacion") = Business.SII.enumSIITipoOperacion.Consultar
                ' The path of the saved request file is kept on the control row and reused when
                ' the response file is saved.
                drEnvio("FicheroEnviado") = resSF.RutaFicheroProcesado
                dtEnvio.Rows.Add(drEnvio)

                Dim flagErrorWS As Boolean = False
                Dim respuesta As Object = Nothing

                Try
                    ' Any exception from the service call is caught below, so one failed page ends
                    ' the loop instead of aborting the whole query.
                    respuesta = OpTrascendenciaTributaria.ConsultaLRCobrosMetalico(resultado.UrlServicio, certificate, mensaje)

                Catch ex As Exception
                    ' log de errores
                    Dim ltConsultaErr As New Business.General.ClassErrors
                    ltConsultaErr.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                    ltConsultaErr.MessageError += ex.Message
                    ' añadirlo al log
                    If log Is Nothing Then log = New Business.General.LogProcess
                    ' ReDim Preserve grows the Errors array by one slot and keeps the existing
                    ' entries. With 2 errors, the array becomes indices 0 to 2 and the new error
                    ' goes into index 2.
                    ReDim Preserve log.Errors(log.Errors.Count)
                    log.Errors(log.Errors.Count - 1) = ltConsultaErr

                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))

                    ' The stored description is cut to LENG_MAX_ERROR characters, so the Hacienda
                    ' message plus the exception text fits the column.
                    If dtEnvio.Rows.Count > 0 Then dtEnvio.Rows(0)("DescripcionError") = Left(ltConsultaErr.MessageError, LENG_MAX_ERROR)
                    flagErrorWS = True
                Finally
                    ' The update runs in Finally, so the control row is saved whether the call
                    ' succeeded or failed.
                    If dtEnvio.Rows.Count > 0 Then ebr.Update(dtEnvio)
                    If flagErrorWS Then
                    End If
                End Try

                If Not respuesta Is Nothing Then
                    ' The True flag and the request file path mark this file as the response to
                    ' that request.
                    Dim dgrRpta As New DataGrabarFichero(respuesta, Business.SII.enumSIIServicios.OpTrascendenciaTributaria, Business.SII.enumSIITipoOperacion.Consultar, _
                                                         True, resSF.RutaFicheroProcesado)
                    Dim resSFRpta As DataGrabarFicheroResult = GrabarFichero(dgrRpta)

                    ' When more pages exist, the next key is built from the Contraparte of the
                    ' last record in this response. The next request then continues after it.
                    If respuesta.IndicadorPaginacion = Business.SII.OpTrascendenciaTributaria.IndicadorPaginacionType.S Then
                        Dim rpta As Business.SII.OpTrascendenciaTributaria.RegistroRespuestaConsultaCobrosMetalicoType = _
                            CType(respuesta.RegistroRespuestaConsultaLRCobrosMetalico(respuesta.RegistroRespuestaConsultaLRCobrosMetalico.Length - 1), _
                                  Business.SII.OpTrascendenciaTributaria.RegistroRespuestaConsultaCobrosMetalicoType)
                        iv = New Business.SII.OpTrascendenciaTributaria.LRFiltroCobrosMetalicoTypeClavePaginacion
                        iv.Contraparte = rpta.DatosCobroMetalico.Contraparte
                    End If
                    ' ConvertirRespuesta turns the raw response into the typed
                    ' RespuestaConsultaLRCobrosMetalicoType that the handler expects.
                    Dim rm As Object = OpTrascendenciaTributaria.ConvertirRespuesta(respuesta, GetType(Business.SII.OpTrascendenciaTributaria.RespuestaConsultaLRCobrosMetalicoType))

                    Dim dtcon As New ConsultaCobrosMetalico.DataTratarRespuestaConsultaCobrosMetalico(idSIIControlEnvio, resSFRpta.RutaFicheroProcesado, _
                                                               CType(rm, Business.SII.OpTrascendenciaTributaria.RespuestaConsultaLRCobrosMetalicoType))
                    ' The handler turns the typed response into rows, using dtListasCodigos for
                    ' the code lists.
                    Dim cobros As ConsultaCobrosMetalico.DataTratarRespuestaConsultaCobrosMetalicoResult = (New ConsultaCobrosMetalico).TratarRespuestaConsultaCobrosMetalico(dtcon, dtListasCodigos)
                    ' The first page with rows is copied, so dt does not share rows with the
                    ' handler's table. Later pages are appended by ItemArray, which assumes every
                    ' page returns the same column layout.
                    If dt Is Nothing AndAlso Not cobros Is Nothing Then
                        If Not cobros.dt Is Nothing Then dt = cobros.dt.Copy
                    ElseIf Not cobros Is Nothing AndAlso Not cobros.dt Is Nothing Then
                        Dim row As DataRow
                        For Each row In cobros.dt.Rows
                            dt.Rows.Add(row.ItemArray)
                        Next
                    End If
                End If
            Loop
        End If
        ' Retorno del proceso
        Dim dret As New DataConsultaSIIResult
        ' dt stays Nothing if no page produced rows, and log stays Nothing if nothing was logged.
        dret.dt = dt
        dret.Log = log
        ' Retorno
        Return dret
    End Function

    ''' <summary>
    ''' Borrar un conjunto de cobros en metálico
    ''' </summary>
    Function BajasCobrosMetalico(ByVal IDs() As String) As Business.General.LogProcess

        ' numMaxRegistros sets the largest block of IDs sent in one deletion request.
        Dim numMaxRegistros As Integer = (New Business.SII.SIIParametro()).SIINumMaxRegistros
        ' Recuperar la referencia el certificado y que este sea válido
        Dim certificate As System.Security.Cryptography.X509Certificates.X509Certificate2 = (New SIISecurity).GetCertificateX509_2
        ' With no certificate, nothing is sent and the caller gets Nothing instead of a log.
        If certificate Is Nothing Then Return Nothing

        Dim log As Business.General.LogProcess = Nothing

        ' Generando el primer mensaje
        Dim RespuestaCofiguracion As Business.SII.DataBajaCobrosMetalicoResult
        ' inicio is the position in IDs where the next block starts. It advances by the size of
        ' each block actually returned.
        Dim inicio As Integer = 0
        Dim blockDocs() As String
        While inicio < IDs.Count
            ' Sacando un bloque
            blockDocs = PrepararBloqueEnvioString(IDs, inicio, numMaxRegistros)

            ' An empty block would never advance inicio, so the function exits here. Exit Function
            ' returns Nothing, because the result is only assigned at the end.
            If blockDocs Is Nothing OrElse blockDocs.Count = 0 Then Exit Function

            Dim dbi As Business.SII.DataBajaIdentificadores = New Business.SII.DataBajaIdentificadores(blockDocs)
            RespuestaCofiguracion = ExpertisApp.ExecuteTask(Of Business.SII.DataBajaIdentificadores, Business.SII.DataBajaCobrosMetalicoResult)(AddressOf Business.SII.SIIControlEnvio.PrepararMensajeBajasCobrosMetalico, dbi)
            ' Logs from preparing each block are merged into the running log, so messages from
            ' earlier blocks are kept.
            If Not RespuestaCofiguracion Is Nothing AndAlso Not RespuestaCofiguracion.Log Is Nothing Then log = JoinLog(log, RespuestaCofiguracion.Log)
            ' If a block has no records to delete, nothing is sent for it. inicio still advances
            ' below, so the loop moves on to the next block.
            If Not RespuestaCofiguracion Is Nothing AndAlso Not RespuestaCofiguracion.RegsBajas Is Nothing Then


                ' Conexión y proceso del primer punto de información
                Dim OpTrascendenciaTributaria As New Application.ERP.SII.ControladorServicio.OpTrascendenciaTributaria
                Dim mensaje As Object = OpTrascendenciaTributaria.ConvertirAnulacionOpTrib(RespuestaCofiguracion.RegsBajas)
                Dim dgr As New DataGrabarFichero(mensaje, Business.SII.enumSIIServicios.OpTrascendenciaTributaria, Business.SII.enumSIITipoOperacion.Borrar, _
                                                 False, "")
                Dim resSF As DataGrabarFicheroResult = GrabarFichero(dgr)

                ' Insertar una línea de control por envío
                Dim idSIIControlEnvio As Guid = Guid.NewGuid
                Dim ebr As New Business.SII.SIIControlEnvio
                Dim dtEnvio As DataTable = ebr.AddNew
                Dim drEnvio As DataRow = dtEnvio.NewRow
                drEnvio("IDSIIControlEnvio") = idSIIControlEnvio
                drEnvio("FechaEnvio") = Now()
                drEnvio("TipoOperacion") = Business.SII.enumSIITipoOperacion.Borrar
                drEnvio("FicheroEnviado") = resSF.RutaFicheroProcesado
                dtEnvio.Rows.Add(drEnvio)

                Dim flagErrorWS As Boolean = False
                Dim respuesta As Object = Nothing

                Try
                    ' The block's deletion message is sent with the URL returned by the
                    ' preparation task.
                    respuesta = OpTrascendenciaTributaria.AnulacionLRCobrosMetalico(RespuestaCofiguracion.UrlServicio, certificate, mensaje)

                Catch ex As Exception
                    ' log de errores
                    Dim ltConsultaErr As New Business.General.ClassErrors
                    ltConsultaErr.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                    ltConsultaErr.MessageError += ex.Message
                    ' añadirlo al log
                    If log Is Nothing Then log = New Business.General.LogProcess
                    ' The Errors array is grown by one slot, keeping existing entries, and the new
                    ' error goes into the last index.
                    ReDim Preserve log.Errors(log.Errors.Count)
                    log.Errors(log.Errors.Count - 1) = ltConsultaErr

                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))

                    ' The error text is cut to LENG_MAX_ERROR characters before it is stored on
                    ' the control row.
                    If dtEnvio.Rows.Count > 0 Then dtEnvio.Rows(0)("DescripcionError") = Left(ltConsultaErr.MessageError, LENG_MAX_ERROR)
                    flagErrorWS = True
                Finally
                    ' The control row is saved on both success and failure, before any erroneous
                    ' lines are written that refer to its identifier.
                    If dtEnvio.Rows.Count > 0 Then ebr.Update(dtEnvio)
                    ' On a service failure, every Expertis record in the block is stored as an
                    ' erroneous line under this send's control identifier.
                    If flagErrorWS Then
                        Dim dgretm As New Business.SII.SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(idSIIControlEnvio, RespuestaCofiguracion.RegsExpertis, _
                                                                                                            Business.SII.enumSIIServicios.OpTrascendenciaTributaria)
                        ExpertisApp.ExecuteTask(Of Business.SII.SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf Business.SII.SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, dgretm)
                    End If
                End Try

                If Not respuesta Is Nothing Then
                    Dim dgrRpta As New DataGrabarFichero(respuesta, Business.SII.enumSIIServicios.OpTrascendenciaTributaria, Business.SII.enumSIITipoOperacion.Borrar, _
                                                         True, resSF.RutaFicheroProcesado)
                    Dim resSFRpta As DataGrabarFicheroResult = GrabarFichero(dgrRpta)

                    ' The response is converted to RespuestaLRBajaIMetalicoType before it is
                    ' paired with the block's RegsExpertis for processing.
                    Dim rm As Object = OpTrascendenciaTributaria.ConvertirRespuesta(respuesta, GetType(Business.SII.OpTrascendenciaTributaria.RespuestaLRBajaIMetalicoType))
                    Dim resRpta As New Business.SII.DataTratarRespuestaBajaCobrosMetalico(idSIIControlEnvio, resSFRpta.RutaFicheroProcesado, _
                                                               CType(rm, Business.SII.OpTrascendenciaTributaria.RespuestaLRBajaIMetalicoType), RespuestaCofiguracion.RegsExpertis)
                    ' The handler processes the response against the records sent in this block,
                    ' and its log is merged into the running log.
                    Dim RespuestaCargaProvisional As Business.General.LogProcess = ExpertisApp.ExecuteTask(Of Business.SII.DataTratarRespuestaBajaCobrosMetalico, Business.General.LogProcess)(AddressOf Business.SII.SIIControlEnvio.TratarMensajeBajasCobrosMetalico, resRpta)
                    log = JoinLog(log, RespuestaCargaProvisional)
                End If
            End If
            ' The offset moves forward by the number of IDs taken. For example, 250 IDs in blocks
            ' of 100 start at 0, 100 and 200.
            inicio += blockDocs.Count
        End While


        ' Contestar con el total
        BajasCobrosMetalico = log
    End Function

End Class
