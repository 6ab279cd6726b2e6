' Sends the SII registers of issued collections and received payments to the Hacienda web service
' in blocks, and runs paged queries of issued collections, invoice by invoice. Each send follows
' the same order: a business task builds the message, the request is saved to a file, a
' control-of-sends row is written, the request is posted with the certificate from SIISecurity,
' and any response is saved and handed back to a business task for processing. Errors from the
' send are added to a LogProcess, which is merged across blocks with JoinLog and returned. The
' query method collects every result page into one DataTable.
Option Compare Text

Imports System.Xml
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Business.SII

Partial Public Class ServiciosSII

#Region " Suministro Cobros Emitidos "

    ''' <summary>
    ''' Sends the given collection IDs one block at a time and returns the merged log of every
    ''' block. If no certificate is found it returns before any send, and log is still Nothing at
    ''' that point.
    ''' </summary>
    Public Function SuministroCobrosEmitidos(ByVal TipoOperacion As Business.SII.enumSIITipoOperacion, ByVal IDCobros() As Integer) As Business.General.LogProcess
        Dim log As Business.General.LogProcess
        Dim Pos As Integer

        ' Block size limit read from the SII parameters and passed to PrepararBloqueEnvio.
        Dim NumMaxRegistros As Integer = (New Business.SII.SIIParametro).SIINumMaxRegistros

        ' Obtener el certificado a usar
        Dim certificate As X509Certificate2 = (New SIISecurity).GetCertificateX509_2
        If certificate Is Nothing Then Return log

        ' Pos is the index of the first ID not yet sent and starts at 0.
        Do While Pos < IDCobros.Count
            Dim IDCobrosBloque() As Integer = PrepararBloqueEnvio(IDCobros, Pos, NumMaxRegistros)
            ' A missing or empty block leaves through Exit Function, so the caller gets the
            ' function's default value, Nothing, not the log built so far.
            If IDCobrosBloque Is Nothing OrElse IDCobrosBloque.Count = 0 Then Exit Function

            Dim res As Business.SII.DataSuministroCobrosEmitidosResult
            Dim data As New Business.SII.DataSuministroVencimientos(TipoOperacion, IDCobrosBloque)
            ' The business task turns the block's IDs into the message to send, the service URL
            ' and the list of Expertis due dates that the response and error handling use later.
            res = Engine.UI.ExpertisApp.ExecuteTask(Of Business.SII.DataSuministroVencimientos, Business.SII.DataSuministroCobrosEmitidosResult)(AddressOf Business.SII.SIIControlEnvio.PrepararMensajeCobrosEmitidos, data)
            If Not res Is Nothing AndAlso Not res.Log Is Nothing Then log = JoinLog(log, res.Log)

            ' When no message data comes back, the block is skipped without a send, but Pos still
            ' moves past it.
            If Not res Is Nothing AndAlso Not res.VtosEmitidos Is Nothing Then
                Dim req As New ControladorServicio.CobrosEmitidos
                Dim request As Object = req.ConvertirSuministroCobros(res.VtosEmitidos)

                ' The request is saved before sending so that its file path can be stored in the
                ' control row as FicheroEnviado.
                Dim DGF As New General.DataGrabarFichero(request, Business.SII.enumSIIServicios.CobrosEmitidas, TipoOperacion, False, "")
                Dim grabar As General.DataGrabarFicheroResult = General.GrabarFichero(DGF)

                ' Grabar el control de envíos
                Dim idcontrolenvio As Guid = System.Guid.NewGuid
                Dim SIIControlEnvioEnvio As New Business.SII.SIIControlEnvio
                Dim dtControlEnvio As DataTable = SIIControlEnvioEnvio.AddNew()
                Dim dr As DataRow = dtControlEnvio.NewRow
                dr("IDSIIControlEnvio") = idcontrolenvio
                dr("FechaEnvio") = Now
                dr("TipoOperacion") = TipoOperacion
                dr("FicheroEnviado") = grabar.RutaFicheroProcesado
                dtControlEnvio.Rows.Add(dr)

                ' Definir el control de Certificados
                Dim CodigoErrorConexion As Boolean = False
                ' ServicePointManager is process-wide, so this callback then applies to every
                ' later HTTPS connection, not just this request.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback

                Dim response As Object = Nothing
                Try
                    ' Realizar el envío y devuelve la respuesta en formato XML
                    response = req.SuministroLRCobrosEmitidas(res.UrlServicio, certificate, request)
                Catch ex As Exception
                    Dim err As New Business.General.ClassErrors
                    err.MessageError = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbCrLf
                    err.MessageError &= ex.Message
                    If log Is Nothing Then log = New Business.General.LogProcess
                    ' Grows the Errors array by one slot and puts the new error in it.
                    ReDim Preserve log.Errors(log.Errors.Count)
                    log.Errors(log.Errors.Count - 1) = err
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))
                    ' The stored description is cut to General.LENG_MAX_ERROR characters.
                    If dtControlEnvio.Rows.Count > 0 Then dtControlEnvio.Rows(0)("DescripcionError") = Left(err.MessageError, General.LENG_MAX_ERROR)
                    CodigoErrorConexion = True
                Finally
                    ' Runs on success and on failure, so every attempt leaves a control row. It is
                    ' saved before the error lines below, which use the same idcontrolenvio.
                    If dtControlEnvio.Rows.Count > 0 Then SIIControlEnvioEnvio.Update(dtControlEnvio)
                    If CodigoErrorConexion Then
                        ' On a failed connection the block's Expertis due dates are recorded as an
                        ' erroneous response under this send.
                        Dim dataRespErronea As New Business.SII.SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(idcontrolenvio, res.VtosExpertis, Business.SII.enumSIIServicios.CobrosEmitidas)
                        Engine.UI.ExpertisApp.ExecuteTask(Of Business.SII.SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf Business.SII.SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataRespErronea)
                    End If
                End Try

                ' response stays Nothing when the send threw, so nothing is processed for that
                ' block.
                If Not response Is Nothing Then
                    ' The response file is saved with True and the request file's path, where the
                    ' request was saved with False and an empty path.
                    Dim DGF2 As New General.DataGrabarFichero(response, Business.SII.enumSIIServicios.CobrosEmitidas, TipoOperacion, True, grabar.RutaFicheroProcesado)
                    Dim grabar2 As General.DataGrabarFicheroResult = General.GrabarFichero(DGF2)

                    ' The raw response is converted to the RespuestaLRCobrosEmitidasType model
                    ' before the business task processes it with the block's Expertis due dates.
                    Dim modelo As Object = req.ConvertirRespuesta(response, GetType(Business.SII.CobrosEmitidos.RespuestaLRCobrosEmitidasType))
                    Dim data2 As New Business.SII.DataTratarRespuestaSuministroCobrosEmitidos(idcontrolenvio, grabar2.RutaFicheroProcesado, modelo, res.VtosExpertis)
                    Dim res2 As Business.General.LogProcess = Engine.UI.ExpertisApp.ExecuteTask(Of Business.SII.DataTratarRespuestaSuministroCobrosEmitidos, Business.General.LogProcess)(AddressOf Business.SII.SIIControlEnvio.TratarMensajeCobrosEmitidos, data2)
                    log = JoinLog(log, res2)
                End If

            End If

            ' Pos moves by the real block length. For example, if 250 IDs come back as blocks of
            ' 100, 100 and 50, Pos goes 0, 100, 200, 250 and the loop ends.
            Pos += IDCobrosBloque.Count
        Loop

        Return log

    End Function

#End Region

#Region " Consulta Cobros Emitidos "

    ''' <summary>
    ''' Queries the issued collections of each invoice and returns their rows in one table with the
    ''' merged log. With no invoices or no certificate it returns Nothing instead of a result
    ''' object.
    ''' </summary>
    Public Function ConsultaCobrosEmitidos(ByVal IDFacturas() As DataIDFacturas, ByVal dtListasCodigos As DataTable) As DataConsultaSIIResult
        If IDFacturas Is Nothing OrElse IDFacturas.Count = 0 Then Exit Function

        ' Pagination key of the next page to request, and 0 when no further page is pending.
        Dim ClavePaginacion As Double

        Dim NumMaxRegistros As Integer = (New Business.SII.SIIParametro).SIINumMaxRegistros

        ' Obtener el certificado a usar
        Dim certificate As X509Certificate2 = (New SIISecurity).GetCertificateX509_2
        If certificate Is Nothing Then Exit Function

        Dim dt As DataTable
        Dim log As Business.General.LogProcess
        ' Continuar forces the first request for each invoice. Later requests happen only while
        ' ClavePaginacion is not 0.
        Dim Continuar As Boolean = True

        For Each IDFactura As DataIDFacturas In IDFacturas
            Continuar = True

            Dim Consulta As New Business.SII.DataConsultaSIIVencimientos(IDFactura.IDEmisorFactura, IDFactura.IDEmisorFacturaCodigoISO, IDFactura.IDEmisorFacturaIDTipo, IDFactura.NumSerieFacturaEmisor, IDFactura.FechaExpedicionFacturaEmisor, "")
            ' The business task builds the query filter and the service URL for this invoice.
            Dim ConsultaSII As Business.SII.DataConsultaCobrosEmitidosResult = Engine.UI.ExpertisApp.ExecuteTask(Of Business.SII.DataConsultaSIIVencimientos, Business.SII.DataConsultaCobrosEmitidosResult)(AddressOf Business.SII.SIIControlEnvio.PrepararMensajeConsultaCobrosEmitidos, Consulta)
            If Not ConsultaSII Is Nothing AndAlso Not ConsultaSII.Log Is Nothing Then log = JoinLog(log, ConsultaSII.Log)
            If Not ConsultaSII Is Nothing AndAlso Not ConsultaSII.Cobros Is Nothing Then
                ' For example, if the first response says there are more pages and carries key
                ' 5000, ClavePaginacion becomes 5000 and the loop runs again. On that pass the key
                ' goes into the filter and is reset to 0, so the loop stops unless that response
                ' carries a new key.
                Do While Continuar OrElse ClavePaginacion <> 0
                    If ClavePaginacion <> 0 Then
                        ConsultaSII.Cobros.FiltroConsultaCobros.ClavePaginacion = ClavePaginacion
                        ' The Specified flag is set together with the key because the value alone
                        ' is not marked as present in the filter.
                        ConsultaSII.Cobros.FiltroConsultaCobros.ClavePaginacionSpecified = True
                        ClavePaginacion = 0
                    End If

                    ' From here on, only a pagination key from the response can keep the loop
                    ' going.
                    Continuar = False
                    Dim Controlador As New ControladorServicio.CobrosEmitidos
                    Dim request As Object = Controlador.ConvertirConsultaCobros(ConsultaSII.Cobros)
                    Dim TipoOperacion As Business.SII.enumSIITipoOperacion = Business.SII.enumSIITipoOperacion.Consulta

                    ' The request file and the control row are written for every page, so each
                    ' page is a separate send.
                    Dim DGF As New General.DataGrabarFichero(request, Business.SII.enumSIIServicios.CobrosEmitidas, TipoOperacion, False, "")
                    Dim Grabar As General.DataGrabarFicheroResult = General.GrabarFichero(DGF)

                    ' Grabar el control de envios
                    Dim IDControlEnvio As Guid = Guid.NewGuid
                    Dim Controler As New Business.SII.SIIControlEnvio
                    Dim dtControlEnvio As DataTable = Controler.AddNew
                    Dim dr As DataRow = dtControlEnvio.NewRow
                    dr("IDSIIControlEnvio") = IDControlEnvio
                    dr("FechaEnvio") = Now
                    ' Queries are recorded with the Consulta operation type, not the caller's
                    ' type.
                    dr("TipoOperacion") = TipoOperacion
                    dr("FicheroEnviado") = Grabar.RutaFicheroProcesado
                    dtControlEnvio.Rows.Add(dr)

                    ' Definir el control de Certificados
                    Dim CodigoErrorConexion As Boolean = False
                    ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback

                    Dim response As Object = Nothing
                    Try
                        ' Realizar el envio y devuelve la respuesta en formato XML
                        response = Controlador.ConsultaLRCobrosEmitidas(ConsultaSII.UrlServicio, certificate, request)
                    Catch ex As Exception
                        Dim err As New Business.General.ClassErrors
                        err.MessageError = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbCrLf
                        err.MessageError &= ex.Message
                        If log Is Nothing Then log = New Business.General.LogProcess
                        ReDim Preserve log.Errors(log.Errors.Count)
                        log.Errors(log.Errors.Count - 1) = err
                        GenerateLog(GetExceptionMessage(ex))
                        GenerateLog(GetExceptionProperties(ex))
                        If dtControlEnvio.Rows.Count > 0 Then dtControlEnvio.Rows(0)("DescripcionError") = Left(err.MessageError, General.LENG_MAX_ERROR)
                        CodigoErrorConexion = True
                    Finally
                        If dtControlEnvio.Rows.Count > 0 Then Controler.Update(dtControlEnvio)
                        If CodigoErrorConexion Then

                        End If
                    End Try

                    If Not response Is Nothing Then
                        Dim DGF2 As New General.DataGrabarFichero(response, Business.SII.enumSIIServicios.CobrosEmitidas, TipoOperacion, True, Grabar.RutaFicheroProcesado)
                        Dim Grabar2 As General.DataGrabarFicheroResult = General.GrabarFichero(DGF2)

                        ' response is typed Object, so IndicadorPaginacion and ClavePaginacion are
                        ' read late-bound from the raw response before it is converted.
                        If response.IndicadorPaginacion = Business.SII.CobrosEmitidos.IndicadorPaginacionType.S Then
                            ClavePaginacion = response.ClavePaginacion
                        End If

                        Dim modelo As Object = Controlador.ConvertirRespuesta(response, GetType(Business.SII.CobrosEmitidos.RespuestaConsultaCobrosType))
                        ' The converted model is cast to RespuestaConsultaCobrosType and passed on
                        ' with the invoice being queried.
                        Dim data2 As New ConsultaCobrosEmitidas.DataTratarRespuestaConsultaCobrosEmitidas(IDControlEnvio, Grabar2.RutaFicheroProcesado, CType(modelo, Business.SII.CobrosEmitidos.RespuestaConsultaCobrosType), IDFactura)

                        ' This call runs directly on the ConsultaCobrosEmitidas class, not through
                        ' ExecuteTask, and uses dtListasCodigos.
                        Dim res2 As ConsultaCobrosEmitidas.DataTratarRespuestaConsultaCobrosEmitidasResult = (New ConsultaCobrosEmitidas).TratarRespuestaConsultaCobrosEmitidas(data2, dtListasCodigos)

                        ' The first non-empty page becomes the result table as a copy. Rows from
                        ' later pages and invoices are then added by value through ItemArray, so
                        ' their tables need the same column order.
                        If dt Is Nothing AndAlso Not res2 Is Nothing Then
                            If Not res2.dt Is Nothing Then
                                dt = res2.dt.Copy
                            End If
                        ElseIf Not res2 Is Nothing AndAlso Not res2.dt Is Nothing Then
                            For Each dr2 As DataRow In res2.dt.Rows
                                dt.Rows.Add(dr2.ItemArray)
                            Next
                        End If

                    End If
                Loop
            End If
        Next

        ' dt is Nothing if no page returned a table.
        ConsultaCobrosEmitidos = New DataConsultaSIIResult
        ConsultaCobrosEmitidos.dt = dt
        ConsultaCobrosEmitidos.Log = log

    End Function

