Option Compare Text

Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII

Partial Public Class ServiciosSII

    ''' <summary>
    ''' Asks the tax agency which invoices customers reported for one fiscal year and period,
    ''' following pagination until the last page, and returns all rows in one table plus the
    ''' log. Returns Nothing on missing input or when no certificate is chosen.
    ''' </summary>
    Public Function ConsultaClientes(ByVal datEnv As DataConsultaSII, ByVal dtListasCodigos As DataTable) As DataConsultaSIIResult
        If (datEnv Is Nothing) Then Exit Function

        If (Length(datEnv.Ejercicio) = 0 OrElse Length(datEnv.Periodo) = 0) Then
            ExpertisApp.GenerateMessage("Debe indicar el Ejercicio y Período a consultar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If

        Dim dtResultado As DataTable

        Dim NumMaxRegs As Integer = (New SIIParametro()).SIINumMaxRegistros

        Dim objCertificado As X509Certificate2 = (New SIISecurity()).GetCertificateX509_2()

        ' The certificate picker has already told the user why, so this returns Nothing
        ' without another message.
        If objCertificado Is Nothing Then Exit Function

        Dim bTodasPaginas As Boolean = True
        Dim logProc As LogProcess

        'Controla las llamadas a realizar al servicio, cada vez que pidamos las siguientes
        'páginas hay que poner aquí la clave de paginación del último registro para reiniciarlo
        Dim clavePaginacion As Cyrinex.Expertis.Business.SII.FacturasEmitidas.ClavePaginacionClienteType

        Dim objDataRet As DataConsultaFacturasEmitidasClienteResult = ExpertisApp.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasEmitidasClienteResult)(AddressOf SIIControlEnvio.PrepararMensajeConsultaFactInformadasCliente, datEnv)

        ' Errors from preparing the message go into the same log that is returned with the
        ' results.
        If Not objDataRet Is Nothing AndAlso Not objDataRet.Log Is Nothing Then
            logProc = General.JoinLog(logProc, objDataRet.Log)
        End If

        Dim objConvert As ControladorServicio.FacturasEmitidas

        If Not objDataRet Is Nothing AndAlso Not objDataRet.FrasEmitidas Is Nothing Then

            ' The flag forces the first request. After that the loop runs only while the last
            ' response set a pagination key. A failed call or a page without the indicator
            ' leaves the key Nothing, which ends the loop.
            Do While bTodasPaginas OrElse Not clavePaginacion Is Nothing

                ' The next request starts after the last invoice of the previous page, so no
                ' page is fetched twice.
                If Not clavePaginacion Is Nothing Then objDataRet.FrasEmitidas.FiltroConsulta.ClavePaginacion = clavePaginacion
                ' Cleared on every pass so that a key from an earlier page can never keep the
                ' loop running.
                clavePaginacion = Nothing

                bTodasPaginas = False

                objConvert = New ControladorServicio.FacturasEmitidas()

                'Convertimos la Entidad en un objeto a enviar a Hacienda
                Dim objCnv As Object = objConvert.ConvertirConsultaFECliente(objDataRet.FrasEmitidas)

                'Guardamos la entidad Mensaje de salida al servicio
                Dim ResGrabarFichero As General.DataGrabarFicheroResult = General.GrabarFichero(New General.DataGrabarFichero(objCnv, enumSIIServicios.SuministroFactEmitidas, enumSIITipoOperacion.ConsultaFactInformadas, False, ""))

                'Traza al inicio del envío
                Dim IDSIIControlEnvio As Guid = Guid.NewGuid
                Dim objCtrlEnvio As New SIIControlEnvio
                ' The control row records when the request was sent and which request file was
                ' sent, before the service is called.
                Dim dtControl As DataTable = objCtrlEnvio.AddNew
                Dim rwControl As DataRow = dtControl.NewRow
                rwControl("IDSIIControlEnvio") = IDSIIControlEnvio
                rwControl("FechaEnvio") = Now
                rwControl("TipoOperacion") = enumSIITipoOperacion.ConsultaFactInformadas
                rwControl("FicheroEnviado") = ResGrabarFichero.RutaFicheroProcesado
                dtControl.Rows.Add(rwControl)

                Dim blnActualizaTraza As Boolean = False

                'Si llamamos a la implementación de consulta con la versión 1.0.6 de la DLL, 
                'aunque seleccionamos un certificado en la llamada, se queda el primer certificado permanente en el navegador, que es el que devuelve el WS.
                'Peticion de SERIALNUMBER del Certificado seleccionado para llamar al servicio
                System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)

                Dim objInvoke As Object = Nothing
                Try
                    'Invocamos al Servicio CXF Apache
                    objInvoke = objConvert.ConsultaLRFacturasEmitidasCliente(objDataRet.UrlServicio, objCertificado, objCnv)
                Catch exError As Exception
                    Dim cError As New ClassErrors
                    cError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de Hacienda.") & vbCrLf
                    cError.MessageError = cError.MessageError & exError.Message

                    If logProc Is Nothing Then logProc = New LogProcess
                    ' Grows the error array by one slot and puts the new error in the last
                    ' position.
                    ReDim Preserve logProc.Errors(logProc.Errors.Count)
                    logProc.Errors(logProc.Errors.Count - 1) = cError

                    'Generar Log
                    GenerateLog(GetExceptionMessage(exError))
                    GenerateLog(GetExceptionProperties(exError))

                    'Actualización de control de envío
                    If dtControl.Rows.Count > 0 Then dtControl.Rows(0)("DescripcionError") = Left(cError.MessageError, General.LENG_MAX_ERROR)
                    blnActualizaTraza = True
                Finally
                    'Actualización de control de envío
                    If dtControl.Rows.Count > 0 Then objCtrlEnvio.Update(dtControl)
                    If blnActualizaTraza Then
                        'SII-EXPERTIS - Act.Traza Envio
                    End If
                End Try

                If Not (objInvoke Is Nothing) Then
                    ' True together with the request file path saves the response file linked
                    ' to the request that produced it.
                    Dim ResGrabarFichero2 As General.DataGrabarFicheroResult = General.GrabarFichero(New General.DataGrabarFichero(objInvoke, enumSIIServicios.SuministroFactEmitidas, enumSIITipoOperacion.ConsultaFactInformadas, True, ResGrabarFichero.RutaFicheroProcesado))

                    'Convertimos la respuesta devuelta por el Servicio a la Entidad de negocio
                    Dim objRptaObjHacienda As Cyrinex.Expertis.Business.SII.FacturasEmitidas.RespuestaConsultaLRFactInformadasClienteType = objConvert.ConvertirRespuesta(objInvoke, GetType(FacturasEmitidas.RespuestaConsultaLRFactInformadasClienteType))

                    'si en la respuesta viene el indicador de paginación, nos quedamos con la clave de la última factura leída, según lo detallado en el documento 
                    'SII_Descripcion_ServicioWeb_v1.1bo.pdf", pág. 65
                    If (objInvoke.IndicadorPaginacion = FacturasEmitidas.IndicadorPaginacionType.S) Then
                        Dim regRespuesta As Cyrinex.Expertis.Business.SII.FacturasEmitidas.RegistroRespuestaConsultaFactInformadasClienteType = objInvoke.RegistroRespuestaConsultaFactInformadasClienteType(objInvoke.RegistroRespuestaConsultaLRFacturasEmitidas.Length)
                        clavePaginacion = New Cyrinex.Expertis.Business.SII.FacturasEmitidas.ClavePaginacionClienteType()
                        clavePaginacion.IDEmisorFactura = New Cyrinex.Expertis.Business.SII.FacturasEmitidas.ClavePaginacionClienteTypeIDEmisorFactura()
                        clavePaginacion.IDEmisorFactura.NIF = regRespuesta.IDFactura.IDEmisorFactura.NIF
                        clavePaginacion.NumSerieFacturaEmisor = regRespuesta.IDFactura.NumSerieFacturaEmisor
                        clavePaginacion.FechaExpedicionFacturaEmisor = regRespuesta.IDFactura.FechaExpedicionFacturaEmisor
                    End If


                    'Descargamos el Resultado del Servicio
                    Dim dataTrat As New ConsultaFacturasEmitidas.DataTratarRespuestaConsultaFEmitidasCliente(IDSIIControlEnvio, ResGrabarFichero2.RutaFicheroProcesado, objRptaObjHacienda)
                    Dim dtRes As ConsultaFacturasEmitidas.DataTratarRespuestaConsultaFEmitidasResult = (New ConsultaFacturasEmitidas()).TratarRespuestaConsultaFEmitidasCliente(dataTrat, dtListasCodigos)

                    ' The first page's table is copied, and later pages append to that copy.
                    ' Rows are added by ItemArray, so every page must share the first page's
                    ' column order. For example, pages of 3 and 2 rows give 5 rows.
                    If (dtResultado Is Nothing) AndAlso Not dtRes Is Nothing Then
                        If Not dtRes.dt Is Nothing Then
                            dtResultado = dtRes.dt.Copy
                        End If
                    ElseIf Not dtRes Is Nothing AndAlso Not dtRes.dt Is Nothing Then
                        For Each dtRw As DataRow In dtRes.dt.Rows
                            dtResultado.Rows.Add(dtRw.ItemArray)
                        Next
                    End If
                End If

            Loop
        End If

        Dim objDRet As New DataConsultaSIIResult
        objDRet.dt = dtResultado
        objDRet.Log = logProc

        Return objDRet

    End Function

    Private Function ServerCertificateValidationCallback(ByVal sender As Object, ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        ' Accepts the server certificate only when the TLS check reported no policy errors.
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function

    <Serializable()> _
    Public Class DataConsultaSIIResult
        ''' <summary>
        ''' Reultado del Log de proceso de Registros devueltos
        ''' </summary>
        Public Log As LogProcess

        ''' <summary>
        ''' Reultado de registros devueltos por Hacienda
        ''' </summary>
        Public dt As DataTable
    End Class

End Class
