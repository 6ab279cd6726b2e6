' Sends intra-community operation records to the tax agency web service in blocks, and queries
' them back page by page, recording every send in a control table. SuministroOpIntracomunitarias
' cuts the IDs into blocks. For each block it builds a message through a task, saves the request
' file, adds a control row with a new GUID and calls the service with the client certificate. It
' then saves the response and passes it to a processing task, merging all logs into one.
' ConsultaOpIntracomunitarias prepares one query, repeats it while the response signals more
' pages, and gathers the rows into one table. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports System.Net
Imports System.Web.Services
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Application.ERP.SII.ControladorServicio
Imports Cyrinex.Expertis.Application.ERP.SII.ServiciosSII
Imports System.Security.Cryptography

Partial Public Class ServiciosSII

#Region "------------------------------------------------------------- SUMINISTRO OPERACIONES INTRACOMUNITARIAS ------------------------------------------------------------"

#Region "------------------------------------------------------------- MÉTODO PRINCIPAL ------------------------------------------------------------"

    ''' <summary>
    ''' Returns Nothing when no certificate is obtained; otherwise returns the joined log of every
    ''' block's preparation, send and response processing.
    ''' </summary>
    Public Function SuministroOpIntracomunitarias(ByVal TipoOperacion As enumSIITipoOperacion, ByVal IDs As String()) As LogProcess

        ' Configured cap on how many IDs go into one request to the service.
        Dim NumMax As Integer = New SIIParametro().SIINumMaxRegistros()
        Dim oCertificate As X509Certificate2 = New SIISecurity().GetCertificateX509_2()

        If Not oCertificate Is Nothing Then

            Dim LogTotal As LogProcess

            Dim IndiceActual As Integer = 0
            ' IndiceActual advances by the size of the block actually returned. If each block
            ' holds NumMax IDs, 250 IDs with NumMax 100 take three passes, starting at 0, 100 and
            ' 200.
            Do While IndiceActual < IDs.Count
                Dim IDBloque As String() = PrepararBloqueEnvioString(IDs, IndiceActual, NumMax)
                ' A block of zero IDs would never advance IndiceActual, so the method leaves here
                ' instead of looping forever.
                If IDBloque Is Nothing OrElse IDBloque.Count = 0 Then Exit Function

                Dim dataPrepararBloqueOIIntra As New DataSuministroOpIntracomunitarias(TipoOperacion, IDBloque)
                Dim resultPrepararBloqueOIIntra As DataSuministroOpIntracomunitariasResult _
                           = ExpertisApp.ExecuteTask(Of DataSuministroOpIntracomunitarias, DataSuministroOpIntracomunitariasResult)(AddressOf SIIControlEnvio.PrepararMensajeOpIntracomunitarias, dataPrepararBloqueOIIntra)

                ' Preparation messages are merged even when no request was built, so validation
                ' errors still reach the caller.
                If Not resultPrepararBloqueOIIntra Is Nothing AndAlso Not resultPrepararBloqueOIIntra.Log Is Nothing Then
                    LogTotal = JoinLog(LogTotal, resultPrepararBloqueOIIntra.Log)
                End If

                ' The service is called only when preparation produced a request object; otherwise
                ' the block is skipped but still counted as processed.
                If Not resultPrepararBloqueOIIntra Is Nothing AndAlso Not resultPrepararBloqueOIIntra.OpIntra Is Nothing Then
                    Dim oServicio As New OpIntracomunitarias

                    ' titte is the converted request; it is both written to file and sent to the
                    ' service, so the saved file matches what was sent.
                    Dim titte = oServicio.ConvertirSuministroOpIntra(resultPrepararBloqueOIIntra.OpIntra)

                    ' False marks this as the outgoing request; the response is saved later with
                    ' True and this request's path.
                    Dim datosGrabarFichero As New DataGrabarFichero(titte, enumSIIServicios.OpIntracomunitarias, TipoOperacion, False, "")
                    Dim resultGrabarFichero As DataGrabarFicheroResult = GrabarFichero(datosGrabarFichero)

                    'Creamos el guid del control de envío
                    Dim idControlEnvio As Guid = Guid.NewGuid
                    'Historizamos la sesión
                    Dim controlEnvio As New SIIControlEnvio
                    ' The control row is keyed by idControlEnvio; the same GUID is passed to error
                    ' recording and to response processing, linking them to this send.
                    Dim dtEnvio As DataTable = controlEnvio.AddNew
                    Dim drEnvio As DataRow = dtEnvio.NewRow
                    drEnvio("IDSIIControlEnvio") = idControlEnvio
                    drEnvio("FechaEnvio") = Now
                    drEnvio("TipoOperacion") = TipoOperacion
                    drEnvio("FicheroEnviado") = resultGrabarFichero.RutaFicheroProcesado
                    dtEnvio.Rows.Add(drEnvio)

                    Dim isError As Boolean = False
                    ' This assigns a process-wide callback, so it governs certificate validation
                    ' for every HTTPS connection made through ServicePointManager afterwards.
                    ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                    Dim resEnv As Object = Nothing
                    Try
                        resEnv = oServicio.SuministroLRDetOperacionIntracomunitaria(resultPrepararBloqueOIIntra.UrlServicio, oCertificate, titte)

                    Catch ex As Exception
                        Dim oError As New ClassErrors
                        oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                        oError.MessageError &= ex.Message
                        If LogTotal Is Nothing Then
                            LogTotal = New LogProcess
                        End If
                        ' Grows the Errors array by one slot and fills the last one; with 2
                        ' existing errors the array becomes length 3 and the new error goes to
                        ' index 2.
                        ReDim Preserve LogTotal.Errors(LogTotal.Errors.Count)
                        LogTotal.Errors(LogTotal.Errors.Count - 1) = oError

                        GenerateLog(GetExceptionMessage(ex))
                        GenerateLog(GetExceptionProperties(ex))

                        If dtEnvio.Rows.Count > 0 Then
                            ' The stored error text is cut to LENG_MAX_ERROR characters by Left so
                            ' it fits the control table column.
                            dtEnvio.Rows(0)("DescripcionError") = Left(oError.MessageError, LENG_MAX_ERROR)
                        End If
                        isError = True

                    Finally
                        'Updatamos la tabla de control de envios (Con la descripción de error)
                        If dtEnvio.Rows.Count > 0 Then controlEnvio.Update(dtEnvio)

                        ' The Finally block has already saved the control row, so on failure each
                        ' prepared record is marked as a failed send under that saved control id.
                        If isError Then
                            Dim dataControlEnvio As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(idControlEnvio, resultPrepararBloqueOIIntra.OpIntraExpertis, enumSIIServicios.OpIntracomunitarias)
                            ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataControlEnvio)
                        End If

                    End Try

                    ' After an exception resEnv is still Nothing, so the response file and
                    ' response processing are skipped for this block.
                    If Not resEnv Is Nothing Then

                        ' Passing the request file's path with True lets the response file be
                        ' stored alongside the request it answers.
                        Dim datos2GrabarFichero As New DataGrabarFichero(resEnv, enumSIIServicios.OpIntracomunitarias, TipoOperacion, True, resultGrabarFichero.RutaFicheroProcesado)
                        Dim resultalt As DataGrabarFicheroResult = GrabarFichero(datos2GrabarFichero)
                        ' The untyped response is converted to the typed register response, the
                        ' form that the processing task works from.
                        Dim titteRespuesta = oServicio.ConvertirRespuesta(resEnv, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias.RespuestaLROComunitariasType))


                        '----Tratamiento
                        Dim resTratar As LogProcess
                        Dim dataTratar As New DataTratarRespuestaSuministroOpIntracomunitarias(idControlEnvio, resultalt.RutaFicheroProcesado, titteRespuesta, resultPrepararBloqueOIIntra.OpIntraExpertis)
                        ' The processing task receives the Expertis-side records of this block so
                        ' it can update them from the response lines.
                        resTratar = ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroOpIntracomunitarias, LogProcess)(AddressOf SIIControlEnvio.TratarMensajeOpIntracomunitarias, dataTratar)
                        LogTotal = JoinLog(LogTotal, resTratar)
                    End If

                End If

                ' The index advances even when the service call failed, so a failing block is not
                ' retried.
                IndiceActual += IDBloque.Count
            Loop

            ' LogTotal stays Nothing if no block produced any log entry.
            Return LogTotal

        End If

    End Function