#End Region

#Region " Suministro Pagos Recibidos "

    ''' <summary>
    ''' Sends the given payment IDs in blocks using the same steps as the collections send, but with
    ''' the PagosRecibidos controller, service and message types, and returns the merged log. If no
    ''' certificate is found it returns Nothing.
    ''' </summary>
    Public Function SuministroPagosRecibidos(ByVal TipoOperacion As Business.SII.enumSIITipoOperacion, ByVal IDPagos() As Integer) As Business.General.LogProcess
        Dim log As Business.General.LogProcess
        Dim Pos As Integer

        Dim NumMaxRegistros As Integer = (New Business.SII.SIIParametro).SIINumMaxRegistros

        ' Obtener el certificado a usar
        Dim certificate As X509Certificate2 = (New SIISecurity).GetCertificateX509_2
        If certificate Is Nothing Then Return log

        Do While Pos < IDPagos.Count
            Dim IDPagosBloque() As Integer = PrepararBloqueEnvio(IDPagos, Pos, NumMaxRegistros)
            ' As with collections, an empty block ends the function and returns Nothing rather
            ' than the merged log.
            If IDPagosBloque Is Nothing OrElse IDPagosBloque.Count = 0 Then Exit Function

            Dim res As Business.SII.DataSuministroPagosRecibidosResult
            Dim data As New Business.SII.DataSuministroVencimientos(TipoOperacion, IDPagosBloque)
            ' Builds the received-payments message, its URL and the Expertis due dates for this
            ' block.
            res = Engine.UI.ExpertisApp.ExecuteTask(Of Business.SII.DataSuministroVencimientos, Business.SII.DataSuministroPagosRecibidosResult)(AddressOf Business.SII.SIIControlEnvio.PrepararMensajePagosRecibidos, data)
            If Not res Is Nothing AndAlso Not res.Log Is Nothing Then log = JoinLog(log, res.Log)

            If Not res Is Nothing AndAlso Not res.VtosRecibidos Is Nothing Then
                Dim req As New ControladorServicio.PagosRecibidos
                Dim request As Object = req.ConvertirSuministroPagos(res.VtosRecibidos)

                Dim DGF As New General.DataGrabarFichero(request, Business.SII.enumSIIServicios.PagosRecibidos, TipoOperacion, False, "")
                ' The request is saved first so that its path can be stored in the control row.
                Dim grabar As General.DataGrabarFicheroResult = General.GrabarFichero(DGF)

                ' Grabar el control de envíos
                Dim idcontrolenvio As Guid = System.Guid.NewGuid
                Dim SIIControlEnvioEnvio As New Business.SII.SIIControlEnvio
                Dim dtControlEnvio As DataTable = SIIControlEnvioEnvio.AddNew()
                Dim dr As DataRow = dtControlEnvio.NewRow
                dr("IDSIIControlEnvio") = idcontrolenvio
                dr("FechaEnvio") = Now
                dr("TipoOperacion") = TipoOperacion
                dr("FicheroEnviado") = grabar.RutaFicheroProcesado
                dtControlEnvio.Rows.Add(dr)

                ' Definir el control de Certificados
                Dim CodigoErrorConexion As Boolean = False
                ' This callback is set again before each send and applies to the whole process.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback

                Dim response As Object = Nothing
                Try
                    ' Realizar el envío y devuelve la respuesta en formato XML
                    response = req.SuministroLRPagosRecibidas(res.UrlServicio, certificate, request)
                Catch ex As Exception
                    Dim err As New Business.General.ClassErrors
                    err.MessageError = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbCrLf
                    err.MessageError &= ex.Message
                    If log Is Nothing Then log = New Business.General.LogProcess
                    ReDim Preserve log.Errors(log.Errors.Count)
                    log.Errors(log.Errors.Count - 1) = err
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))
                    If dtControlEnvio.Rows.Count > 0 Then dtControlEnvio.Rows(0)("DescripcionError") = Left(err.MessageError, General.LENG_MAX_ERROR)
                    CodigoErrorConexion = True
                Finally
                    ' The control row is saved whether or not the send failed, before any
                    ' erroneous lines are recorded against its ID.
                    If dtControlEnvio.Rows.Count > 0 Then SIIControlEnvioEnvio.Update(dtControlEnvio)
                    If CodigoErrorConexion Then
                        ' On a failed connection the block's Expertis due dates are recorded as
                        ' erroneous under the PagosRecibidos service.
                        Dim dataRespErronea As New Business.SII.SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(idcontrolenvio, res.VtosExpertis, Business.SII.enumSIIServicios.PagosRecibidos)
                        Engine.UI.ExpertisApp.ExecuteTask(Of Business.SII.SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf Business.SII.SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataRespErronea)
                    End If
                End Try

                If Not response Is Nothing Then
                    Dim DGF2 As New General.DataGrabarFichero(response, Business.SII.enumSIIServicios.PagosRecibidos, TipoOperacion, True, grabar.RutaFicheroProcesado)
                    Dim grabar2 As General.DataGrabarFicheroResult = General.GrabarFichero(DGF2)

                    ' The response is converted to RespuestaLRPagosRecibidasType and processed
                    ' together with the control ID and the saved response path.
                    Dim modelo As Object = req.ConvertirRespuesta(response, GetType(Business.SII.PagosRecibidos.RespuestaLRPagosRecibidasType))
                    Dim data2 As New Business.SII.DataTratarRespuestaSuministroPagosRecibidos(idcontrolenvio, grabar2.RutaFicheroProcesado, modelo, res.VtosExpertis)
                    Dim res2 As Business.General.LogProcess = Engine.UI.ExpertisApp.ExecuteTask(Of Business.SII.DataTratarRespuestaSuministroPagosRecibidos, Business.General.LogProcess)(AddressOf Business.SII.SIIControlEnvio.TratarMensajePagosRecibidos, data2)
                    log = JoinLog(log, res2)
                End If

            End If

            ' Pos moves by the length of the block that was processed, so the loop ends once every
            ' ID has been handled.
            Pos += IDPagosBloque.Count
        Loop

        Return log

    End Function

#End Region

End Class
