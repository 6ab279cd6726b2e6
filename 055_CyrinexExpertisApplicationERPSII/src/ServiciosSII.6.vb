' Queries and cancels investment-goods invoice records through the SII web service, using the same
' sequence in both methods: load the X.509 certificate, serialize the request, save it as a sent
' file, write a SIIControlEnvio trace row, call the service, save the response file and hand it to
' a response handler. ConsultaBienesInversion repeats the query while the service reports more
' pages and merges each page's rows into one table. BajasBienesInversion splits the incoming IDs
' into blocks and sends one cancellation per block. Both methods gather messages and errors into a
' single LogProcess through JoinLog. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.Windows.Forms

Imports System.Xml.Serialization
Imports System.Xml.Xsl
Imports Cyrinex.Expertis.Business.SII.SIITypes
Imports Cyrinex.Expertis.Business.SII

Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Business.SII.SII_ERP_BF.ObtenerFicherosPdf
Imports Cyrinex.Expertis.Business.SII.SII_ERP_BF.ConversionCampos
Imports System.Security.Cryptography.X509Certificates
Imports System.Net

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.CalculatedFieldsProcess
Imports Cyrinex.Expertis.Engine.BE.DataManipulationProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.SIIControlEnvio
Imports Cyrinex.Expertis.Business.SII.SIIControlEnvioLinea
Imports Cyrinex.Expertis.Business.SII.ReglamentoViaje
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.HelpProgramming.Common
Imports Cyrinex.Expertis.Business.SII.BienesInversion

Imports Cyrinex.Expertis.Engine.BE.CommonConsts
Imports Cyrinex.Expertis.Engine.BE.CommonFields
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DDBB

Partial Public Class ServiciosSII

#Region " Consulta registros de Facturas recibidas y de Facturas recibidas por Bienes de Inversión "

