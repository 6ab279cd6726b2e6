' Option Compare Text makes string comparisons in this file case-insensitive. The two functions
' below cancel intra-community operations or supply cash-collection records to the tax agency's
' SII service, splitting the caller's identifiers into blocks. Each block follows the same steps:
' a task builds the message, the request is saved to a file, a control row is prepared, the
' request is posted with the client certificate, and the control row is stored. If a response
' arrives, it is saved next to the request and handed to a task that processes the replies. Logs
' from every stage are merged into one LogProcess for the caller.
Option Compare Text

Imports System.Web.Services
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.Query.ConditionConstructor
Imports Cyrinex.Expertis.Engine.BE.Query
Imports System.Net
Imports System.Security.Cryptography.X509Certificates

Partial Public Class ServiciosSII


#Region "Métodos para dar de baja las operaciones a través del conector"

    ''' <summary>
    ''' Sends cancellations for the given intra-community operation identifiers, always with
    ''' operation type Envio, and returns the merged log of all blocks.
    ''' </summary>
    Public Function BajasOpIntracomunitarias(ByVal IDs() As String) As Cyrinex.Expertis.Business.General.LogProcess

        Dim LogProc As Cyrinex.Expertis.Business.General.LogProcess

        ' The block size comes from the SII parameters, so one post never carries more identifiers
        ' than that setting allows.
        Dim MaxRegs As Integer = New Business.SII.SIIParametro().SIINumMaxRegistros
        Dim regActuales As Integer = 0
        Dim certificado As X509Certificate2

        ' The certificate is read once and reused for every block; without one nothing is sent,
        ' and the function returns its default value, Nothing.
        certificado = (New SIISecurity).GetCertificateX509_2()
        If certificado Is Nothing Then Exit Function

        ' regActuales is the offset into IDs; the loop ends once the returned blocks together
        ' cover IDs.Count.
        While regActuales < IDs.Count
            Dim ids2EnviarStr() As String = PrepararBloqueEnvioString(IDs, regActuales, MaxRegs)

            ' An empty or missing block leaves the function with Exit Function, so it returns
            ' Nothing rather than the logs gathered from earlier blocks.
            If ids2EnviarStr Is Nothing OrElse ids2EnviarStr.Count = 0 Then Exit Function

            Dim DataEnviar As New DataBajaOpIntracomunitarias(ids2EnviarStr)
            ' The preparation task yields the records to cancel, the service URL, the matching
            ' Expertis records and a log; each of these may be Nothing.
            Dim ResultOp As DataBajaOpIntracomunitariasResult = ExpertisApp.ExecuteTask(Of DataBajaOpIntracomunitarias, DataBajaOpIntracomunitariasResult)(AddressOf SIIControlEnvio.PrepararMensajeBajasOpIntracomunitarias, DataEnviar)
            ' JoinLog folds this block's preparation log into the running result so messages from
            ' every block reach the caller.
            If Not ResultOp Is Nothing AndAlso Not ResultOp.Log Is Nothing Then LogProc = JoinLog(LogProc, ResultOp.Log)
            If Not ResultOp Is Nothing AndAlso Not ResultOp.RegsBajas Is Nothing Then

                Dim controlador As New SII.ControladorServicio.OpIntracomunitarias

                ' The records are converted into the payload object the controller posts, and the
                ' same object is written to disk next.
                Dim regsEnviar2SII As Object = controlador.ConvertirAnulacionOpIntra(ResultOp.RegsBajas)

                Dim tipoOperacion As enumSIITipoOperacion = enumSIITipoOperacion.Envio
                ' The request file is written before posting so its path can go into the control
                ' row, even if the post then fails.
                Dim grabarFichDataContainer As New General.DataGrabarFichero(regsEnviar2SII, enumSIIServicios.OpIntracomunitarias, tipoOperacion, False, "")
                Dim resultGrabarfichero As General.DataGrabarFicheroResult
                resultGrabarfichero = GrabarFichero(grabarFichDataContainer)
                ' This Guid links the control header, any per-line error records and the response
                ' processing for this one block.
                Dim idControlEnvio As Guid = Guid.NewGuid
                Dim ControlEnvio As New Cyrinex.Expertis.Business.SII.SIIControlEnvio
                ' The new control row is only added to the in-memory table here; it is saved in
                ' the Finally block, after the outcome of the post is known.
                Dim tbControlNuevo As DataTable = ControlEnvio.AddNew
                Dim rowControlEnvio As DataRow = tbControlNuevo.NewRow
                rowControlEnvio("IDSIIControlEnvio") = idControlEnvio
                rowControlEnvio("FechaEnvio") = Now
                rowControlEnvio("TipoOperacion") = tipoOperacion
                rowControlEnvio("FicheroEnviado") = resultGrabarfichero.RutaFicheroProcesado
                tbControlNuevo.Rows.Add(rowControlEnvio)

                Dim errorEnvio As Boolean = False
                Dim RespEnvio As Object = Nothing
                ' Los certificados autofirmados nos dan problemas de autentificaciones, por  el 
                ' certificado serial, por ello utilizamos este método y no validamos certificados.
                ' Esta validación no se hace por código, lo - realmente correcto - es validarlo 
                ' con una autoridad de certificación 
                System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
                Try
                    ' This is the network call to the service URL returned by preparation; any
                    ' exception is caught below, so one failing block does not stop later blocks.
                    RespEnvio = controlador.AnulacionLRDetOperacionIntracomunitaria(ResultOp.UrlServicio, certificado, regsEnviar2SII)  ' POST 
                Catch ex As Exception
                    Dim log As New Cyrinex.Expertis.Business.General.ClassErrors
                    log.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                    log.MessageError &= ex.Message
                    If LogProc Is Nothing Then LogProc = New LogProcess
                    ' ReDim Preserve grows Errors by one slot and keeps its entries; for example,
                    ' with 2 errors the array becomes indices 0 to 2 and the new error goes in
                    ' slot 2.
                    ReDim Preserve LogProc.Errors(LogProc.Errors.Count)
                    LogProc.Errors(LogProc.Errors.Count - 1) = log
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))
                    If tbControlNuevo.Rows.Count > 0 Then
                        ' The message is cut to LENG_MAX_ERROR characters before it goes into the
                        ' control row's error column.
                        tbControlNuevo.Rows(0)("DescripcionError") = Left(log.MessageError, LENG_MAX_ERROR)
                    End If
                    errorEnvio = True
                Finally
                    ' The control row is saved whether the post succeeded or failed, so every
                    ' attempt leaves a record with its sent file.
                    If tbControlNuevo.Rows.Count > 0 Then ControlEnvio.Update(tbControlNuevo)
                    If errorEnvio Then
                        ' After a failed post, the Expertis records of the block are stored as
                        ' failed lines under the same control id.
                        Dim resultadoErrEnvio As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(idControlEnvio, ResultOp.RegsExpertis, enumSIIServicios.OpIntracomunitarias)
                        ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, resultadoErrEnvio)
                    End If
                End Try

                ' Amortizar resultado                             
                '-------------------------------------------------------------------------------------------
                If Not RespEnvio Is Nothing Then

                    ' The raw response is saved with the flag set to True and the request file's
                    ' path, which pairs the response with what was sent.
                    Dim GrabarResult As General.DataGrabarFicheroResult
                    Dim grabarFichRespDataContainer As New General.DataGrabarFichero(RespEnvio, enumSIIServicios.OpIntracomunitarias, tipoOperacion, True, resultGrabarfichero.RutaFicheroProcesado)
                    GrabarResult = GrabarFichero(grabarFichRespDataContainer)

                    ' The raw response is turned into the typed cancellation reply so the
                    ' processing task can read the result of each record.
                    Dim DeserializedResp As Object = controlador.ConvertirRespuesta(RespEnvio, GetType(Business.SII.OpIntracomunitarias.RespuestaLRBajaOComunitariasType))

                    Dim TratarLSISwResp As New DataTratarRespuestaBajaOpIntracomunitarias(idControlEnvio, GrabarResult.RutaFicheroProcesado, DeserializedResp, ResultOp.RegsExpertis)
                    ' The processing task gets the control id, the response file path, the typed
                    ' reply and the Expertis records, and returns a log that is merged in.
                    Dim LogResult As LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuestaBajaOpIntracomunitarias, LogProcess)(AddressOf SIIControlEnvio.TratarMensajeBajasOpIntracomunitarias, TratarLSISwResp)
                    LogProc = JoinLog(LogProc, LogResult)
                End If
            End If

            ' The offset advances by the block actually returned, not by MaxRegs; if a block
            ' returns 100 identifiers, regActuales goes from 0 to 100.
            regActuales += ids2EnviarStr.Count
        End While

        Return LogProc

    End Function

    ''' <summary>
    ''' Works like the cancellation function but for cash-collection records, using the caller's
    ''' operation type for the message, the saved files and the control row.
    ''' </summary>
    Public Function SuministroCobrosMetalico(ByVal TipoOperacion As enumSIITipoOperacion, ByVal IDs() As String) As Cyrinex.Expertis.Business.General.LogProcess

        Dim LogProc As Cyrinex.Expertis.Business.General.LogProcess

        Dim MaxRegs As Integer = New Business.SII.SIIParametro().SIINumMaxRegistros
        Dim regActuales As Integer = 0
        Dim certificado As X509Certificate2

        certificado = (New SIISecurity).GetCertificateX509_2()
        If certificado Is Nothing Then Exit Function

        While regActuales < IDs.Count
            Dim ids2EnviarStr() As String = PrepararBloqueEnvioString(IDs, regActuales, MaxRegs)

            If ids2EnviarStr Is Nothing OrElse ids2EnviarStr.Count = 0 Then Exit Function

            Dim DataEnviar As New DataSuministroIdentificadores(TipoOperacion, ids2EnviarStr)
            ' The preparation result carries the operations to supply and their Expertis
            ' counterparts, which are used again on failure and when processing replies.
            Dim ResultOp As DataSuministroCobrosMetalicoResult = ExpertisApp.ExecuteTask(Of DataSuministroIdentificadores, DataSuministroCobrosMetalicoResult)(AddressOf SIIControlEnvio.PrepararMensajeCobrosMetalico, DataEnviar)
            If Not ResultOp Is Nothing AndAlso Not ResultOp.Log Is Nothing Then LogProc = JoinLog(LogProc, ResultOp.Log)
            If Not ResultOp Is Nothing AndAlso Not ResultOp.OpTrascenTributaria Is Nothing Then

                Dim controlador As New SII.ControladorServicio.OpTrascendenciaTributaria

                Dim regsEnviar2SII As Object = controlador.ConvertirSuministroOpTrib(ResultOp.OpTrascenTributaria)
                Dim grabarFichDataContainer As New General.DataGrabarFichero(regsEnviar2SII, enumSIIServicios.OpTrascendeciaTributaria, TipoOperacion, False, "")
                Dim resultGrabarfichero As General.DataGrabarFicheroResult
                resultGrabarfichero = GrabarFichero(grabarFichDataContainer)
                Dim idControlEnvio As Guid = Guid.NewGuid
                Dim ControlEnvio As New Cyrinex.Expertis.Business.SII.SIIControlEnvio
                Dim tbControlNuevo As DataTable = ControlEnvio.AddNew
                Dim rowControlEnvio As DataRow = tbControlNuevo.NewRow
                rowControlEnvio("IDSIIControlEnvio") = idControlEnvio
                rowControlEnvio("FechaEnvio") = Now
                ' The caller's TipoOperacion is stored here, whereas the cancellation function
                ' always stores Envio.
                rowControlEnvio("TipoOperacion") = TipoOperacion
                rowControlEnvio("FicheroEnviado") = resultGrabarfichero.RutaFicheroProcesado
                tbControlNuevo.Rows.Add(rowControlEnvio)

                Dim errorEnvio As Boolean = False
                Dim RespEnvio As Object = Nothing
                ' Los certificados autofirmados nos dan problemas de autentificaciones, por  el 
                ' certificado serial, por ello utilizamos este método y no validamos certificados.
                ' Esta validación no se hace por código, lo - realmente correcto - es validarlo 
                ' con una autoridad de certificación 
                System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
                Try
                    RespEnvio = controlador.SuministroLRCobrosMetalico(ResultOp.UrlServicio, certificado, regsEnviar2SII)  ' POST 
                Catch ex As Exception
                    Dim log As New Cyrinex.Expertis.Business.General.ClassErrors
                    log.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                    log.MessageError &= ex.Message
                    If LogProc Is Nothing Then LogProc = New LogProcess
                    ReDim Preserve LogProc.Errors(LogProc.Errors.Count)
                    LogProc.Errors(LogProc.Errors.Count - 1) = log
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))
                    If tbControlNuevo.Rows.Count > 0 Then
                        tbControlNuevo.Rows(0)("DescripcionError") = Left(log.MessageError, LENG_MAX_ERROR)
                    End If
                    errorEnvio = True
                Finally
                    If tbControlNuevo.Rows.Count > 0 Then ControlEnvio.Update(tbControlNuevo)
                    If errorEnvio Then
                        ' On failure, the Expertis operations of this block are recorded as failed
                        ' lines under the block's control id.
                        Dim resultadoErrEnvio As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(idControlEnvio, ResultOp.OpTrascenTributariaExpertis, enumSIIServicios.OpTrascendeciaTributaria)
                        ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, resultadoErrEnvio)
                    End If
                End Try

                ' Amortizar resultado                             
                '-------------------------------------------------------------------------------------------
                If Not RespEnvio Is Nothing Then

                    Dim GrabarResult As General.DataGrabarFicheroResult
                    Dim grabarFichRespDataContainer As New General.DataGrabarFichero(RespEnvio, enumSIIServicios.OpTrascendeciaTributaria, TipoOperacion, True, resultGrabarfichero.RutaFicheroProcesado)
                    GrabarResult = GrabarFichero(grabarFichRespDataContainer)

                    ' The response is read as the cash-collection reply type, which must match the
                    ' service that was called.
                    Dim DeserializedResp As Object = controlador.ConvertirRespuesta(RespEnvio, GetType(Business.SII.OpTrascendenciaTributaria.RespuestaLRIMetalicoType))

                    Dim TratarLSISwResp As New DataTratarRespuestaSuministroCobrosMetalico(idControlEnvio, GrabarResult.RutaFicheroProcesado, DeserializedResp, ResultOp.OpTrascenTributariaExpertis)
                    Dim LogResult As LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroCobrosMetalico, LogProcess)(AddressOf SIIControlEnvio.TratarMensajeCobrosMetalico, TratarLSISwResp)
                    LogProc = JoinLog(LogProc, LogResult)
                End If
            End If

            ' As in the cancellation loop, the advance uses the size of the block returned, so the
            ' loop stops once all identifiers have been covered.
            regActuales += ids2EnviarStr.Count
        End While

        Return LogProc

    End Function

#End Region

End Class
