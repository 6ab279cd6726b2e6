' Sends issued invoices to the tax agency's SII web service in batches and queries the invoices
' already registered there, keeping a local text log of service failures. Both public functions
' follow the same path: a business task prepares the message, a form controller converts it, a
' file of the sent message is saved, a control-send row is written, the web service is called with
' the X509 certificate, and the response is saved and passed to a business task. Each batch or
' page gets its own control row keyed by a new GUID, which links the sent file, any error text and
' the processed response.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.General
Imports System.Security.Cryptography.X509Certificates
Imports System.Net
Imports Formularios = Cyrinex.Expertis.Application.ERP.SII.ControladorServicio

Partial Public Class ServiciosSII
    ''' <summary>
    ''' Full path of the current log file, cached across calls to GenerateLog and recomputed there
    ''' through GenerateLogFile.
    ''' </summary>
    Private cnLogFileFullName As String

#Region "Log"


    ''' <summary>
    ''' Used both as the log subfolder name and as the suffix of each daily log file name.
    ''' </summary>
    Private Const cnEXEC_NAME As String = "InfoSII"


    ''' <summary>
    ''' Builds the path BaseDirectory\Logs\InfoSII\yyyyMMdd_InfoSII.log and creates the folder if it
    ''' is missing. Month 3 and day 9 format as "03" and "09", so the date part always has eight
    ''' digits.
    ''' </summary>
    Private Function GenerateLogFile() As String
        Dim strFileName As String
        Dim Directorio As String = System.AppDomain.CurrentDomain.BaseDirectory

        ' The application base directory may or may not end with a separator, so one is added
        ' before the Logs folder is appended.
        If Not Directorio.EndsWith("\") Then
            Directorio = Directorio & "\"
        End If

        Directorio = Directorio & "Logs\" & cnEXEC_NAME

        If Not System.IO.Directory.Exists(Directorio) Then
            System.IO.Directory.CreateDirectory(Directorio)
        End If

        ' Ensures a separator between the folder and the file name, because the return joins them
        ' with plain concatenation.
        If Not Directorio.EndsWith("\") Then
            Directorio = Directorio & "\"
        End If

        strFileName = Format(Date.Today.Year, "0000") & Format(Date.Today.Month, "00") & Format(Date.Today.Day, "00") & "_" & cnEXEC_NAME & ".log"

        Return (Directorio + strFileName)

    End Function

    ''' <summary>
    ''' Appends one timestamped line to today's log. Any exception while writing is caught and
    ''' ignored, so a logging failure never interrupts the send or query that called it.
    ''' </summary>
    Private Sub GenerateLog(ByVal strMessage As String)
        Dim swLogMsg As System.IO.StreamWriter
        If Not (String.IsNullOrEmpty(cnLogFileFullName) AndAlso System.IO.File.Exists(cnLogFileFullName)) Then
            cnLogFileFullName = GenerateLogFile()
        End If
        Try
            ' Only the file dated exactly one day before today is deleted on each write. Files
            ' older than that are left in place.
            Dim strFichero As String = IO.Path.Combine(IO.Path.GetDirectoryName(cnLogFileFullName), Format(Today.Date.AddDays(-1), "yyyyMMdd") & "_" & cnEXEC_NAME & ".log")
            If IO.File.Exists(strFichero) Then
                IO.File.Delete(strFichero)
            End If
            ' Opened in append mode and closed after each line, so concurrent reads see complete
            ' lines. With ASCII encoding, characters such as accented letters are written as '?'.
            swLogMsg = New System.IO.StreamWriter(cnLogFileFullName, True, System.Text.Encoding.ASCII)

            If Not IsNothing(swLogMsg) Then
                strMessage = Date.Now & ">    " & strMessage
                swLogMsg.WriteLine(strMessage)
                swLogMsg.Close()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Flattens an exception chain recursively. Each level adds its message and stack trace, and
    ''' the innermost level also adds its type name. For example, an outer error wrapping one inner
    ''' error gives: outer message, outer stack, inner message, inner stack, inner type.
    ''' </summary>
    Private Function GetExceptionMessage(ByVal ex As Exception) As String
        If ex.InnerException Is Nothing Then
            Return ex.Message & Environment.NewLine & ex.StackTrace & Environment.NewLine & ex.GetType.ToString()
        Else
            If ex.InnerException Is Nothing Then
                Return ex.InnerException.Message
            Else
                Return ex.Message & Environment.NewLine & ex.StackTrace & Environment.NewLine & GetExceptionMessage(ex.InnerException)
            End If
        End If
    End Function

    ''' <summary>
    ''' Lists every property that TypeDescriptor exposes on the exception as "- Name = value" lines.
    ''' The function has no declared type, so it returns Object. A property value of Nothing
    ''' concatenates as an empty string.
    ''' </summary>
    Private Function GetExceptionProperties(ByVal ex As Exception)
        Dim strRes As String = String.Empty
        For Each ptire As System.ComponentModel.PropertyDescriptor In System.ComponentModel.TypeDescriptor.GetProperties(ex)
            strRes &= "- " & ptire.Name & " = " & ptire.GetValue(ex) & Environment.NewLine
        Next
        Return strRes
    End Function

#End Region

    ''' <summary>
    ''' Sends the given invoice IDs in blocks no larger than the configured maximum. It merges the
    ''' logs from preparation, send errors and response handling into one LogProcess. When no
    ''' certificate is available, it returns Nothing without sending anything.
    ''' </summary>
    Public Function SuministroFacturasEmitidas(ByVal TipoOperacion As enumSIITipoOperacion, ByVal IDFacturas() As Integer) As LogProcess
        Dim Log As LogProcess
        Dim Inicio As Integer
        Dim NumMaxRegistros As Integer = New SIIParametro().SIINumMaxRegistros()
        Dim Certificado As X509Certificate2 = New SIISecurity().GetCertificateX509_2()
        If Certificado Is Nothing Then Exit Function

        ' Inicio starts at 0 and moves forward by the real size of each block. For example, blocks
        ' of 100, 100 and 50 for 250 IDs leave Inicio at 250 and end the loop.
        While Inicio < IDFacturas.Count
            Dim Bloque() As Integer = General.PrepararBloqueEnvio(IDFacturas, Inicio, NumMaxRegistros)
            ' An empty or missing block ends the whole call at once, so any remaining IDs are not
            ' sent.
            If Bloque Is Nothing OrElse Bloque.Count = 0 Then Exit Function

            Dim datSuministro As New DataSuministroFacturas(TipoOperacion, Bloque)
            ' The business task builds the SII message for this block. It also returns the service
            ' URL and FrasExpertis, which are used later to tie response lines back to local
            ' invoices.
            Dim Resultado As DataSuministroFacturasEmitidasResult = ExpertisApp.ExecuteTask(Of DataSuministroFacturas, DataSuministroFacturasEmitidasResult)(AddressOf SIIControlEnvio.PrepararMensajeFacturasEmitidas, datSuministro)
            If Not Resultado Is Nothing AndAlso Not Resultado.Log Is Nothing Then Log = General.JoinLog(Log, Resultado.Log)

            If Not Resultado Is Nothing AndAlso Not Resultado.FrasEmitidas Is Nothing Then
                Dim Controlador As New Formularios.FacturasEmitidas
                ' The sent message is saved to file before the call, and the control row stores
                ' that path in FicheroEnviado.
                Dim Mensaje As Object = Controlador.ConvertirSuministroFE(Resultado.FrasEmitidas)
                Dim datFichero As New General.DataGrabarFichero(Mensaje, enumSIIServicios.FacturasEmitidas, TipoOperacion, False, "")
                Dim Fichero As General.DataGrabarFicheroResult = General.GrabarFichero(datFichero)

                Dim IDControlEnvio As Guid = Guid.NewGuid
                Dim ControlEnvio As New SIIControlEnvio
                Dim dtControlEnvio As DataTable = ControlEnvio.AddNew()
                Dim drControlEnvio As DataRow = dtControlEnvio.NewRow
                drControlEnvio("IDSIIControlEnvio") = IDControlEnvio
                drControlEnvio("FechaEnvio") = Now
                drControlEnvio("TipoOperacion") = TipoOperacion
                drControlEnvio("FicheroEnviado") = Fichero.RutaFicheroProcesado
                dtControlEnvio.Rows.Add(drControlEnvio)

                Dim ErrorEnvio As Boolean = False
                Dim Respuesta As Object = Nothing
                ' ServicePointManager is process-wide, so this callback applies to every HTTPS
                ' connection made afterwards, not only to this call.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                Try
                    Respuesta = Controlador.SuministroLRFacturasEmitidas(Resultado.UrlServicio, Certificado, Mensaje)
                Catch ex As Exception
                    Dim ClsError As New ClassErrors
                    ClsError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbCrLf
                    ClsError.MessageError &= ex.Message
                    If Log Is Nothing Then Log = New LogProcess
                    ' Grows the Errors array by one slot and fills the new last slot. With 2
                    ' existing errors, ReDim gives indices 0 to 2 and the new error goes to index
                    ' 2.
                    ReDim Preserve Log.Errors(Log.Errors.Count)
                    Log.Errors(Log.Errors.Count - 1) = ClsError
                    GenerateLog(GetExceptionMessage(ex))
                    GenerateLog(GetExceptionProperties(ex))
                    ' Error text is cut to LENG_MAX_ERROR characters so it fits the
                    ' DescripcionError column.
                    If dtControlEnvio.Rows.Count > 0 Then dtControlEnvio.Rows(0)("DescripcionError") = Left(ClsError.MessageError, General.LENG_MAX_ERROR)
                    ErrorEnvio = True
                Finally
                    ' The control row is saved whether the call succeeded or failed. On failure,
                    ' the invoices of the block are also recorded as an erroneous send under the
                    ' same IDControlEnvio.
                    If dtControlEnvio.Rows.Count > 0 Then ControlEnvio.Update(dtControlEnvio)
                    If ErrorEnvio Then
                        Dim datError As New SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio(IDControlEnvio, Resultado.FrasExpertis, enumSIIServicios.FacturasEmitidas)
                        ExpertisApp.ExecuteTask(Of SIIControlEnvioLinea.DataGrabarRespuestaErroneaEnvio)(AddressOf SIIControlEnvioLinea.GrabarRespuestaErroneaEnvio, datError)
                    End If
                End Try

                If Not Respuesta Is Nothing Then
                    ' The response file is saved with the flag set to True and is linked to the
                    ' sent file's path. It is then converted to RespuestaLRFEmitidasType and
                    ' processed by TratarMensajeFacturasEmitidas, whose log is merged into the
                    ' result.
                    Dim datFicheroRespuesta As New General.DataGrabarFichero(Respuesta, enumSIIServicios.FacturasEmitidas, TipoOperacion, True, Fichero.RutaFicheroProcesado)
                    Dim FicheroRespuesta As General.DataGrabarFicheroResult = General.GrabarFichero(datFicheroRespuesta)
                    Dim RespuestaConvertida As Object = Controlador.ConvertirRespuesta(Respuesta, GetType(Cyrinex.Expertis.Business.SII.FacturasEmitidas.RespuestaLRFEmitidasType))
                    Dim datTratar As New DataTratarRespuestaSuministroFEmitidas(IDControlEnvio, FicheroRespuesta.RutaFicheroProcesado, RespuestaConvertida, Resultado.FrasExpertis)
                    Dim LogRespuesta As LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroFEmitidas, LogProcess)(AddressOf SIIControlEnvio.TratarMensajeFacturasEmitidas, datTratar)
                    Log = General.JoinLog(Log, LogRespuesta)
                End If
            End If

            Inicio += Bloque.Count
        End While

        Return Log
    End Function

    ''' <summary>
    ''' Queries the invoices issued for an exercise and period, requesting page after page while the
    ''' service says more records exist. With a non-zero ID it verifies that one record. Otherwise
    ''' it gathers all returned rows into one table, which is returned with the log.
    ''' </summary>
    Public Function ConsultaFacturasEmitidas(ByVal datEnv As DataConsultaSII, ByVal dtListasCodigos As DataTable) As DataConsultaSIIResult
        Dim ClavePaginacion As Cyrinex.Expertis.Business.SII.FacturasEmitidas.IDFacturaExpedidaBCType
        Dim dtResultado As DataTable
        Dim Log As LogProcess

        ' Without input, or after the missing-field message, the function returns Nothing rather
        ' than a result object.
        If datEnv Is Nothing Then Exit Function

        If Cyrinex.Expertis.Engine.Global.Length(datEnv.Ejercicio) = 0 OrElse Cyrinex.Expertis.Engine.Global.Length(datEnv.Periodo) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar el Ejercicio y Período a consultar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim NumMaxRegistros As Integer = New SIIParametro().SIINumMaxRegistros()
            Dim Certificado As X509Certificate2 = New SIISecurity().GetCertificateX509_2()
            If Certificado Is Nothing Then Exit Function

            Dim Primera As Boolean = True
            Dim Resultado As DataConsultaFacturasEmitidasResult = ExpertisApp.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasEmitidasResult)(AddressOf SIIControlEnvio.PrepararMensajeConsultaFacturasEmitidas, datEnv)
            If Not Resultado Is Nothing AndAlso Not Resultado.Log Is Nothing Then Log = General.JoinLog(Log, Resultado.Log)

            If Not Resultado Is Nothing AndAlso Not Resultado.FrasEmitidas Is Nothing Then
                ' The first pass always runs. Later passes run only when the previous response
                ' left a pagination key.
                Do While Primera OrElse Not ClavePaginacion Is Nothing
                    If Not ClavePaginacion Is Nothing Then Resultado.FrasEmitidas.FiltroConsulta.ClavePaginacion = ClavePaginacion
                    ' The key is cleared before each call, so a failed call or a last page ends
                    ' the loop.
                    ClavePaginacion = Nothing
                    Primera = False

                    Dim Controlador As New Formularios.FacturasEmitidas
                    Dim Mensaje As Object = Controlador.ConvertirConsultaFE(Resultado.FrasEmitidas)
                    Dim TipoOperacion As enumSIITipoOperacion = enumSIITipoOperacion.Consulta
                    Dim datFichero As New General.DataGrabarFichero(Mensaje, enumSIIServicios.FacturasEmitidas, TipoOperacion, False, "")
                    Dim Fichero As General.DataGrabarFicheroResult = General.GrabarFichero(datFichero)

                    Dim IDControlEnvio As Guid = Guid.NewGuid
                    Dim ControlEnvio As New SIIControlEnvio
                    Dim dtControlEnvio As DataTable = ControlEnvio.AddNew()
                    Dim drControlEnvio As DataRow = dtControlEnvio.NewRow
                    drControlEnvio("IDSIIControlEnvio") = IDControlEnvio
                    drControlEnvio("FechaEnvio") = Now
                    drControlEnvio("TipoOperacion") = TipoOperacion
                    drControlEnvio("FicheroEnviado") = Fichero.RutaFicheroProcesado
                    dtControlEnvio.Rows.Add(drControlEnvio)

                    Dim Respuesta As Object = Nothing
                    ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                    ' Unlike the send path, a failure here records no erroneous lines. It only
                    ' logs the error and leaves Respuesta as Nothing.
                    Try
                        Respuesta = Controlador.ConsultaLRFacturasEmitidas(Resultado.UrlServicio, Certificado, Mensaje)
                    Catch ex As Exception
                        Dim ClsError As New ClassErrors
                        ClsError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbCrLf
                        ClsError.MessageError &= ex.Message
                        If Log Is Nothing Then Log = New LogProcess
                        ReDim Preserve Log.Errors(Log.Errors.Count)
                        Log.Errors(Log.Errors.Count - 1) = ClsError
                        GenerateLog(GetExceptionMessage(ex))
                        GenerateLog(GetExceptionProperties(ex))
                        If dtControlEnvio.Rows.Count > 0 Then dtControlEnvio.Rows(0)("DescripcionError") = Left(ClsError.MessageError, General.LENG_MAX_ERROR)
                    Finally
                        If dtControlEnvio.Rows.Count > 0 Then ControlEnvio.Update(dtControlEnvio)
                    End Try

                    If Not Respuesta Is Nothing Then
                        Dim datFicheroRespuesta As New General.DataGrabarFichero(Respuesta, enumSIIServicios.FacturasEmitidas, TipoOperacion, True, Fichero.RutaFicheroProcesado)
                        Dim FicheroRespuesta As General.DataGrabarFicheroResult = General.GrabarFichero(datFicheroRespuesta)
                        Dim RespuestaConsulta As Cyrinex.Expertis.Business.SII.FacturasEmitidas.RespuestaConsultaLRFacturasEmitidasType = Controlador.ConvertirRespuesta(Respuesta, GetType(Cyrinex.Expertis.Business.SII.FacturasEmitidas.RespuestaConsultaLRFacturasEmitidasType))

                        ' When the service flags more pages, the key for the next request is built
                        ' from the last record returned: issuer NIF, invoice number and issue
                        ' date.
                        If RespuestaConsulta.IndicadorPaginacion = Cyrinex.Expertis.Business.SII.FacturasEmitidas.IndicadorPaginacionType.S Then
                            Dim UltimoRegistro As Cyrinex.Expertis.Business.SII.FacturasEmitidas.RegistroRespuestaConsultaEmitidasType = RespuestaConsulta.RegistroRespuestaConsultaLRFacturasEmitidas(RespuestaConsulta.RegistroRespuestaConsultaLRFacturasEmitidas.Length - 1)
                            ClavePaginacion = New Cyrinex.Expertis.Business.SII.FacturasEmitidas.IDFacturaExpedidaBCType
                            ClavePaginacion.IDEmisorFactura = New Cyrinex.Expertis.Business.SII.FacturasEmitidas.IDFacturaExpedidaBCTypeIDEmisorFactura
                            ClavePaginacion.IDEmisorFactura.NIF = UltimoRegistro.IDFactura.IDEmisorFactura.NIF
                            ClavePaginacion.NumSerieFacturaEmisor = UltimoRegistro.IDFactura.NumSerieFacturaEmisor
                            ClavePaginacion.FechaExpedicionFacturaEmisor = UltimoRegistro.IDFactura.FechaExpedicionFacturaEmisor
                        End If

                        ' A non-zero ID means one local record is checked against the response. In
                        ' that case no rows are added to the result table.
                        If Cyrinex.Expertis.Engine.Global.Length(datEnv.ID) > 0 AndAlso datEnv.ID <> 0 Then
                            Dim datVerificar As New ConsultaFacturasEmitidas.DataTratarRespuestaConsultaFEmitidas(IDControlEnvio, FicheroRespuesta.RutaFicheroProcesado, RespuestaConsulta)
                            datVerificar.ID = datEnv.ID
                            Dim Consulta As New ConsultaFacturasEmitidas
                            Consulta.VerificarRegistroConsultaFEmitidas(datVerificar, dtListasCodigos)
                        Else
                            Dim datTratar As New ConsultaFacturasEmitidas.DataTratarRespuestaConsultaFEmitidas(IDControlEnvio, FicheroRespuesta.RutaFicheroProcesado, RespuestaConsulta)
                            Dim ResultadoConsulta As ConsultaFacturasEmitidas.DataTratarRespuestaConsultaFEmitidasResult = New ConsultaFacturasEmitidas().TratarRespuestaConsultaFEmitidas(datTratar, dtListasCodigos)
                            ' The first page's table is copied with its schema. Later pages add
                            ' their rows by ItemArray, which relies on every page returning the
                            ' same columns in the same order.
                            If dtResultado Is Nothing AndAlso Not ResultadoConsulta Is Nothing Then
                                If Not ResultadoConsulta.dt Is Nothing Then dtResultado = ResultadoConsulta.dt.Copy
                            ElseIf Not ResultadoConsulta Is Nothing AndAlso Not ResultadoConsulta.dt Is Nothing Then
                                For Each dr As DataRow In ResultadoConsulta.dt.Rows
                                    dtResultado.Rows.Add(dr.ItemArray)
                                Next
                            End If
                        End If
                    End If
                Loop
            End If

            ' The result is returned even when no rows were gathered, in which case dt is Nothing
            ' and only the log is meaningful.
            Dim datResultado As New DataConsultaSIIResult
            datResultado.dt = dtResultado
            datResultado.Log = Log
            Return datResultado
        End If
    End Function
End Class
