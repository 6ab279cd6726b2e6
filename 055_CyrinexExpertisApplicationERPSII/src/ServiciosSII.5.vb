' Sends two kinds of request to the tax agency web service over a client certificate and records
' each one as a control row plus saved request and response files. ConsultaPagosRecibidos asks,
' invoice by invoice, for the payments recorded on received invoices, following pagination keys
' until the service stops paging, and merges the processed rows into one table.
' SuministroBienesInversion splits a list of IDs into blocks and submits each block as an
' investment-goods record, and the processing of each response adds to a shared log. Both methods
' follow the same order: prepare the message through ExecuteTask, convert it, save it to a file,
' insert the control row, call the service, then save and process the reply. Option Compare Text
' makes string comparisons in the file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class ServiciosSII

    ''' <summary>
    ''' Returns Nothing when there are no invoices or no certificate can be loaded. Otherwise it
    ''' returns the merged result table (Nothing if no page produced rows) and the joined log of
    ''' preparation and service errors.
    ''' </summary>
    Public Function ConsultaPagosRecibidos(ByVal IDFacturas() As DataIDFacturas, ByVal dtListasCodigos As DataTable) As ServiciosSII.DataConsultaSIIResult
        If IDFacturas Is Nothing OrElse IDFacturas.Count() = 0 Then
            Exit Function
        End If

        Dim NumRegBloque As Integer = New SIIParametro().SIINumMaxRegistros
        Dim Certificado As System.Security.Cryptography.X509Certificates.X509Certificate2 = New SIISecurity().GetCertificateX509_2()

        If Certificado Is Nothing Then Exit Function

        ' This is declared outside the invoice loop, but it is always zero when one invoice's
        ' paging ends, so the next invoice starts without a key.
        Dim ClavePaginacion As Double
        Dim dt As DataTable = Nothing
        Dim Log As LogProcess = Nothing
        For Each FacturaReceptor In IDFacturas
            Dim DataConsultaVencimientosPagos As DataConsultaSIIVencimientos = New DataConsultaSIIVencimientos(FacturaReceptor.IDEmisorFactura, FacturaReceptor.IDEmisorFacturaCodigoISO, FacturaReceptor.IDEmisorFacturaIDTipo, FacturaReceptor.NumSerieFacturaEmisor, FacturaReceptor.FechaExpedicionFacturaEmisor, FacturaReceptor.NombreRazon)
            ' Message preparation runs as a business task. Any log it returns is merged even when
            ' no payment query (Pagos) comes back, in which case the invoice is skipped.
            Dim DataConsultaSIIResult As DataConsultaPagosRecibidosResult = Engine.UI.ExpertisApp.ExecuteTask(Of DataConsultaSIIVencimientos, DataConsultaPagosRecibidosResult)(AddressOf SIIControlEnvio.PrepararMensajeConsultaPagosRecibidos, DataConsultaVencimientosPagos)
            If Not DataConsultaSIIResult Is Nothing AndAlso Not DataConsultaSIIResult.Log Is Nothing Then
                Log = JoinLog(Log, DataConsultaSIIResult.Log)
            End If
            If Not DataConsultaSIIResult Is Nothing AndAlso Not DataConsultaSIIResult.Pagos Is Nothing Then
                Dim Primera As Boolean = True
                ' Primera forces at least one request per invoice. Later passes happen only while
                ' the previous reply left a pagination key. For example, a reply flagged S with
                ' key 12345 leads to a second pass that filters on 12345, and a reply without S
                ' ends the loop.
                While Primera OrElse ClavePaginacion <> 0
                    ' The key is copied into the filter and its Specified flag is set so that the
                    ' serializer sends it. The local key is then cleared so that only a new paging
                    ' reply can cause another pass.
                    If ClavePaginacion <> 0 Then
                        DataConsultaSIIResult.Pagos.FiltroConsultaPagos.ClavePaginacion = ClavePaginacion
                        DataConsultaSIIResult.Pagos.FiltroConsultaPagos.ClavePaginacionSpecified = True
                        ClavePaginacion = 0
                    End If
                    Primera = False
                    Dim Controlador As New ControladorServicio.PagosRecibidos
                    ' The query is rebuilt on each pass because the filter may now carry a
                    ' pagination key.
                    Dim consConsultaPagos As Object = Controlador.ConvertirConsultaPagos(DataConsultaSIIResult.Pagos)

                    ' The outgoing message is saved before sending. Its path goes into the control
                    ' row and is later passed in when the reply is saved, so each reply file is
                    ' paired with its request.
                    Dim DataGrabarFichero As General.DataGrabarFichero = New General.DataGrabarFichero(consConsultaPagos, enumSIIServicios.PagosRecibidos, enumSIITipoOperacion.Consultar, False, "")
                    Dim DataGrabarFicheroResult As General.DataGrabarFicheroResult = General.GrabarFichero(DataGrabarFichero)

                    'Si tenemos que generar algun log intermedio, en este punto
                    Dim IDControlEnvio As Guid = Guid.NewGuid
                    ' Each page gets its own control row under a fresh Guid. That ID also ties the
                    ' processed response lines to this send.
                    Dim SIIControlEnvio As New SIIControlEnvio
                    Dim SIIControlEnvioDT As DataTable = SIIControlEnvio.AddNew
                    Dim SIIControlEnvioDR As DataRow = SIIControlEnvioDT.NewRow
                    SIIControlEnvioDR("IDSIIControlEnvio") = IDControlEnvio
                    SIIControlEnvioDR("FechaEnvio") = Now
                    SIIControlEnvioDR("TipoOperacion") = enumSIITipoOperacion.Consultar
                    SIIControlEnvioDR("FicheroEnviado") = DataGrabarFicheroResult.RutaFicheroProcesado
                    SIIControlEnvioDT.Rows.Add(SIIControlEnvioDR)
                    Dim ConErrores As Boolean = False
                    Dim RespuestaMensaje As Object = Nothing
                    ' The global validation callback is set again before every call.
                    ' ServicePointManager applies it process-wide, not only to this request.
                    System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
                    Try
                        ' The reply is late-bound Object, so members such as IndicadorPaginacion
                        ' and ClavePaginacion are resolved at run time.
                        RespuestaMensaje = Controlador.ConsultaLRPagosRecibidas(DataConsultaSIIResult.UrlServicio, Certificado, consConsultaPagos)
                    Catch ex As Exception
                        ' --- CONTROL DE ERRORES ----- 
                        Dim ClassErrors As New Business.General.ClassErrors
                        ClassErrors.MessageError = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") + vbCrLf
                        ClassErrors.MessageError &= ex.Message
                        If Log Is Nothing Then
                            Log = New Business.General.LogProcess
                        End If
                        ' This grows the error array by one slot and stores the new error in the
                        ' last slot. With 2 existing errors, ReDim Preserve (2) gives 3 slots and
                        ' the error lands at index 2.
                        ReDim Preserve Log.Errors(Log.Errors.Count)
                        Log.Errors(Log.Errors.Count - 1) = ClassErrors
                        GenerateLog(GetExceptionMessage(ex))
                        GenerateLog(CType(GetExceptionProperties(ex), String))
                        ' --- CONTROL DE ERRORES ----- 
                        If SIIControlEnvioDT.Rows.Count > 0 Then
                            ' The stored description is cut to LENG_MAX_ERROR characters. The full
                            ' text stays in the log.
                            SIIControlEnvioDT.Rows(0)("DescripcionError") = Left(ClassErrors.MessageError, LENG_MAX_ERROR)
                        End If
                        ConErrores = True
                        Exit Try
                    Finally
                        ' The control row is saved whether or not the call failed, so every
                        ' attempt leaves a record. After a failure there is no reply, so paging
                        ' for this invoice stops.
                        If SIIControlEnvioDT.Rows.Count > 0 Then SIIControlEnvio.Update(SIIControlEnvioDT)
                    End Try

                    If Not RespuestaMensaje Is Nothing Then
                        Dim DataGrabarFicheroRespuesta As New General.DataGrabarFichero(RespuestaMensaje, enumSIIServicios.PagosRecibidos, enumSIITipoOperacion.Consultar, True, DataGrabarFicheroResult.RutaFicheroProcesado)
                        Dim DataGrabarFicheroRespuestaResult As General.DataGrabarFicheroResult = General.GrabarFichero(DataGrabarFicheroRespuesta)
                        ' Only the S indicator sets a new key. Any other value leaves the key at
                        ' zero, which ends the while loop.
                        If RespuestaMensaje.IndicadorPaginacion = PagosRecibidos.IndicadorPaginacionType.S Then
                            ClavePaginacion = RespuestaMensaje.ClavePaginacion
                        End If
                        'Tratamos la respuest
                        Dim ConvertidoRespuesta As Object = Controlador.ConvertirRespuesta(RespuestaMensaje, GetType(PagosRecibidos.RespuestaConsultaPagosType))
                        ' The processor receives the control ID, the saved response path, the
                        ' converted reply and the original invoice, so its rows can be linked back
                        ' to all four.
                        Dim DataTratarRespuestaConsultaPagosRecibidas As New ConsultaPagosRecibidas.DataTratarRespuestaConsultaPagosRecibidas(IDControlEnvio, DataGrabarFicheroRespuestaResult.RutaFicheroProcesado, ConvertidoRespuesta, FacturaReceptor)
                        Dim Resultado = New ConsultaPagosRecibidas().TratarRespuestaConsultaPagosRecibidas(DataTratarRespuestaConsultaPagosRecibidas, dtListasCodigos)
                        ' The first non-empty result is copied to form the output table. Later
                        ' pages and invoices append their rows by ItemArray, which assumes every
                        ' result table has the same column layout and order.
                        If dt Is Nothing AndAlso Not Resultado Is Nothing Then
                            If Not Resultado.dt Is Nothing Then
                                dt = Resultado.dt.Copy
                            End If
                        ElseIf Not Resultado Is Nothing AndAlso Not Resultado.dt Is Nothing Then
                            For Each drResult As DataRow In Resultado.dt.Rows
                                dt.Rows.Add(drResult.ItemArray)
                            Next
                        End If
                    End If
                End While
            End If
        Next

        ' The wrapper is built even if dt and Log are both Nothing, for example when every
        ' preparation returned nothing.
        Dim DataConsultaResult As New ServiciosSII.DataConsultaSIIResult
        DataConsultaResult.dt = dt
        DataConsultaResult.Log = Log

        Return DataConsultaResult
    End Function

    ''' <summary>
    ''' Returns the joined log of all blocks. It returns Nothing when no certificate is available or
    ''' when a block comes back empty.
    ''' </summary>
    Public Function SuministroBienesInversion(ByVal TipoOperacion As enumSIITipoOperacion, ByVal IDs As String()) As LogProcess
        Dim Log As LogProcess = Nothing

        Dim NumRegBloque As Integer = New SIIParametro().SIINumMaxRegistros
        Dim Certificado As System.Security.Cryptography.X509Certificates.X509Certificate2 = New SIISecurity().GetCertificateX509_2()

        If Certificado Is Nothing Then Exit Function

        ' indice marks the first ID of the next block. If each block holds NumRegBloque IDs, then
        ' 250 IDs with a limit of 100 give blocks starting at 0, 100 and 200, sized 100, 100 and
        ' 50.
        Dim indice As Integer = 0
        While indice < IDs.Count
            Dim IDsEnvioBloque = PrepararBloqueEnvioString(IDs, indice, NumRegBloque)
            ' An empty or missing block ends the method at once and returns Nothing.
            If IDsEnvioBloque Is Nothing OrElse IDsEnvioBloque.Count = 0 Then
                Exit Function
            End If

            Dim DataSuministroBienesInversion As New DataSuministroBienesInversion(TipoOperacion, IDsEnvioBloque)
            ' If preparation yields no BienesInv, the block is not sent, but indice still advances
            ' past it.
            Dim DataSuministroBienesInversionResult As DataSuministroBienesInversionResult = Engine.UI.ExpertisApp.ExecuteTask(Of DataSuministroBienesInversion, DataSuministroBienesInversionResult)(AddressOf SIIControlEnvio.PrepararMensajeBienesInversion, DataSuministroBienesInversion)
            If Not DataSuministroBienesInversionResult Is Nothing AndAlso Not DataSuministroBienesInversionResult.Log Is Nothing Then
                Log = JoinLog(Log, DataSuministroBienesInversionResult.Log)
            End If

            If Not DataSuministroBienesInversionResult Is Nothing AndAlso Not DataSuministroBienesInversionResult.BienesInv Is Nothing Then
                Dim Controlador As New ControladorServicio.BienesInversion
                Dim consSuministro As Object = Controlador.ConvertirSuministroBienes(DataSuministroBienesInversionResult.BienesInv)

                ' Unlike the payments query, the file and the control row carry the caller's
                ' TipoOperacion instead of a fixed query type.
                Dim DataGrabarFichero As New General.DataGrabarFichero(consSuministro, enumSIIServicios.BienesInversion, TipoOperacion, False, "")
                Dim DataGrabarFicheroResult As General.DataGrabarFicheroResult = General.GrabarFichero(DataGrabarFichero)

                'Si tenemos que generar algun log intermedio, en este punto
                Dim IDControlEnvio As Guid = Guid.NewGuid
                Dim SIIControlEnvio As New SIIControlEnvio
                Dim SIIControlEnvioDT As DataTable = SIIControlEnvio.AddNew
                Dim SIIControlEnvioDR As DataRow = SIIControlEnvioDT.NewRow
                SIIControlEnvioDR("IDSIIControlEnvio") = IDControlEnvio
                SIIControlEnvioDR("FechaEnvio") = Now
                SIIControlEnvioDR("TipoOperacion") = TipoOperacion
                SIIControlEnvioDR("FicheroEnviado") = DataGrabarFicheroResult.RutaFicheroProcesado
                SIIControlEnvioDT.Rows.Add(SIIControlEnvioDR)
                Dim ConErrores As Boolean = False
                Dim RespuestaMensaje As Object = Nothing
                ' The validation callback is reassigned for each block, as in the payments query.
                System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
                Try
                    RespuestaMensaje = Controlador.SuministroLRBienesInversion(DataSuministroBienesInversionResult.UrlServicio, Certificado, consSuministro)
                Catch ex As Exception
                    ' --- CONTROL DE ERRORES ----- 
                    Dim ClassErrors As New Business.General.ClassErrors
                    ClassErrors.MessageError = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") + vbCrLf
                    ClassErrors.MessageError &= ex.Message
                    If Log Is Nothing Then
                        Log = New Business.General.LogProcess
                    End If
                    ' This appends the error to the log array in the same way as the payments
                    ' query: grow by one and write to the last index.
                    ReDim Preserve Log.Errors(Log.Errors.Count)
                    Log.Errors(Log.Errors.Count - 1) = ClassErrors
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(CType(GetExceptionProperties(ex), String))
                    ' --- CONTROL DE ERRORES ----- 
                    If SIIControlEnvioDT.Rows.Count > 0 Then
                        SIIControlEnvioDT.Rows(0)("DescripcionError") = Left(ClassErrors.MessageError, LENG_MAX_ERROR)
                    End If
                    ConErrores = True
                    Exit Try
                Finally
                    If SIIControlEnvioDT.Rows.Count > 0 Then SIIControlEnvio.Update(SIIControlEnvioDT)
                    ' This runs after the control row is saved, so the error lines refer to a
                    ' persisted send. Each Expertis record in the block gets an error response
                    ' tied to IDControlEnvio.
                    If ConErrores Then
                        Dim DataGrabarRespuestaErroneaEnvio As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(IDControlEnvio, DataSuministroBienesInversionResult.BienesInvExpertis, enumSIIServicios.BienesInversion)
                        Engine.UI.ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, DataGrabarRespuestaErroneaEnvio)
                    End If
                End Try

                If Not RespuestaMensaje Is Nothing Then
                    ' The response file is saved with the request path so the two stay paired.
                    Dim DataGrabarFicheroRespuesta As New General.DataGrabarFichero(RespuestaMensaje, enumSIIServicios.BienesInversion, TipoOperacion, True, DataGrabarFicheroResult.RutaFicheroProcesado)
                    Dim DataGrabarFicheroRespuestaResult As General.DataGrabarFicheroResult = General.GrabarFichero(DataGrabarFicheroRespuesta)
                    'Tratamos la respuest
                    Dim ConvertidoRespuesta As Object = Controlador.ConvertirRespuesta(RespuestaMensaje, GetType(BienesInversion.RespuestaLRBienesInversionType))
                    Dim DataTratarRespuestaSuministroBienesInversion As New Business.SII.DataTratarRespuestaSuministroBienesInversion(IDControlEnvio, DataGrabarFicheroRespuestaResult.RutaFicheroProcesado, ConvertidoRespuesta, DataSuministroBienesInversionResult.BienesInvExpertis)
                    ' Processing the response runs as a business task and returns its own log,
                    ' which is joined to the block's earlier messages.
                    Dim LogProcessTratarRespuesta As LogProcess = Engine.UI.ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroBienesInversion, LogProcess)(AddressOf SIIControlEnvio.TratarMensajeBienesInversion, DataTratarRespuestaSuministroBienesInversion)
                    Log = JoinLog(Log, LogProcessTratarRespuesta)

                End If

            End If
            ' The index advances by the number of IDs actually taken, so a short last block ends
            ' the loop cleanly.
            indice += IDsEnvioBloque.Count
        End While

        Return Log
    End Function

End Class