#End Region

#End Region

#Region "------------------------------------------------------------- CONSULTA OPERACIONES INTRACOMUNITARIAS ------------------------------------------------------------"

#Region "------------------------------------------------------------- MÉTODO PRINCIPAL ------------------------------------------------------------"

    ''' <summary>
    ''' Returns Nothing when datEnv is missing, when year or period is empty (after a message), or
    ''' when no certificate is available; otherwise returns the accumulated rows and log.
    ''' </summary>
    Public Function ConsultaOpIntracomunitarias(ByVal datEnv As DataConsultaSII, ByVal dtListasCodigos As DataTable) As DataConsultaSIIResult

        If datEnv Is Nothing Then Exit Function
        ' Both Ejercicio and Periodo are required because the query filter is built from them.
        If Length(datEnv.Ejercicio) = 0 OrElse Length(datEnv.Periodo) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Ejercicio y Período a consultar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If

        Dim dtRes As DataTable
        Dim Log As LogProcess

        Dim NumMax As Integer = New SIIParametro().SIINumMaxRegistros()
        Dim certificado As X509Certificate2 = New SIISecurity().GetCertificateX509_2()

        'Preparamos la información que se va a enviar
        'Hay que enviar el Ejercicio y el Período
        'Que coincidirán con los de la factura
        If Not certificado Is Nothing Then
            Dim contFrasOpIntra As Boolean = True
            ' No pagination key on the first request; contFrasOpIntra alone forces that first pass
            ' through the loop.
            Dim ClavePaginacion As Cyrinex.Expertis.Business.SII.OpIntracomunitarias.IDFacturaComunitariaType = Nothing
            Dim dataPrepararConsultaOpIntra As DataConsultaOpIntracomunitariasResult _
                    = ExpertisApp.ExecuteTask(Of DataConsultaSII, DataConsultaOpIntracomunitariasResult)(AddressOf SIIControlEnvio.PrepararMensajeConsultaOpIntracomunitarias, datEnv)
            If Not dataPrepararConsultaOpIntra Is Nothing AndAlso Not dataPrepararConsultaOpIntra.Log Is Nothing Then
                Log = JoinLog(Log, dataPrepararConsultaOpIntra.Log)
            End If

            If Not dataPrepararConsultaOpIntra Is Nothing AndAlso Not dataPrepararConsultaOpIntra.FrasOpIntracomunitarias Is Nothing Then
                ' After the first pass, the loop repeats only while the previous response left a
                ' pagination key.
                Do While contFrasOpIntra OrElse Not ClavePaginacion Is Nothing
                    If Not ClavePaginacion Is Nothing Then
                        ' The key is copied into the query filter and then cleared, so the loop
                        ' stops unless the next response sets a new one.
                        dataPrepararConsultaOpIntra.FrasOpIntracomunitarias.FiltroConsulta.ClavePaginacion = ClavePaginacion
                        ClavePaginacion = Nothing
                    End If
                    contFrasOpIntra = False
                    Dim oServicio As New OpIntracomunitarias

                    Dim titte = oServicio.ConvertirConsultaOpIntra(dataPrepararConsultaOpIntra.FrasOpIntracomunitarias)
                    ' The query is always recorded in the file and control row with the Alta
                    ' operation type.
                    Dim tipoOp As enumSIITipoOperacion = enumSIITipoOperacion.Alta
                    Dim datosGrabarFichero As New DataGrabarFichero(titte, enumSIIServicios.ConsultaOpIntra, tipoOp, False, "")
                    Dim resultGrabarFichero As DataGrabarFicheroResult = GrabarFichero(datosGrabarFichero)


                    'Creamos el guid del control de envío
                    Dim idControlEnvio As Guid = Guid.NewGuid
                    'Historizamos la sesión
                    Dim controlEnvio As New SIIControlEnvio
                    Dim dtEnvio As DataTable = controlEnvio.AddNew
                    Dim drEnvio As DataRow = dtEnvio.NewRow
                    drEnvio("IDSIIControlEnvio") = idControlEnvio
                    drEnvio("FechaEnvio") = Now
                    drEnvio("TipoOperacion") = tipoOp
                    drEnvio("FicheroEnviado") = resultGrabarFichero.RutaFicheroProcesado
                    dtEnvio.Rows.Add(drEnvio)

                    Dim isError As Boolean = False
                    ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                    Dim resEnv As Object = Nothing
                    Try
                        ' If this call throws, resEnv stays Nothing, no pagination key is set, and
                        ' the loop ends after logging the error.
                        resEnv = oServicio.ConsultaLRDetOperacionIntracomunitaria(dataPrepararConsultaOpIntra.UrlServicio, certificado, titte)

                    Catch ex As Exception
                        Dim oError As New ClassErrors
                        oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine
                        oError.MessageError &= ex.Message
                        If Log Is Nothing Then
                            Log = New LogProcess
                        End If
                        ReDim Preserve Log.Errors(Log.Errors.Count)
                        Log.Errors(Log.Errors.Count - 1) = oError

                        GenerateLog(GetExceptionMessage(ex))
                        GenerateLog(GetExceptionProperties(ex))

                        If dtEnvio.Rows.Count > 0 Then
                            dtEnvio.Rows(0)("DescripcionError") = Left(oError.MessageError, LENG_MAX_ERROR)
                        End If
                        isError = True

                    Finally
                        'Updatamos la tabla de control de envios (Con la descripción de error)
                        If dtEnvio.Rows.Count > 0 Then controlEnvio.Update(dtEnvio)

                    End Try


                    If Not resEnv Is Nothing Then
                        Dim datos2GrabarFichero As New DataGrabarFichero(resEnv, enumSIIServicios.ConsultaOpIntra, tipoOp, True, resultGrabarFichero.RutaFicheroProcesado)
                        Dim resultalt As DataGrabarFicheroResult = GrabarFichero(datos2GrabarFichero)

                        ' resEnv is typed Object, so these members are resolved at run time. An
                        ' indicator of S means more records remain, and the next request starts
                        ' after the last record returned.
                        If resEnv.IndicadorPaginacion = Cyrinex.Expertis.Business.SII.OpIntracomunitarias.IndicadorPaginacionType.S Then
                            ' The key is taken from the last element. With 3 records returned,
                            ' index 2 supplies the issuer, serial number and issue date.
                            Dim ultimoRegistro As Cyrinex.Expertis.Business.SII.OpIntracomunitarias.RegistroRespuestaConsultaDetOperIntracomunitariasType _
                                = resEnv.RegistroRespuestaConsultaLRDetOperIntracomunitarias(resEnv.RegistroRespuestaConsultaLRDetOperIntracomunitarias.Length - 1)
                            ClavePaginacion = New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.IDFacturaComunitariaType
                            ClavePaginacion.IDEmisorFactura = ultimoRegistro.IDFactura.IDEmisorFactura
                            ClavePaginacion.NumSerieFacturaEmisor = ultimoRegistro.IDFactura.NumSerieFacturaEmisor
                            ClavePaginacion.FechaExpedicionFacturaEmisor = ultimoRegistro.IDFactura.FechaExpedicionFacturaEmisor

                        End If
                        ' The response is converted to the typed query response before it is
                        ' handed to the query handler with the code lists.
                        Dim titteRespuesta = oServicio.ConvertirRespuesta(resEnv, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias.RespuestaConsultaLRDetOperIntracomunitariasType))

                        Dim dataTratarConsultaOpIntra As New ConsultaOpIntracomunitarias.DataTratarRespuestaConsultaOpIntracomunitarias(idControlEnvio, resultalt.RutaFicheroProcesado, titteRespuesta)

                        Dim resultTratar As ConsultaOpIntracomunitarias.DataTratarRespuestaConsultaOpIntracomunitariasResult _
                            = New ConsultaOpIntracomunitarias().TratarRespuestaConsultaOpIntracomunitarias(dataTratarConsultaOpIntra, dtListasCodigos)

                        ' The first page's table is copied; later pages append their rows by
                        ' ItemArray, which relies on every page returning the same columns in the
                        ' same order.
                        If dtRes Is Nothing AndAlso Not resultTratar Is Nothing Then
                            If Not resultTratar.dt Is Nothing Then
                                dtRes = resultTratar.dt.Copy
                            End If
                        ElseIf Not resultTratar Is Nothing AndAlso Not resultTratar.dt Is Nothing Then
                            For Each row As DataRow In resultTratar.dt.Rows
                                dtRes.Rows.Add(row.ItemArray)
                            Next
                        End If

                    End If
                Loop
            End If

            ' The result is built even when no page returned rows; in that case dt is Nothing and
            ' only the log carries information.
            Dim res As New DataConsultaSIIResult
            res.dt = dtRes
            res.Log = Log
            Return res

        End If

    End Function

#End Region

#End Region

End Class
