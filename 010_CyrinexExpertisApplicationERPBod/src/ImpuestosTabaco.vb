' Sends tobacco-tax accounting entries to the remote service in blocks and queries an
' establishment's entries from it page by page. Both methods get a client certificate from
' SilicieSecurity first and do nothing without one. Each request follows the same steps: the
' prepared data is converted to the service type, saved to a file with a send header, and sent
' with the certificate. The response is then saved to a file and handed to a business task, and
' the logs from each block or page are merged into one result. Option Compare Text makes string
' comparisons here case-insensitive.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Engine

Public Class ImpuestosTabaco


    ''' <summary>
    ''' Returns Nothing if no certificate is available, or if a block comes back empty, because the
    ''' result is only assigned after the loop ends.
    ''' </summary>
    Public Shared Function SuministroAsientoContable(ByVal datosEnvio As DataAsientoEnvio) As logProcess
        Dim oLogProcess As New LogProcess()
        ' Upper bound on how many entry IDs go into one preparation and send cycle.
        Dim iNumeroMaximoRegistros As Integer = GeneralSilicie.NumeroMaximoRegistros()
        Dim i As Integer
        Dim oCertificate As X509Certificate2

        Dim soap As SilicieSecurity = New SilicieSecurity()
        oCertificate = soap.GetCertificateX509_2

        If oCertificate Is Nothing Then
        Else

            ' i is the offset into IDAsientos of the next block. With 250 IDs and blocks of 100, i
            ' goes 0, 100, 200, 250 and the loop stops.
            i = 0
            While i < datosEnvio.IDAsientos.Count
                Dim idSelectedAsientoSv() As Guid
                idSelectedAsientoSv = GeneralSilicie.PrepararBloqueEnvio(datosEnvio.IDAsientos, i, iNumeroMaximoRegistros)

                If idSelectedAsientoSv Is Nothing OrElse idSelectedAsientoSv.Count = 0 Then
                    Exit Function
                End If

                ' The business layer builds the service payloads for just this block, keeping the
                ' caller's operation type and test mode.
                Dim oDatosEnvio As DataSuministroImpuestosTabacoResultSrv = ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosTabacoResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosTabaco, New DataAsientoEnvio(idSelectedAsientoSv, datosEnvio.TipoOperacion, datosEnvio.ModoTest))

                If Not oDatosEnvio Is Nothing AndAlso Not oDatosEnvio.AsientosEnvio Is Nothing Then

                    For Each oSuministroImpuestosTabaco As DataSuministroImpuestosTabacoResult In oDatosEnvio.AsientosEnvio

                        If Not oSuministroImpuestosTabaco.Log Is Nothing Then
                            ' Preparation messages are kept even when the item has no entries to
                            ' send.
                            oLogProcess = GeneralSilicie.JoinLog(oLogProcess, oSuministroImpuestosTabaco.Log)
                        End If
                        ' Items with no entry lines are skipped, so no file, header or call is
                        ' made for them.
                        If Not oSuministroImpuestosTabaco.Asientos Is Nothing AndAlso oSuministroImpuestosTabaco.Asientos.Cuerpo.Count <> 0 Then
                            Dim oControladorImpuestosTabacoSuministro As New Cyrinex.Expertis.Application.ERP.BodegaSilicie.ControladorServicio.ImpuestosTabaco
                            Dim oServicio As Object = oControladorImpuestosTabacoSuministro.ConvertirImpuestosTabacoSuministro(oSuministroImpuestosTabaco.Asientos)
                            Dim oData As New GeneralSilicie.DataGrabarFichero(oSuministroImpuestosTabaco.Asientos, SilicieServicios.ImpuestosTabaco, SilicieTipoOperacion.Envio)
                            Dim nombreFicheroEnvio As String = GeneralSilicie.GrabarFichero(oData)
                            ' The request file and send header are saved before the call, so a
                            ' failed call still has a header to record its error against.
                            Dim idCabeceraEnvio As Guid = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Envio, nombreFicheroEnvio)
                            Dim bError As Boolean = False
                            Dim sMensajeError As String = String.Empty
                            Dim oRespuestaServicio As Object = Nothing

                            Try
                                ' A failure here does not stop the loop. The exception text is
                                ' logged, and the remaining items and blocks are still sent.
                                oRespuestaServicio = oControladorImpuestosTabacoSuministro.ImpuestosTabacoSuministro(oDatosEnvio.UrlServicio, oCertificate, oServicio)
                            Catch ex As Exception
                                bError = True
                                sMensajeError = ex.Message
                                ' Grabamos el error del mensaje
                                GeneralSilicie.RegistrarErrorEnLogProceso(oLogProcess, ex.Message)
                                GeneralSilicie.SaveExceptionInfo(ex)
                            End Try

                            If bError Then
                                ' The error is recorded against the header and the entry IDs of
                                ' this item only.
                                Dim dataRespuesta As New DataGrabarRespuestaErroneaEnvio(idCabeceraEnvio, oSuministroImpuestosTabaco.IdAsientos, sMensajeError)
                                ExpertisApp.ExecuteTask(Of DataGrabarRespuestaErroneaEnvio)(AddressOf BdgSilicieControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataRespuesta)
                            End If
                            If Not oRespuestaServicio Is Nothing Then

                                ' The response file is saved with a link to the request file name,
                                ' so the two files can be matched.
                                oData = New GeneralSilicie.DataGrabarFichero(oRespuestaServicio, SilicieServicios.ImpuestosTabaco, SilicieTipoOperacion.Envio, True, nombreFicheroEnvio)
                                Dim nombreFicherorRespuesta As String = GeneralSilicie.GrabarFichero(oData)

                                Dim oRespuesta As Object = oControladorImpuestosTabacoSuministro.ConvertirRespuesta(oRespuestaServicio, GetType(ImpuestosTabacoSuministro.IEST1V1SalType))
                                ' Item is read late-bound from the converted response and passed
                                ' with the entry IDs so the task can update those entries.
                                Dim oComunciacion As New DataTratarRespuesta(idCabeceraEnvio, nombreFicherorRespuesta, oRespuesta.Item, oSuministroImpuestosTabaco.IdAsientos)

                                Dim oLogRespuesta As logProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, logProcess)(AddressOf BdgSilicieSuministroImpuestosTabaco.TratarRespuestaSuministroImpuestosTabaco, oComunciacion)

                                oLogProcess = GeneralSilicie.JoinLog(oLogProcess, oLogRespuesta)
                            End If
                        End If

                    Next
                End If
                ' Advancing by the real block size stays correct when a block is smaller than the
                ' maximum.
                i += idSelectedAsientoSv.Count
            End While
            SuministroAsientoContable = oLogProcess
        End If

    End Function


    ''' <summary>
    ''' Queries one establishment's entries page by page and merges the returned rows and logs.
    ''' Returns Nothing when data, the NIF or SYNOLOR, or a certificate is missing.
    ''' </summary>
    Public Shared Function ConsultaAsientoContable(ByVal data As DataConsultaAsientos) As DataConsultaResult
        ' Stays Nothing until a page returns rows, so the result can have a log but no table.
        Dim datosConsulta As DataTable = Nothing
        Dim oLogProcess As New LogProcess()
        Dim nombreFicherorRespuesta As String = ""

        If data Is Nothing Then
            Exit Function
        End If

        If Length(data.Nifees) = 0 OrElse Length(data.Caees) = 0 Then
            Call ExpertisApp.GenerateMessage("Debe indicar el NIF y el SYNOLOR del establecimiento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If


        Dim iNumeroMaximoRegistros As Integer = GeneralSilicie.NumeroMaximoRegistros()
        Dim oCertificate As X509Certificate2
        Dim soap As SilicieSecurity = New SilicieSecurity()

        oCertificate = soap.GetCertificateX509_2

        If oCertificate Is Nothing Then
            Exit Function
        End If

        ' Forces at least one request even though there is no continuation key yet.
        Dim firstTime As Boolean = True
        Dim claveContinuacion As ImpuestosTabacoConsulta.CuerpoConsultaTyPeClavePaginacion = Nothing
        Dim oDatosEnvio As DataConsultaImpuestosTabacoResultSrv
        ' The query is prepared only once. Later pages reuse the same DatosConsulta and change
        ' only its pagination key.
        oDatosEnvio = ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosTabacoResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosTabaco, data)

        While firstTime OrElse Not claveContinuacion Is Nothing
            ' A new controller is created for each page. Request and response files and a send
            ' header are saved for every page.
            Dim oControladorImpuestosTabacoConsulta As New Cyrinex.Expertis.Application.ERP.BodegaSilicie.ControladorServicio.ImpuestosTabaco
            firstTime = False

            If Not claveContinuacion Is Nothing Then
                '  Recuperar los siguientes registros
                oDatosEnvio.DatosConsulta.Cuerpo.ClavePaginacion = claveContinuacion
            End If
            Dim oServicio As Object = oControladorImpuestosTabacoConsulta.ConvertirImpuestosTabacoConsulta(oDatosEnvio.DatosConsulta)

            Dim oData As New GeneralSilicie.DataGrabarFichero(oDatosEnvio.DatosConsulta, SilicieServicios.ImpuestosTabaco, SilicieTipoOperacion.Consulta)
            Dim nombreFicheroEnvio As String = GeneralSilicie.GrabarFichero(oData)
            Dim idCabeceraEnvio As Guid = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, nombreFicheroEnvio)
            Dim sMensajeError As String = String.Empty
            Dim oRespuestaServicio As Object = Nothing

            Try
                oRespuestaServicio = oControladorImpuestosTabacoConsulta.ImpuestosTabacoConsulta(oDatosEnvio.UrlServicio, oCertificate, oServicio)
            Catch ex As Exception
                ' Clearing the key ends the loop after a failed call, and the rows gathered so far
                ' are still returned.
                claveContinuacion = Nothing
                sMensajeError = ex.Message
                ' Grabamos el error del mensaje
                GeneralSilicie.RegistrarErrorEnLogProceso(oLogProcess, ex.Message)
                GeneralSilicie.SaveExceptionInfo(ex)
            End Try


            If Not oRespuestaServicio Is Nothing Then

                ' Unlike the send path, the response file is saved under SilicieServicios.Vacio.
                oData = New GeneralSilicie.DataGrabarFichero(oRespuestaServicio, SilicieServicios.Vacio, SilicieTipoOperacion.Consulta, True, nombreFicheroEnvio)
                nombreFicherorRespuesta = GeneralSilicie.GrabarFichero(oData)

                If TypeOf (oRespuestaServicio.Item()) Is ImpuestosTabacoConsulta.IEST2V1Sal Then
                    ' The key is reset here, so paging goes on only while the response flags more
                    ' records. Because of Option Compare Text, "s" matches as well as "S". With
                    ' PaginaActual 3 and more records flagged, the next request asks for page 4.
                    claveContinuacion = Nothing
                    ' Hay mas datos que procesar
                    If CType(oRespuestaServicio.Item, ImpuestosTabacoConsulta.IEST2V1Sal).Cuerpo.Paginacion.ExistenMasRegistros = "S" Then
                        claveContinuacion = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeClavePaginacion
                        claveContinuacion.Pagina = CType(oRespuestaServicio.Item, ImpuestosTabacoConsulta.IEST2V1Sal).Cuerpo.Paginacion.PaginaActual + 1
                    End If
                End If

                Dim oRespuesta As Object = oControladorImpuestosTabacoConsulta.ConvertirRespuesta(oRespuestaServicio, GetType(ImpuestosTabacoConsulta.IEST2V1SalType))
                ' No entry IDs are passed, because a query only reads data.
                Dim oComunciacion As New DataTratarRespuesta(idCabeceraEnvio, nombreFicherorRespuesta, oRespuesta.Item)

                Dim oLogRespuesta As DataConsultaResult = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosTabaco.TratarRespuestaConsultaImpuestosTabaco, oComunciacion)

                If Not oLogRespuesta Is Nothing Then
                    If Not oLogRespuesta.DatosResultado Is Nothing Then
                        ' Rows from each page are appended to the running table.
                        datosConsulta = GeneralSilicie.JoinDatatable(datosConsulta, oLogRespuesta.DatosResultado)
                    End If
                    If Not oLogRespuesta.Log Is Nothing Then
                        oLogProcess = GeneralSilicie.JoinLog(oLogProcess, oLogRespuesta.Log)
                    End If
                End If
            End If

        End While

        ' Built even when no page succeeded, in which case it holds only the error log.
        ConsultaAsientoContable = New DataConsultaResult(oLogProcess, datosConsulta)
    End Function


End Class
