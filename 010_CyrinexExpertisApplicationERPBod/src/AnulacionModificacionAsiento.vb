
''' <summary>
''' Cancellation (and change) of entries already sent: for each establishment it sends the agency the
''' cancellation of the chosen entries (IESX4V1), records request, reply and sending header, and hands
''' the reply to the business part, which stores the cancellation entries (and, for a change, the new
''' pending entries that replace them).
''' </summary>
Public Class AnulacionModificacionAsiento

    ''' <summary>Returns Nothing when no certificate is available; otherwise the joined log.</summary>
    Public Shared Function AnulacionModificacionAsientoContable(ByVal datosEnvio As DataAsientoEnvioAnulacion) As Business.General.LogProcess
        Dim log As New Business.General.LogProcess()
        Dim certificado As System.Security.Cryptography.X509Certificates.X509Certificate2 = (New SilicieSecurity).GetCertificateX509_2()
        If certificado Is Nothing Then Return Nothing

        Dim result As DataAnulacionAsientoResultSrv = ExpertisApp.ExecuteTask(Of DataAsientoEnvioAnulacion, DataAnulacionAsientoResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararAnulacionAsiento, datosEnvio)
        If result Is Nothing OrElse result.AsientosEnvio Is Nothing Then Return log

        For Each envio As DataAnulacionAsientoResult In result.AsientosEnvio
            If envio.Log IsNot Nothing Then log = GeneralSilicie.JoinLog(log, envio.Log)
            If envio.Asientos Is Nothing OrElse envio.Asientos.Cuerpo Is Nothing OrElse envio.Asientos.Cuerpo.Count = 0 Then Continue For

            Dim controlador As New ControladorServicio.AnulacionAsiento
            Dim datosServicio As Object = controlador.ConvertirAnulacionAsiento(envio.Asientos)

            Dim dataGrabarFichero As New GeneralSilicie.DataGrabarFichero(envio.Asientos, SilicieServicios.AnulacionAsiento, SilicieTipoOperacion.Anulado, False, String.Empty)
            Dim nombreFichero As String = GeneralSilicie.GrabarFichero(dataGrabarFichero)
            Dim idCabecera As Guid = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Anulado, nombreFichero)

            Dim respuesta As Object = Nothing
            Try
                respuesta = controlador.AnulacionAsiento(result.UrlServicio, certificado, datosServicio)
            Catch ex As Exception
                GeneralSilicie.RegistrarErrorEnLogProceso(log, ex.Message)
                GeneralSilicie.SaveExceptionInfo(ex)
                Dim dataGrabarError As New DataGrabarRespuestaErroneaEnvio(idCabecera, envio.IdAsientos, ex.Message)
                ExpertisApp.ExecuteTask(Of DataGrabarRespuestaErroneaEnvio)(AddressOf BdgSilicieControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataGrabarError)
            End Try

            If respuesta IsNot Nothing Then
                dataGrabarFichero = New GeneralSilicie.DataGrabarFichero(respuesta, SilicieServicios.AnulacionAsiento, SilicieTipoOperacion.Anulado, True, nombreFichero)
                nombreFichero = GeneralSilicie.GrabarFichero(dataGrabarFichero)

                Dim respuestaEstatal As Object = controlador.ConvertirRespuesta(respuesta, GetType(Business.BodegaSilicie.AnulacionAsiento.IESX4V1SalType))
                Dim tratar As New DataTratarRespuestaAnulacionModificacion(idCabecera, nombreFichero, respuestaEstatal.Item, envio.IdAsientos, datosEnvio.blnModificacion)
                Dim logProceso As Business.General.LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuestaAnulacionModificacion, Business.General.LogProcess)(AddressOf BdgSilicieAnulacionAsiento.TratarRespuestaAnulacionModificacionAsiento, tratar)
                log = GeneralSilicie.JoinLog(log, logProceso)
            End If
        Next

        Return log
    End Function

End Class
