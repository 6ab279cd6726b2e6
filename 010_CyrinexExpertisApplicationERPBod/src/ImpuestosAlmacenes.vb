' Sends accounting entries to a tax-warehouse web service and queries it for recorded entries,
' signing each call with an X509 client certificate. Both methods follow one cycle per request:
' prepare data through a business task, convert it to the service format, write the request file
' and save a send header, call the service, then write the response file and pass the converted
' response to a business task. Supply walks the entry IDs in fixed-size blocks. Query repeats one
' prepared request page by page while the service reports more records. Text comparison makes the
' pagination flag check case-insensitive.
Option Compare Text
Imports System.Xml.Serialization

Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Holds shared entry points only, and no instance state is kept between calls.
''' </summary>
Public Class ImpuestosAlmacenes

    ''' <summary>
    ''' Returns the merged log of every block and group, or Nothing when no certificate is available
    ''' or a block comes back empty.
    ''' </summary>
    Public Shared Function SuministroAsientoContable(ByVal datosEnvio As DataAsientoEnvio) As LogProcess

        Dim logResultado As New LogProcess
        ' Block size for each preparation call, so a large selection is sent in several smaller
        ' requests.
        Dim numRegsPagina As Integer = GeneralSilicie.NumeroMaximoRegistros
        Dim idCertificado As New SilicieSecurity()
        Dim cert As X509Certificate2 = idCertificado.GetCertificateX509_2
        If Not cert Is Nothing Then
            Dim numRegsSaltados As Integer = 0

            ' Progress depends only on numRegsSaltados. For example, 250 IDs with blocks of 100
            ' give blocks of 100, 100 and 50, and the loop ends after the third.
            Do While numRegsSaltados < datosEnvio.IDAsientos.Count
                Dim idAsientos() As Guid = GeneralSilicie.PrepararBloqueEnvio(datosEnvio.IDAsientos, numRegsSaltados, numRegsPagina)

                ' The Count is used as a Boolean, so zero counts as False. An empty block returns
                ' Nothing and drops the log gathered so far, which also prevents an endless loop
                ' where the counter never advances.
                If Not idAsientos Is Nothing AndAlso idAsientos.Count Then
                    ' Preparation may split the block into several groups, and each group is sent
                    ' separately to the service URL it returns.
                    Dim asientos As DataSuministroImpuestosAlmacenesResultSrv = ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosAlmacenesResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosAlmacenes, New DataAsientoEnvio(idAsientos, datosEnvio.TipoOperacion, datosEnvio.ModoTest))

                    If Not asientos Is Nothing AndAlso Not asientos.AsientosEnvio Is Nothing Then
                        For Each asientoEnvio As DataSuministroImpuestosAlmacenesResult In asientos.AsientosEnvio

                            ' Preparation messages are merged even when the group has nothing to
                            ' send.
                            If Not asientoEnvio.Log Is Nothing Then logResultado = GeneralSilicie.JoinLog(logResultado, asientoEnvio.Log)
                            ' Groups whose body has no entries are skipped without a service call.
                            If Not asientoEnvio.Asientos Is Nothing AndAlso asientoEnvio.Asientos.Cuerpo.Count Then
                                Dim aux As New ControladorServicio.ImpuestosAlmacenes

                                'Convertimos el asiento a formato servicio
                                Dim servicio = aux.ConvertirImpuestosAlmacenesSuministro(asientoEnvio.Asientos)

                                'Registramos el envio
                                Dim dataGrabar As New GeneralSilicie.DataGrabarFichero(asientoEnvio.Asientos, SilicieServicios.ImpuestosAlmacenes, SilicieTipoOperacion.Suministro, False, String.Empty)
                                ' The request is written and its header saved before the call, so
                                ' the attempt stays recorded even if the call throws.
                                Dim registro As String = GeneralSilicie.GrabarFichero(dataGrabar)
                                ' This ID links any error record and the response handling back to
                                ' this send.
                                Dim idRegistro As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Suministro, registro), Guid)

                                'Llamamos al servicio
                                Dim fallo As Boolean = False
                                Dim msgError As String = String.Empty
                                Dim respuesta = Nothing
                                ' The exception is caught so that one failing group does not stop
                                ' the remaining groups and blocks.
                                Try
                                    respuesta = aux.ImpuestosAlmacenesSuministro(asientos.UrlServicio, cert, servicio)
                                Catch ex As Exception
                                    fallo = True
                                    msgError = ex.Message
                                    GeneralSilicie.RegistrarErrorEnLogProceso(logResultado, ex.Message)
                                    GeneralSilicie.SaveExceptionInfo(ex)
                                End Try

                                If fallo Then
                                    ' The failure is stored against the send header and the
                                    ' group's entry IDs.
                                    Dim dataGrabarErrorEnvio As New DataGrabarRespuestaErroneaEnvio(idRegistro, asientoEnvio.IdAsientos, msgError)
                                    ExpertisApp.ExecuteTask(Of DataGrabarRespuestaErroneaEnvio)(AddressOf BdgSilicieControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataGrabarErrorEnvio)
                                End If

                                'Guardamos la respuesta
                                If Not respuesta Is Nothing Then
                                    ' The response file is tied to the request file name, and
                                    ' registro then holds the response file's name for the later
                                    ' handling.
                                    dataGrabar = New GeneralSilicie.DataGrabarFichero(respuesta, SilicieServicios.ImpuestosAlmacenes, SilicieTipoOperacion.Suministro, True, registro)
                                    registro = GeneralSilicie.GrabarFichero(dataGrabar)

                                    Dim resultado = aux.ConvertirRespuesta(respuesta, GetType(Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro.IESM1V1SalType))

                                    ' The entry IDs are passed so the business task can map the
                                    ' service result back to each entry.
                                    Dim TratarRespuesta As New DataTratarRespuesta(idRegistro, registro, resultado.Item, asientoEnvio.IdAsientos)
                                    Dim resultadoTratarRespuesta = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosAlmacenes.TratarRespuestaSuministroImpuestosAlmacenes, TratarRespuesta)
                                    logResultado = GeneralSilicie.JoinLog(logResultado, resultadoTratarRespuesta)
                                End If

                            End If
                        Next
                    End If
                    ' The counter advances by the block actually returned, not by numRegsPagina.
                    numRegsSaltados += idAsientos.Count
                Else
                    Return Nothing
                End If
            Loop
        Else
            Return Nothing
        End If
        Return logResultado
    End Function

    ''' <summary>
    ''' Returns the merged log and the result table from all pages, or Nothing on missing input or
    ''' missing certificate.
    ''' </summary>
    Public Shared Function ConsultaAsientoContable(ByVal data As DataConsultaAsientos) As DataConsultaResult
        Dim logResultado As New LogProcess
        Dim listaResultado As DataTable = Nothing

        If data Is Nothing Then Return Nothing
        ' Both establishment identifiers are required, and the user gets a message instead of a
        ' service call when either one is empty.
        If Length(data.Nifees) = 0 OrElse Length(data.Caees) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el NIF y el SYNOLOR del establecimiento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return Nothing
        End If

        Dim numRegsPagina As Integer = GeneralSilicie.NumeroMaximoRegistros

        Dim idCertificado As New SilicieSecurity()
        Dim cert As X509Certificate2 = idCertificado.GetCertificateX509_2
        If Not cert Is Nothing Then
            Dim masTramos As Boolean = True
            Dim claveTramoAnterior As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeClavePaginacion = Nothing

            ' Preparation runs once, and later pages reuse and modify the same DatosConsulta
            ' object.
            Dim asientos As DataConsultaImpuestosAlmacenesResultSrv = ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosAlmacenesResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosAlmacenes, data)

            ' masTramos forces the first pass and is cleared right away, so any later pass only
            ' happens when a pagination key has been set.
            Do While masTramos OrElse Not claveTramoAnterior Is Nothing
                Dim aux As New ControladorServicio.ImpuestosAlmacenes

                masTramos = False
                ' The page key goes into the shared request body before conversion, so the
                ' converted request asks for the next page.
                If Not claveTramoAnterior Is Nothing Then asientos.DatosConsulta.Cuerpo.ClavePaginacion = claveTramoAnterior

                'Convertimos el asiento a formato servicio
                Dim servicio = aux.ConvertirImpuestosAlmacenesConsulta(asientos.DatosConsulta)

                'Registramos el envio
                Dim dataGrabar As New GeneralSilicie.DataGrabarFichero(asientos.DatosConsulta, SilicieServicios.ImpuestosAlmacenes, SilicieTipoOperacion.Consulta, False, String.Empty)
                Dim registro As String = GeneralSilicie.GrabarFichero(dataGrabar)
                Dim idRegistro As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, registro), Guid)

                'Llamamos al servicio
                Dim msgError As String = String.Empty
                Dim respuesta = Nothing

                Try
                    respuesta = aux.ImpuestosAlmacenesConsulta(asientos.UrlServicio, cert, servicio)
                Catch ex As Exception
                    ' Clearing the key ends the paging after a failed call.
                    claveTramoAnterior = Nothing
                    msgError = ex.Message
                    GeneralSilicie.RegistrarErrorEnLogProceso(logResultado, ex.Message)
                    GeneralSilicie.SaveExceptionInfo(ex)
                End Try

                'Guardamos la respuesta
                If Not respuesta Is Nothing Then
                    ' The response is saved under the query service type and linked to the request
                    ' file.
                    dataGrabar = New GeneralSilicie.DataGrabarFichero(respuesta, SilicieServicios.ConsultaImpuestosAlmacenes, SilicieTipoOperacion.Consulta, True, registro)
                    registro = GeneralSilicie.GrabarFichero(dataGrabar)

                    'Si hay más tramos, activamos el siguiente tramo
                    If TypeOf respuesta.Item Is Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.IESM2V1Sal Then
                        claveTramoAnterior = Nothing
                        ' The flag compare is case-insensitive, so "s" also continues the paging.
                        If CType(respuesta.Item, Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.IESM2V1Sal).Cuerpo.Paginacion.ExistenMasRegistros = "S" Then
                            claveTramoAnterior = New Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeClavePaginacion()
                            ' For example, PaginaActual 3 with more records pending makes the next
                            ' request ask for page 4.
                            claveTramoAnterior.Pagina = CType(respuesta.Item, Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.IESM2V1Sal).Cuerpo.Paginacion.PaginaActual + 1
                        End If
                    End If

                    Dim resultado = aux.ConvertirRespuesta(respuesta, GetType(Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.IESM2V1SalType))

                    ' No entry IDs are passed here, because query results are not tied to entries
                    ' that were sent.
                    Dim TratarRespuesta As New DataTratarRespuesta(idRegistro, registro, resultado.Item)
                    Dim resultadoTratarRespuesta = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosAlmacenes.TratarRespuestaConsultaImpuestosAlmacenes, TratarRespuesta)

                    If Not resultadoTratarRespuesta Is Nothing Then
                        If Not resultadoTratarRespuesta.DatosResultado Is Nothing Then
                            ' Rows from each page are appended to the table, which starts as
                            ' Nothing.
                            listaResultado = GeneralSilicie.JoinDatatable(listaResultado, resultadoTratarRespuesta.DatosResultado)
                        End If
                        If Not resultadoTratarRespuesta.Log Is Nothing Then
                            logResultado = GeneralSilicie.JoinLog(logResultado, resultadoTratarRespuesta.Log)
                        End If
                    End If
                End If

            Loop
            ' The result is built even when no page returned rows, in which case listaResultado is
            ' still Nothing.
            Dim resultadoConsulta As New DataConsultaResult(logResultado, listaResultado)
            Return resultadoConsulta
        Else
            Return Nothing
        End If
    End Function


End Class