#Region " Consulta Bienes de Inversión "
    ''' <summary>
    ''' Returns Nothing when datEnv is Nothing, when Ejercicio or Periodo is empty (after a message
    ''' to the user), or when no certificate is found. Otherwise it returns a result whose dt holds
    ''' the rows of every page received and whose Log holds the merged messages. dt stays Nothing
    ''' when nothing was received.
    ''' </summary>
    Public Function ConsultaBienesInversion(ByVal datEnv As DataConsultaSII, ByVal dtListasCodigos As DataTable) As DataConsultaSIIResult
        If datEnv Is Nothing Then
            Return Nothing
        End If

        ' Both the fiscal year and the period are required, so an empty value in either one stops
        ' the query before any service call.
        If Length(datEnv.Ejercicio) = 0 OrElse _
            Length(datEnv.Periodo) = 0 Then

            ExpertisApp.GenerateMessage("Debe indicar el Ejercicio y Período a consultar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If

        ' Starts as Nothing. The catch block creates a LogProcess on demand before it appends an
        ' error.
        Dim logMensaje As LogProcess

        '  Controla el número máximo de registros a tratar en cada consulta del servicio 
        Dim controlMaxRecs As Integer = (New SIIParametro).SIINumMaxRegistros

        ' Recuperamos el certificado X.509
        Dim controlSecurity As SIISecurity = New SIISecurity
        ' When no certificate is available, Exit Function returns Nothing without sending anything
        ' and without showing a message.
        Dim certificado As X509Certificate2 = controlSecurity.GetCertificateX509_2()

        '  Si no se detecta el certificado, salimos del proceso
        If certificado Is Nothing Then
            Exit Function
        End If

        ' memFTotal accumulates the rows of all pages. clavePaginacionNueva carries the key for
        ' the next page between loop passes.
        Dim memFTotal As DataTable = Nothing
        Dim clavePaginacionNueva As ClavePaginacionBienType = Nothing

        ' Consulta de facturas 
        ' ---------------------------------------------------------------------------------------
        Dim nexPaginacion As Boolean = True

        '  Convertir el objeto de entrada DataConsultaSII -> 
        '  DataConsultaBienesInversion
        Dim dataConsulta As DataConsultaBienesInversionResult = ExpertisApp.ExecuteTask(Of DataConsultaSII, DataConsultaBienesInversionResult) _
          (AddressOf SIIControlEnvio.PrepararMensajeConsultaBienesInversion, datEnv)
        ' Messages from preparing the query are kept even when the preparation produced no
        ' invoices to query.
        If dataConsulta IsNot Nothing AndAlso dataConsulta.Log IsNot Nothing Then
            logMensaje = JoinLog(logMensaje, dataConsulta.Log)
        End If

        ' Without a prepared query block nothing is sent, and the method returns an empty result
        ' that carries only the log.
        If dataConsulta IsNot Nothing AndAlso dataConsulta.FrasInversion IsNot Nothing Then

            '  Si hay más de X registros, habrá que mandar varias consultas, 
            '  mientras el servicio devuelva una clave de paginación
            While nexPaginacion OrElse Not clavePaginacionNueva Is Nothing

                '  Filtro de consulta
                If Not clavePaginacionNueva Is Nothing Then
                    ' The stored key becomes the filter's pagination key and is then cleared. The
                    ' loop therefore continues only if the next response supplies a fresh key.
                    ' Example: page 1 is sent with nexPaginacion True, which is then set False;
                    ' the response is marked paged, so a key is built and the loop runs again;
                    ' page 2 comes back unpaged, no key is set, and the loop ends.
                    dataConsulta.FrasInversion.FiltroConsulta.ClavePaginacion = clavePaginacionNueva
                    clavePaginacionNueva = Nothing
                End If
                ' Si no hay clave, posiblemente solo hay que mandar una consulta
                nexPaginacion = False

                ' Convertimos el objeto de negocio DataConsultaBienesInversion -> BindingData
                Dim serialization As New ControladorServicio.BienesInversion
                ' The same ControladorServicio.BienesInversion instance serializes the request,
                ' sends it and converts the response.
                Dim datosSerializados = serialization.ConvertirConsultaBienes(dataConsulta.FrasInversion)

                ' Generamos el fichero 'enviado' a partir  de los datos serializados
                Dim resultadoFichero As DataGrabarFicheroResult = GrabarFichero(New DataGrabarFichero(datosSerializados, enumSIIServicios.BienesInversion, enumSIITipoOperacion.Consulta, False, ""))

                ' Establecemos el traza de la realización del servicio
                Dim identificadorTraza As Guid = Guid.NewGuid()
                ' Each request gets its own trace row with a fresh GUID. That same
                ' identificadorTraza is passed to the response handling, which ties the results to
                ' this send.
                Dim envioControl As New SIIControlEnvio
                Dim dt As DataTable = envioControl.AddNew
                Dim tradRow As DataRow = dt.NewRow
                tradRow("IDSIIControlEnvio") = identificadorTraza
                tradRow("FechaEnvio") = DateAndTime.Now
                tradRow("TipoOperacion") = enumSIITipoOperacion.Consulta
                tradRow("FicheroEnviado") = resultadoFichero.RutaFicheroProcesado
                dt.Rows.Add(tradRow)
                Dim ocurrioErrorEnvio As Boolean = False
                ' This sets the certificate validation callback on ServicePointManager, which is a
                ' process-wide setting. It is assigned again before every request.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                Dim consultaRespuesta As Object = Nothing
                ' If the call throws, consultaRespuesta stays Nothing and the response block below
                ' is skipped. The key was already cleared, so the loop then ends.
                Try
                    '  Enviamos la petición de consulta sobre los datos submimistrados
                    consultaRespuesta = serialization.ConsultaLRBienesInversion(dataConsulta.UrlServicio, certificado, datosSerializados)
                Catch excServicio As Exception
                    Dim errorMensaje As New ClassErrors
                    errorMensaje.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine

                    errorMensaje.MessageError &= excServicio.Message

                    If (logMensaje Is Nothing) Then
                        logMensaje = New LogProcess
                    End If
                    ' Grows the Errors array by one slot and stores the new error in it. For
                    ' example, an array holding 2 errors is resized to 3 elements and the new
                    ' error goes at index 2.
                    ReDim Preserve logMensaje.Errors(logMensaje.Errors.Count)
                    logMensaje.Errors(logMensaje.Errors.Count - 1) = errorMensaje

                    GenerateLog(GetExceptionMessage(excServicio))
                    GenerateLog(GetExceptionProperties(excServicio))
                    If (dt.Rows.Count > 0) Then
                        ' Only the row added above is in dt. The error text is cut to
                        ' LENG_MAX_ERROR characters before it is stored in the trace row.
                        dt.Rows(0).Item("DescripcionError") = Left(errorMensaje.MessageError, LENG_MAX_ERROR)
                    End If

                    ocurrioErrorEnvio = True
                Finally
                    ' Runs in Finally, so the trace row is saved for both successful and failed
                    ' calls.
                    If (dt.Rows.Count > 0) Then
                        envioControl.Update(dt)
                    End If
                End Try

                ' Grabamos un fichero con la respuesta recibido
                If Not consultaRespuesta Is Nothing Then
                    ' The sent file's path is passed with the response, which links the response
                    ' file to the request file.
                    Dim resultadoFicheroRespuesta As DataGrabarFicheroResult = GrabarFichero(New DataGrabarFichero(consultaRespuesta, _
                                                                                                             enumSIIServicios.BienesInversion, _
                                                                                                             enumSIITipoOperacion.Consulta, _
                                                                                                             True, _
                                                                                                             resultadoFichero.RutaFicheroProcesado))

                    ' Si la respuesta está paginada, la clave de la siguiente consulta es el último registro recibido
                    If consultaRespuesta.IndicadorPaginacion = Cyrinex.Expertis.Business.SII.BienesInversion.IndicadorPaginacionType.S Then
                        ' When the response is marked paged (S), the last returned record supplies
                        ' the emitter name, the emitter identifier, the invoice number and the
                        ' issue date for the next query's key. Because consultaRespuesta is
                        ' declared As Object, these members are resolved at run time.
                        Dim ultimoRegistro As RegistroRespuestaConsultaBienesType = consultaRespuesta.RegistroRespuestaConsultaLRBienesInversion(consultaRespuesta.RegistroRespuestaConsultaLRBienesInversion.Length - 1)
                        clavePaginacionNueva = New ClavePaginacionBienType
                        clavePaginacionNueva.IDEmisorFactura = New ClavePaginacionBienTypeIDEmisorFactura
                        clavePaginacionNueva.IDEmisorFactura.NombreRazon = ultimoRegistro.IDFactura.IDEmisorFactura.NombreRazon
                        clavePaginacionNueva.IDEmisorFactura.Item = ultimoRegistro.IDFactura.IDEmisorFactura.Item
                        clavePaginacionNueva.NumSerieFacturaEmisor = ultimoRegistro.IDFactura.NumSerieFacturaEmisor
                        clavePaginacionNueva.FechaExpedicionFacturaEmisor = ultimoRegistro.IDFactura.FechaExpedicionFacturaEmisor
                    End If

                    ' The raw response object is converted using the
                    ' RespuestaConsultaLRBienesInversionType type before it is handed to the page
                    ' handler.
                    Dim consultaSerializada = serialization.ConvertirRespuesta(consultaRespuesta, GetType(RespuestaConsultaLRBienesInversionType))

                    Dim datosRespuesta As New ConsultaBienesInversion.DataTratarRespuestaConsultaBInversion(identificadorTraza, _
                                                                                                          resultadoFicheroRespuesta.RutaFicheroProcesado, _
                                                                                                          consultaSerializada)
                    ' The page handler turns this page into a DataTable, using dtListasCodigos and
                    ' the trace identifier.
                    Dim consultaResultado As ConsultaBienesInversion.DataTratarRespuestaConsultaBInversionResult = New ConsultaBienesInversion().TratarRespuestaConsultaBInversion(datosRespuesta, dtListasCodigos)

                    ' The first page that yields a table is copied, which sets the column layout.
                    ' Later pages are appended row by row. Example: 10 rows on page 1 and 5 rows
                    ' on page 2 give memFTotal 15 rows.
                    If memFTotal Is Nothing AndAlso Not (consultaResultado Is Nothing) Then
                        If consultaResultado.dt IsNot Nothing Then
                            memFTotal = consultaResultado.dt.Copy()
                        End If
                    ElseIf consultaResultado IsNot Nothing AndAlso consultaResultado.dt IsNot Nothing Then

                        Dim rowConsulta As DataRow
                        For Each rowConsulta In consultaResultado.dt.Rows
                            ' ItemArray values are added by position, so every page's table must
                            ' keep the same column order as the first one.
                            memFTotal.Rows.Add(rowConsulta.ItemArray)
                        Next

                    End If

                End If

            End While

        End If

        ' A result object is built even when no page produced rows, so the caller may receive a
        ' Nothing dt together with a log.
        Dim resultadoDevolver As New DataConsultaSIIResult

        resultadoDevolver.dt = memFTotal
        resultadoDevolver.Log = logMensaje

        Return resultadoDevolver
    End Function
#End Region


    ''' <summary>
    ''' Sends cancellations of investment-goods records for the given IDs in blocks of at most the
    ''' configured maximum, and returns the merged log. It returns Nothing when no certificate is
    ''' found.
    ''' </summary>
    Public Function BajasBienesInversion(ByVal IDs() As String) As LogProcess
        '  Controla el número máximo de registros a tratar en cada consulta del servicio 
        Dim controlMaxRecs As Integer = (New SIIParametro).SIINumMaxRegistros
        ' Starts as Nothing. It is filled by JoinLog, or created in the catch block when a send
        ' fails.
        Dim logMensaje As LogProcess

        ' Recuperamos el certificado X.509
        Dim controlSecurity As SIISecurity = New SIISecurity
        ' Without a certificate the method exits at once, and no block is processed.
        Dim certificado As X509Certificate2 = controlSecurity.GetCertificateX509_2()

        '  Si no se detecta el certificado, salimos del proceso
        If certificado Is Nothing Then
            Exit Function
        End If

        ' Declarar el numero minimo de elementos a tratar
        Dim numeroMinimoPorIteracion As Integer = 0

        ' Recorremos las entradas y tratamos cada bloque variable
        While numeroMinimoPorIteracion < IDs.Count

            '  Preparamos un array de argumentos de entrada, con el desplazamiento del array de entrada
            '  en la próxima iteracion y con un rango de elementos que puede ir incremental
            '  Por ultimo, estalmece que el rango de elementos a tratar sea el menor del número
            '  minimo de ajuste y el número máximo de registros devueltos
            Dim arrayConsulta As String() = _
                PrepararBloqueEnvioString(IDs, _
                                numeroMinimoPorIteracion, _
                                controlMaxRecs)
            ' An empty or missing block ends the method.
            If arrayConsulta Is Nothing OrElse arrayConsulta.Count = 0 Then Exit Function

            ' The block of IDs is wrapped in the input object that the preparation task expects.
            Dim dataBajas As New DataBajaBienesInversion(arrayConsulta)

            ' Convertir el objeto de entrada DataBajaBienesInversion -> 
            ' DataBajaBienesInversionResult
            Dim dataBajaBienes As DataBajaBienesInversionResult = ExpertisApp.ExecuteTask(Of DataBajaBienesInversion, DataBajaBienesInversionResult) _
              (AddressOf SIIControlEnvio.PrepararMensajeBajasBienesInversion, dataBajas)
            ' Preparation messages are merged for every block, whether or not that block is then
            ' sent.
            If dataBajaBienes IsNot Nothing AndAlso dataBajaBienes.Log IsNot Nothing Then
                logMensaje = JoinLog(logMensaje, dataBajaBienes.Log)
            End If

            ' When preparation yields no cancellation records, nothing is sent. The offset still
            ' advances below, so the loop moves past that block.
            If dataBajaBienes IsNot Nothing AndAlso dataBajaBienes.RegsBajas IsNot Nothing Then
                ' Convertimos el objeto de negocio DataBajaBienesInversion -> BindingData
                Dim seriBajas As New ControladorServicio.BienesInversion
                ' The prepared cancellation records are serialized into the request sent to the
                ' service.
                Dim bajasSerializadas = seriBajas.ConvertirAnulacionBienes(dataBajaBienes.RegsBajas)

                ' Generamos el fichero 'enviado' a partir  de los datos serializados
                Dim resultadoFichero As DataGrabarFicheroResult = GrabarFichero(New DataGrabarFichero(bajasSerializadas, enumSIIServicios.BienesInversion, enumSIITipoOperacion.Anulacion, False, ""))

                ' Establecemos el traza de la realización del servicio
                Dim identificadorTraza As Guid = Guid.NewGuid()
                ' The trace row is recorded as an Anulacion operation and carries the path of the
                ' sent file.
                Dim envioControl As New SIIControlEnvio
                Dim dt As DataTable = envioControl.AddNew
                Dim tradRow As DataRow = dt.NewRow
                tradRow("IDSIIControlEnvio") = identificadorTraza
                tradRow("FechaEnvio") = DateAndTime.Now
                tradRow("TipoOperacion") = enumSIITipoOperacion.Anulacion
                tradRow("FicheroEnviado") = resultadoFichero.RutaFicheroProcesado
                dt.Rows.Add(tradRow)
                Dim ocurrioErrorEnvio As Boolean = False
                ' This is the same process-wide validation callback used by the query.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                Dim consultaRespuesta As Object = Nothing
                Try
                    '  Enviamos la petición de anulación sobre los datos submimistrados
                    consultaRespuesta = seriBajas.AnulacionLRBienesInversion(dataBajaBienes.UrlServicio, certificado, bajasSerializadas)
                Catch excServicio As Exception
                    Dim errorMensaje As New ClassErrors
                    errorMensaje.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbNewLine

                    errorMensaje.MessageError &= excServicio.Message

                    If (logMensaje Is Nothing) Then
                        logMensaje = New LogProcess
                    End If
                    ReDim Preserve logMensaje.Errors(logMensaje.Errors.Count)
                    logMensaje.Errors(logMensaje.Errors.Count - 1) = errorMensaje

                    GenerateLog(GetExceptionMessage(excServicio))
                    GenerateLog(GetExceptionProperties(excServicio))
                    If (dt.Rows.Count > 0) Then
                        dt.Rows(0).Item("DescripcionError") = Left(errorMensaje.MessageError, LENG_MAX_ERROR)
                    End If

                    ocurrioErrorEnvio = True
                Finally
                    If (dt.Rows.Count > 0) Then
                        envioControl.Update(dt)
                    End If

                    ' This runs after the trace row has been saved. On a failed send, the block's
                    ' RegsExpertis lines are recorded as erroneous under the same
                    ' identificadorTraza.
                    If (ocurrioErrorEnvio) Then
                        '  Grabar las líneas a erroneas
                        Dim dataGrabar As New DataGrabarRespuestaErroneaEnvio(identificadorTraza, dataBajaBienes.RegsExpertis, enumSIIServicios.BienesInversion)
                        ExpertisApp.ExecuteTask(Of DataGrabarRespuestaErroneaEnvio) _
                                (AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataGrabar)
                    End If
                End Try

                ' Grabamos un fichero con la respuesta recibido
                If Not consultaRespuesta Is Nothing Then
                    ' As in the query, the response file is linked to the sent file's path.
                    Dim resultadoFicheroRespuesta As DataGrabarFicheroResult = GrabarFichero(New DataGrabarFichero(consultaRespuesta, _
                                                                                                             enumSIIServicios.BienesInversion, _
                                                                                                             enumSIITipoOperacion.Anulacion, _
                                                                                                             True, _
                                                                                                             resultadoFichero.RutaFicheroProcesado))
                    ' The response is converted using the RespuestaLRBajaBienesInversionType type.
                    Dim bajasSerializada = seriBajas.ConvertirRespuesta(consultaRespuesta, GetType(RespuestaLRBajaBienesInversionType))
                    Dim dataBajasRespuesta As New DataTratarRespuestaBajaBienesInversion(identificadorTraza, _
                                                                               resultadoFicheroRespuesta.RutaFicheroProcesado, _
                                                                                bajasSerializada, _
                                                                                dataBajaBienes.RegsExpertis)

                    ' The response handler matches the service's answer against the block's
                    ' RegsExpertis records, and its log is merged into the running log.
                    Dim bajasConfirmadas As LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuestaBajaBienesInversion, LogProcess) _
                             (AddressOf SIIControlEnvio.TratarMensajeBajasBienesInversion, dataBajasRespuesta)
                    logMensaje = JoinLog(logMensaje, bajasConfirmadas)

                End If
            End If


            ' The offset advances by the size of the block just handled. For example, if every
            ' block holds 100 IDs, 250 IDs give offsets 0, 100 and 200, and the loop stops at 250.
            numeroMinimoPorIteracion += arrayConsulta.Count
        End While

        ' Returns the log merged across all blocks.
        Return logMensaje
    End Function

#End Region

End Class
