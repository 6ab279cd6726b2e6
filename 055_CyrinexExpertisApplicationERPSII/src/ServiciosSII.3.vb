' Sends queries and cancellations of received invoices to the SII web service and returns the
' outcome as tables and logs. Each exchange follows the same path: a server-side task builds the
' message, ControladorServicio converts it, and GrabarFichero saves the request. A SIIControlEnvio
' row keyed by a new Guid records the send, the service is called with the certificate from
' SIISecurity, and the response is saved to a file linked to the request path. The response is
' then handed to business code for processing. Queries page through results using the key of the
' last record returned, while cancellations are sent in blocks of at most SIINumMaxRegistros
' invoices; both merge their logs through JoinLog.
Option Compare Text

Imports System.Net

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII.FacturasRecibidas
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Application.ERP.SII.ControladorServicio

Partial Public Class ServiciosSII

#Region "FacturasRecibidas"

    'FRE203
    Public Function ConsultaFacturasRecibidas(ByVal datEnv As DataConsultaSII, _
                                              ByVal dtListasCodigos As DataTable) As DataConsultaSIIResult
        ' A missing request gives back Nothing rather than an empty result object.
        If (datEnv Is Nothing) Then
            Return Nothing
        End If
        ' Both Ejercicio and Periodo are required; otherwise the user sees a message and Exit
        ' Function returns Nothing.
        If Length(datEnv.Ejercicio) = 0 OrElse Length(datEnv.Periodo) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Ejercicio y Período a consultar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If

        Dim numMaxRegistros As Integer = (New SIIParametro).SIINumMaxRegistros
        ' Without a certificate the function returns Nothing, and this code shows no message.
        Dim CertificateX509_2 As System.Security.Cryptography.X509Certificates.X509Certificate2 = New SIISecurity().GetCertificateX509_2()
        If (CertificateX509_2 Is Nothing) Then Exit Function

        ' The loop body sets this to False, so whether another page is requested depends only on
        ' ClaveCtrl.
        Dim stop_process As Boolean = True

        ' Collects the processed rows of every page; it stays Nothing if no page returns a table.
        Dim dttAux As DataTable

        ' The server-side task builds the query filter and resolves the service URL, and it may
        ' return a log of its own.
        Dim _res As DataConsultaFacturasRecibidasResult = _
        ExpertisApp.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasRecibidasResult)(AddressOf SIIControlEnvio.PrepararMensajeConsultaFacturasRecibidas, _
        datEnv)
        Dim log As LogProcess
        ' log starts as Nothing and is passed to JoinLog as it is.
        If Not _res Is Nothing AndAlso Not _res.Log Is Nothing Then log = JoinLog(log, _res.Log)

        If Not _res Is Nothing AndAlso Not _res.FrasRecibidas Is Nothing Then
            ' Holds the pagination key taken from the last record of the previous page, and is
            ' Nothing on the first pass.
            Dim ClaveCtrl As Cyrinex.Expertis.Business.SII.FacturasRecibidas.IDFacturaRecibidaNombreBCType = Nothing

            Do
                ' On later passes the key moves into the filter and is cleared, so the loop stops
                ' unless this page sets a new key.
                If Not ClaveCtrl Is Nothing Then
                    _res.FrasRecibidas.FiltroConsulta.ClavePaginacion = ClaveCtrl
                    ClaveCtrl = Nothing
                End If
                stop_process = False

                Dim dat_sii As New ControladorServicio.FacturasRecibidas
                Dim msgEnv As Object = Nothing

                Dim data_ As Object
                Dim tyServ_ As enumSIIServicios
                Dim tyOperac_ As enumSIITipoOperacion

                ' The conversion runs again on each page because the filter's ClavePaginacion
                ' changes.
                data_ = dat_sii.ConvertirConsultaFR(_res.FrasRecibidas)
                tyServ_ = enumSIIServicios.FacturasRecibidas
                tyOperac_ = enumSIITipoOperacion.Consulta

                'Grabar fichero de envío
                Dim datGrabFichero As New DataGrabarFichero(data_, tyServ_, tyOperac_, False, "")
                ' The request is saved before sending so its path can go into the control row and
                ' later pair the response file with it.
                Dim resultWriteFile As DataGrabarFicheroResult = GrabarFichero(datGrabFichero)

                'Control envio
                Dim ID_Ctrl As Guid = Guid.NewGuid
                Dim objSIIControlEnvio As New SIIControlEnvio
                ' Each page gets its own control row, which the Finally block stores whether or
                ' not the call succeeds.
                Dim dttCtrl As DataTable = objSIIControlEnvio.AddNew
                Dim drwCtrl As DataRow = dttCtrl.NewRow
                drwCtrl("IDSIIControlEnvio") = ID_Ctrl
                drwCtrl("FechaEnvio") = Now
                drwCtrl("TipoOperacion") = tyOperac_
                drwCtrl("FicheroEnviado") = resultWriteFile.RutaFicheroProcesado

                dttCtrl.Rows.Add(drwCtrl)

                Dim genExcp As Boolean = False
                ' ServicePointManager's callback is process-wide, so it affects every HTTPS call
                ' made afterwards, not only this one.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                Try

                    msgEnv = dat_sii.ConsultaLRFacturasRecibidas(_res.UrlServicio, CertificateX509_2, data_)

                Catch ex As Exception
                    Dim err As New ClassErrors
                    err.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") + ControlChars.NewLine
                    err.MessageError &= ex.Message

                    If log Is Nothing Then log = New LogProcess
                    ' ReDim Preserve grows the array by one slot; with 2 existing errors the upper
                    ' bound becomes 2 and the new error goes at index 2.
                    ReDim Preserve log.Errors(log.Errors.Count)
                    log.Errors(log.Errors.Count - 1) = err
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))

                    'Actualizar Control Envio
                    If dttCtrl.Rows.Count > 0 Then dttCtrl.Rows(0)("DescripcionError") = Left(err.MessageError, LENG_MAX_ERROR)
                    ' Marks that the call failed, after the error text was cut to LENG_MAX_ERROR
                    ' characters for the control row.
                    genExcp = True
                Finally

                    If dttCtrl.Rows.Count > 0 Then
                        ' The control row is saved in every case, with DescripcionError filled
                        ' only when the call threw.
                        objSIIControlEnvio.Update(dttCtrl)
                    End If

                    If genExcp Then
                        'Ya está tratado en el catch         
                    Else
                    End If

                End Try

                ' After a failed call msgEnv is Nothing and ClaveCtrl is already cleared, so the
                ' loop ends with the pages gathered so far.
                If Not msgEnv Is Nothing Then

                    'Generar fichero de respuesta
                    Dim datWriteFileResponse As New DataGrabarFichero(msgEnv, _
                                                                          tyServ_, _
                                                                          tyOperac_, _
                                                                          True, resultWriteFile.RutaFicheroProcesado)
                    ' Passing True and the request path saves this file as the response that
                    ' belongs to that request.
                    Dim resultWriteFileResponse As DataGrabarFicheroResult = GrabarFichero(datWriteFileResponse)


                    ' An indicator of S means more records remain; the next filter resumes after
                    ' the last record of this page, for example at index 9999 of a 10000-record
                    ' page.
                    If msgEnv.IndicadorPaginacion = Cyrinex.Expertis.Business.SII.FacturasRecibidas.IndicadorPaginacionType.S Then
                        Dim resnext As Cyrinex.Expertis.Business.SII.FacturasRecibidas.RegistroRespuestaConsultaRecibidasType = msgEnv.RegistroRespuestaConsultaLRFacturasRecibidas(msgEnv.RegistroRespuestaConsultaLRFacturasRecibidas.Length - 1)
                        ClaveCtrl = New Cyrinex.Expertis.Business.SII.FacturasRecibidas.IDFacturaRecibidaNombreBCType
                        ClaveCtrl.IDEmisorFactura = New Cyrinex.Expertis.Business.SII.FacturasRecibidas.IDFacturaRecibidaNombreBCTypeIDEmisorFactura
                        ClaveCtrl.IDEmisorFactura.Item = resnext.IDFactura.IDEmisorFactura.Item
                        ClaveCtrl.NumSerieFacturaEmisor = resnext.IDFactura.NumSerieFacturaEmisor
                        ClaveCtrl.FechaExpedicionFacturaEmisor = resnext.IDFactura.FechaExpedicionFacturaEmisor
                    End If

                    ' The late-bound service reply is converted into the typed response that the
                    ' consultation logic reads.
                    Dim data As Object = dat_sii.ConvertirRespuesta(msgEnv, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.RespuestaConsultaLRFacturasRecibidasType))
                    ' When a nonzero ID is given, the response only verifies that single record
                    ' and adds nothing to dttAux, so dt comes back Nothing.
                    If Length(datEnv.ID) > 0 AndAlso datEnv.ID <> 0 Then
                        Dim datTRespConsult As New ConsultaFacturasRecibidas.DataTratarRespuestaConsultaFRecibidas(ID_Ctrl, resultWriteFileResponse.RutaFicheroProcesado, data)
                        datTRespConsult.ID = datEnv.ID

                        Dim cons As New ConsultaFacturasRecibidas
                        cons.VerificarRegistroConsultaFRecibidas(datTRespConsult, dtListasCodigos)
                    Else
                        Dim datTRespConsult As New ConsultaFacturasRecibidas.DataTratarRespuestaConsultaFRecibidas(ID_Ctrl, resultWriteFileResponse.RutaFicheroProcesado, data)
                        Dim _res1 As ConsultaFacturasRecibidas.DataTratarRespuestaConsultaFRecibidasResult = (New ConsultaFacturasRecibidas).TratarRespuestaConsultaFRecibidas(datTRespConsult, dtListasCodigos)
                        ' The first table returned is copied; later pages are appended row by row
                        ' through ItemArray, so every page must share its column layout.
                        If dttAux Is Nothing AndAlso Not _res1 Is Nothing Then
                            If Not _res1.dt Is Nothing Then
                                dttAux = _res1.dt.Copy
                            End If
                        ElseIf Not _res1 Is Nothing AndAlso Not _res1.dt Is Nothing Then
                            For Each drTrat As DataRow In _res1.dt.Rows
                                dttAux.Rows.Add(drTrat.ItemArray)
                            Next
                        End If
                    End If
                End If
            Loop While stop_process OrElse Not ClaveCtrl Is Nothing
        End If

        ' dt may be Nothing, for example after a single-record check or when no reply arrived.
        Dim resData As New DataConsultaSIIResult
        resData.dt = dttAux
        resData.Log = log
        Return resData
    End Function
    ''' <summary>
    ''' Cancels received invoices in blocks: PrepararBloqueEnvio takes up to numMaxRegistros IDs
    ''' starting at i. Each block goes through the same request, control-row and response steps as
    ''' the query. For example, 250 IDs with a maximum of 100 are sent as blocks of 100, 100 and 50,
    ''' with i at 0, 100, 200 and then 250.
    ''' </summary>
    Public Function BajasFacturasRecibidas(ByVal IDFacturas As Integer()) As LogProcess
        Dim log As LogProcess
        Dim numMaxRegistros As Integer = (New SIIParametro).SIINumMaxRegistros
        Dim CertificateX509_2 As System.Security.Cryptography.X509Certificates.X509Certificate2 = New SIISecurity().GetCertificateX509_2()
        ' Without a certificate nothing is sent and the result is Nothing.
        If (CertificateX509_2 Is Nothing) Then Exit Function
        Dim i As Integer
        While i < IDFacturas.Count
            Dim lIDFrasBloque As Integer() = PrepararBloqueEnvio(IDFacturas, i, numMaxRegistros)
            ' An empty block ends the whole run, and Exit Function returns Nothing.
            If lIDFrasBloque Is Nothing OrElse lIDFrasBloque.Count = 0 Then Exit Function

            Dim dtEnvBaja As New DataBajaFactura(lIDFrasBloque)
            Dim _res As DataBajaFacturasRecibidasResult = ExpertisApp.ExecuteTask(Of DataBajaFactura, DataBajaFacturasRecibidasResult)(AddressOf SIIControlEnvio.PrepararMensajeBajasFacturasRecibidas, dtEnvBaja)

            If Not _res Is Nothing AndAlso Not _res.Log Is Nothing Then log = JoinLog(log, _res.Log)

            ' A block with nothing to cancel is skipped, but i still advances past it.
            If Not _res Is Nothing AndAlso Not _res.FrasBajas Is Nothing Then

                Dim dat_sii As New ControladorServicio.FacturasRecibidas
                Dim data_ As Object = dat_sii.ConvertirAnulacionFR(_res.FrasBajas)
                Dim tyServ_ As enumSIIServicios = enumSIIServicios.FacturasRecibidas
                Dim tyOperac_ As enumSIITipoOperacion = enumSIITipoOperacion.Baja

                'Grabar fichero de envío
                Dim datGrabFichero As New DataGrabarFichero(data_, tyServ_, tyOperac_, False, "")
                Dim resultWriteFile As DataGrabarFicheroResult = GrabarFichero(datGrabFichero)

                'Control envio
                Dim ID_Ctrl As Guid = Guid.NewGuid
                Dim objSIIControlEnvio As New SIIControlEnvio
                Dim dttCtrl As DataTable = objSIIControlEnvio.AddNew
                Dim drwCtrl As DataRow = dttCtrl.NewRow
                drwCtrl("IDSIIControlEnvio") = ID_Ctrl
                drwCtrl("FechaEnvio") = Now
                drwCtrl("TipoOperacion") = tyOperac_
                drwCtrl("FicheroEnviado") = resultWriteFile.RutaFicheroProcesado

                dttCtrl.Rows.Add(drwCtrl)

                Dim genExcp As Boolean = False
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                Dim msgEnv As Object = Nothing
                Try

                    ' The call is late bound; its reply is handled only if it arrives without an
                    ' exception.
                    msgEnv = dat_sii.AnulacionLRFacturasRecibidas(_res.UrlServicio, CertificateX509_2, data_)

                Catch ex As Exception
                    Dim err As New ClassErrors
                    err.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") + ControlChars.NewLine
                    err.MessageError &= ex.Message

                    If log Is Nothing Then log = New LogProcess
                    ReDim Preserve log.Errors(log.Errors.Count)
                    log.Errors(log.Errors.Count - 1) = err
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))

                    'Actualizar Control Envio
                    If dttCtrl.Rows.Count > 0 Then dttCtrl.Rows(0)("DescripcionError") = Left(err.MessageError, LENG_MAX_ERROR)
                    genExcp = True
                Finally

                    If dttCtrl.Rows.Count > 0 Then
                        objSIIControlEnvio.Update(dttCtrl)
                    End If

                    If genExcp Then
                        ' On failure, an error response for the block's invoices is stored under
                        ' the same control Guid, linking it to the failed send.
                        Dim datErrNoSend As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(ID_Ctrl, _
                                                                             _res.FrasExpertis, _
                                                                             enumSIIServicios.FacturasRecibidas)
                        ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, _
                                                                     datErrNoSend)
                    Else
                    End If

                End Try
                If Not msgEnv Is Nothing Then
                    'Generar fichero de respuesta
                    Dim datWriteFileResponse As New DataGrabarFichero(msgEnv, _
                                                                      tyServ_, _
                                                                      tyOperac_, _
                                                                      True, resultWriteFile.RutaFicheroProcesado)
                    Dim resultWriteFileResponse As DataGrabarFicheroResult = GrabarFichero(datWriteFileResponse)

                    ' The reply is typed as a cancellation response and, with the block's invoices
                    ' and control Guid, passed to the server-side task that applies the results.
                    Dim data As Object = dat_sii.ConvertirRespuesta(msgEnv, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.RespuestaLRBajaFRecibidasType))
                    Dim datTRespBaja As New DataTratarRespuestaBajaFRecibidas(ID_Ctrl, resultWriteFileResponse.RutaFicheroProcesado, _
                                                                                   data, _
                                                                                   _res.FrasExpertis)
                    Dim resT As LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuestaBajaFRecibidas, LogProcess)(AddressOf SIIControlEnvio.TratarMensajeBajasFacturasRecibidas, datTRespBaja)
                    ' Each block's log is merged into the running log returned at the end.
                    log = JoinLog(log, resT)

                End If
            End If
            ' i advances by the actual block size, so a shorter last block still ends the loop
            ' exactly at IDFacturas.Count.
            i = i + lIDFrasBloque.Count
        End While
        Return log
    End Function
#End Region


End Class
