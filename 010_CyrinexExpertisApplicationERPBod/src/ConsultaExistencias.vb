
''' <summary>
''' The stock query of the agency (IESX3V1): it asks, page by page, for the stock the agency holds for
''' the establishment's products, records every request and reply (files and sending header), and gives
''' back the rows of every page with the log of the query.
''' </summary>
Public Class ConsultaExistencias

    ''' <summary>
    ''' Returns Nothing when no certificate is available; otherwise the rows of every page (Nothing when no
    ''' page had any) and the joined log, also when a call failed (the log then holds the error).
    ''' </summary>
    Public Shared Function Consultar(ByVal data As DataConsultaExistencias) As DataConsultaResult
        Dim logResultado As New Business.General.LogProcess
        Dim listaResultado As DataTable = Nothing

        Dim cert As System.Security.Cryptography.X509Certificates.X509Certificate2 = (New SilicieSecurity).GetCertificateX509_2()
        If cert Is Nothing Then Return Nothing

        Dim consulta As DataConsultaExistenciasResultSrv = ExpertisApp.ExecuteTask(Of DataConsultaExistencias, DataConsultaExistenciasResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaExistencias, data)
        Dim clavePagina As Business.BodegaSilicie.ConsultaExistencias.CuerpoConsultaExistenciaTyPeClavePaginacion = Nothing
        Dim primera As Boolean = True

        Do While primera OrElse clavePagina IsNot Nothing
            primera = False
            If clavePagina IsNot Nothing Then consulta.DatosConsulta.Cuerpo.ClavePaginacion = clavePagina
            clavePagina = Nothing

            Dim dataGrabar As New GeneralSilicie.DataGrabarFichero(consulta.DatosConsulta, SilicieServicios.ConsultaExistencias, SilicieTipoOperacion.Consulta, False, String.Empty)
            Dim registro As String = GeneralSilicie.GrabarFichero(dataGrabar)
            Dim idRegistro As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, registro), Guid)

            Dim respuesta As Business.BodegaSilicie.ConsultaExistencias.IESX3V1SalType = Nothing
            Try
                Dim servicio As New Business.BodegaSilicie.ConsultaExistencias.IESX3V1Service
                servicio.Url = consulta.UrlServicio
                servicio.ClientCertificates.Add(cert)
                respuesta = servicio.IESX3V1(consulta.DatosConsulta)
            Catch ex As Exception
                GeneralSilicie.RegistrarErrorEnLogProceso(logResultado, ex.Message)
                GeneralSilicie.SaveExceptionInfo(ex)
                Dim dataGrabarErrorEnvio As New DataGrabarRespuestaErroneaEnvio(idRegistro, New Guid() {}, ex.Message)
                ExpertisApp.ExecuteTask(Of DataGrabarRespuestaErroneaEnvio)(AddressOf BdgSilicieControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataGrabarErrorEnvio)
            End Try

            If respuesta IsNot Nothing Then
                dataGrabar = New GeneralSilicie.DataGrabarFichero(respuesta, SilicieServicios.ConsultaExistencias, SilicieTipoOperacion.Consulta, True, registro)
                registro = GeneralSilicie.GrabarFichero(dataGrabar)

                If TypeOf respuesta.Item Is Business.BodegaSilicie.ConsultaExistencias.IESX3V1Sal Then
                    Dim salida As Business.BodegaSilicie.ConsultaExistencias.IESX3V1Sal = CType(respuesta.Item, Business.BodegaSilicie.ConsultaExistencias.IESX3V1Sal)
                    If salida.Cuerpo IsNot Nothing AndAlso salida.Cuerpo.Paginacion IsNot Nothing AndAlso salida.Cuerpo.Paginacion.ExistenMasRegistros = "S" Then
                        clavePagina = New Business.BodegaSilicie.ConsultaExistencias.CuerpoConsultaExistenciaTyPeClavePaginacion()
                        clavePagina.Pagina = salida.Cuerpo.Paginacion.PaginaActual + 1
                    End If
                End If

                Dim tratar As New DataTratarRespuesta(idRegistro, registro, respuesta.Item)
                Dim resultado As DataConsultaResult = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaExistencias.TratarRespuestaConsultaExistencias, tratar)
                If resultado IsNot Nothing Then
                    If resultado.DatosResultado IsNot Nothing Then listaResultado = GeneralSilicie.JoinDatatable(listaResultado, resultado.DatosResultado)
                    If resultado.Log IsNot Nothing Then logResultado = GeneralSilicie.JoinLog(logResultado, resultado.Log)
                End If
            End If
        Loop

        Return New DataConsultaResult(logResultado, listaResultado)
    End Function

End Class
