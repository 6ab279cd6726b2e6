' Sends hydrocarbon tax ledger entries to a remote tax service and queries the entries already
' registered there. Both routines follow the same path: a background task prepares the data, the
' controller converts it into the service request, and the request file and a send header are
' saved. The service is then called with the client certificate, and the response file is saved
' and passed to a treatment task whose log is merged into the caller's. Sending works in blocks of
' entry ids, while querying repeats the request page by page. Option Compare Text makes string "="
' comparisons case-insensitive, so the "S" pagination check also matches "s".
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class ImpuestosHidrocarburos
   ''' <summary>
   ''' Walks the id list block by block and sends each prepared entry group separately, so one
   ''' failed call does not stop the rest. Returns Nothing when there is no certificate or a block
   ''' comes back empty; otherwise it returns the log accumulated across every block.
   ''' </summary>
   Public Shared Function SuministroAsientoContable(ByVal datosEnvio As DataAsientoEnvio) As Expertis.Business.General.LogProcess
       Dim logProcess As New Expertis.Business.General.LogProcess
       Dim numeroMaximo As Integer = GeneralSilicie.NumeroMaximoRegistros
       Dim numeroBloque As Integer
       Dim hayErrores As Boolean = False
       Dim IdEnvio As Guid

       Dim certificado As System.Security.Cryptography.X509Certificates.X509Certificate2
       certificado = (New SilicieSecurity).GetCertificateX509_2
       ' The certificate is loaded once and reused for every service call, and nothing is prepared
       ' or sent without it.
       If (certificado Is Nothing) Then Return Nothing

       ' numeroBloque is an offset into IDAsientos and grows by the size of each returned block.
       ' For example, with 250 ids and blocks of up to 100, the offsets are 0, 100 and 200, and
       ' the loop stops at 250.
       While (numeroBloque < datosEnvio.IDAsientos.Count)
           Dim AsientosBloque() As Guid = GeneralSilicie.PrepararBloqueEnvio(datosEnvio.IDAsientos, numeroBloque, numeroMaximo)
           ' An empty block would leave the offset unchanged and loop forever, so the function
           ' returns Nothing here instead of the log gathered so far.
           If AsientosBloque Is Nothing OrElse AsientosBloque.Count = 0 Then Return Nothing
           'Obtenemos los datos de las consultas a la raiz
           Dim result As DataSuministroImpuestosHidrocarburosResultSrv = ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosHidrocarburosResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosHidrocarburos, New DataAsientoEnvio(AsientosBloque, datosEnvio.TipoOperacion, datosEnvio.ModoTest))
           ' When preparation yields nothing, the block is skipped, but its offset still advances
           ' at the end of the loop.
           If Not result Is Nothing AndAlso result.AsientosEnvio IsNot Nothing Then
               For Each itemAsiento As DataSuministroImpuestosHidrocarburosResult In result.AsientosEnvio
                   'Sumamos al Log actual el devuelto
                   If itemAsiento.Log IsNot Nothing Then
                       logProcess = GeneralSilicie.JoinLog(logProcess, itemAsiento.Log)
                   End If
                   ' An entry group is sent only when its body has lines, though its preparation
                   ' log has already been merged above.
                   If itemAsiento.Asientos IsNot Nothing AndAlso itemAsiento.Asientos.Cuerpo.Count <> 0 Then
                       'Convertimos el objeto DataEnvio en el objeto DataSale del servicio WS
                       Dim impuestosHidrocarburos As New ControladorServicio.ImpuestosHidrocarburos
                       Dim asientoSAle As Object = impuestosHidrocarburos.ConvertirImpuestosHidrocarburosSuministro(itemAsiento.Asientos)

                       'REGISTRAMOS EL FICHERO DE DATOS.
                       Dim DataGrabarFichero As New GeneralSilicie.DataGrabarFichero(itemAsiento.Asientos, SilicieServicios.SilicieHidrocarburos, SilicieTipoOperacion.Suministro, False, "")
                       Dim nombreFichero As String = GeneralSilicie.GrabarFichero(DataGrabarFichero)
                       'Insertamos el envío actual en la tabla SLCEnvio.
                       Dim IdEnvioData As Object = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Suministro, nombreFichero)
                       If IdEnvioData Is Nothing Then
                           IdEnvio = Nothing
                       Else
                           IdEnvio = CType(IdEnvioData, Guid)
                       End If

                       Dim mensajeError As String = String.Empty
                       Dim salida As Object = Nothing
                       ' This flag is reset for each entry group so that an earlier failure does
                       ' not mark later sends as failed.
                       hayErrores = False
                       Try
                           ' A failing call is caught so the loop continues. Its message goes to
                           ' the process log and is stored against this group's entry ids below.
                           salida = impuestosHidrocarburos.ImpuestosHidrocarburosSuministro(result.UrlServicio, certificado, asientoSAle)
                       Catch ex As Exception
                           hayErrores = True
                           mensajeError = ex.Message
                           GeneralSilicie.RegistrarErrorEnLogProceso(logProcess, ex.Message)
                           GeneralSilicie.SaveExceptionInfo(ex)
                       End Try

                       If hayErrores Then
                           Dim dataGrabarError As New Expertis.Business.BodegaSilicie.DataGrabarRespuestaErroneaEnvio(IdEnvio, itemAsiento.IdAsientos, mensajeError)
                           ExpertisApp.ExecuteTask(Of DataGrabarRespuestaErroneaEnvio)(AddressOf Expertis.Business.BodegaSilicie.BdgSilicieControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataGrabarError)
                       End If

                       'Guardamos la respuesta
                       If salida IsNot Nothing Then
                           ' The response file is saved with the response flag and the request
                           ' file name. Its returned name replaces nombreFichero, so the treatment
                           ' step refers to the response file.
                           DataGrabarFichero = New GeneralSilicie.DataGrabarFichero(salida, SilicieServicios.SilicieHidrocarburos, SilicieTipoOperacion.Suministro, True, nombreFichero)
                           nombreFichero = GeneralSilicie.GrabarFichero(DataGrabarFichero)
                           ' outputBase is typed Object, so reading its Item below is late-bound
                           ' and resolved at run time.
                           Dim outputBase As Object = impuestosHidrocarburos.ConvertirRespuesta(salida, GetType(ImpuestosHidrocarburosSuministro.IESH1V1SalType))

                           'Iniciamos el tratamiento de la respuesta
                           Dim dataGrabarFicheroResp As New DataTratarRespuesta(IdEnvio, nombreFichero, outputBase.Item, itemAsiento.IdAsientos)
                           ' The treatment task returns its own log, which is appended to the
                           ' running log.
                           Dim logProcesoOK As Expertis.Business.General.LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, Expertis.Business.General.LogProcess)(AddressOf Expertis.Business.BodegaSilicie.BdgSilicieSuministroImpuestosHidrocarburos.TratarRespuestaSuministroImpuestosHidrocarburos, dataGrabarFicheroResp)
                           logProcess = GeneralSilicie.JoinLog(logProcess, logProcesoOK)
                       End If
                   End If
               Next
           End If
           numeroBloque += AsientosBloque.Count
       End While
       Return logProcess
   End Function

   ''' <summary>
   ''' Queries registered entries page by page and merges each page's table and log. Returns
   ''' Nothing if data is missing, the NIF or SYNOLOR is empty, or there is no certificate.
   ''' </summary>
   Public Shared Function ConsultaAsientoContable(ByVal data As DataConsultaAsientos) As DataConsultaResult
       ' total stays Nothing when the NIF or SYNOLOR check fails, so that path shows a message and
       ' returns Nothing.
       Dim total As DataConsultaResult = Nothing
       Dim totalLog As New Expertis.Business.General.LogProcess()
       Dim totalDataset As DataTable = Nothing

       If data Is Nothing Then Return Nothing
       If [Global].Length(data.Nifees) = 0 OrElse [Global].Length(data.Caees) = 0 Then
           ExpertisApp.GenerateMessage("Debe indicar el NIF y el SYNOLOR del establecimiento.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
       Else
           Dim numeroBloque As Integer = GeneralSilicie.NumeroMaximoRegistros
           Dim IdEnvio As Guid
           Dim certificado As System.Security.Cryptography.X509Certificates.X509Certificate2
           certificado = (New SilicieSecurity).GetCertificateX509_2
           If certificado Is Nothing Then Return Nothing

           Dim primeraConsulta As Boolean = True
           Dim cuerpoPaginacion As CuerpoConsultaTyPeClavePaginacion = Nothing

           'Obtenemos los datos de las consultas a la raiz
           Dim result As DataConsultaImpuestosHidrocarburosResultSrv = ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosHidrocarburosResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosHidrocarburos, data)

           ' REALIZAMOS LAS LLAMADAS AL SERVICIO
           While (primeraConsulta OrElse cuerpoPaginacion IsNot Nothing)
               ' The loop always runs at least once and repeats only while the previous response
               ' set a page key.
               primeraConsulta = False
               If cuerpoPaginacion IsNot Nothing Then
                   ' The page key is written into the same DatosConsulta, so the next converted
                   ' request asks for that page. It is then cleared so the loop ends unless the
                   ' new response sets it again.
                   result.DatosConsulta.Cuerpo.ClavePaginacion = cuerpoPaginacion
                   cuerpoPaginacion = Nothing
               End If

               'Convertimos el objeto DataEnvio en el objeto DataSale del servicio WS
               Dim impuestosHidrocarburos As New ControladorServicio.ImpuestosHidrocarburos
               Dim objetoSale As Object = impuestosHidrocarburos.ConvertirImpuestosHidrocarburosConsulta(result.DatosConsulta)

               'REGISTRAMOS EL FICHERO DE DATOS.
               Dim DataGrabarFichero As New GeneralSilicie.DataGrabarFichero(result.DatosConsulta, SilicieServicios.SilicieHidrocarburos, SilicieTipoOperacion.Consulta, False, "")
               Dim nombreFichero As String = GeneralSilicie.GrabarFichero(DataGrabarFichero)
               'Insertamos el envío actual en la tabla SLCEnvio.
               Dim IdEnvioData As Object = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, nombreFichero)
               If IdEnvioData Is Nothing Then
                   IdEnvio = Nothing
               Else
                   IdEnvio = CType(IdEnvioData, Guid)
               End If

               Dim mensajeError As String = String.Empty
               Dim salida As Object = Nothing
               Try
                   ' On failure salida stays Nothing, no page key is set and the loop ends, with
                   ' the error recorded only in totalLog.
                   salida = impuestosHidrocarburos.ImpuestosHidrocarburosConsulta(result.UrlServicio, certificado, objetoSale)
               Catch ex As Exception
                   mensajeError = ex.Message
                   GeneralSilicie.RegistrarErrorEnLogProceso(totalLog, ex.Message)
                   GeneralSilicie.SaveExceptionInfo(ex)
               End Try
               'Guardamos la respuesta
               If Not salida Is Nothing Then
                   DataGrabarFichero = New GeneralSilicie.DataGrabarFichero(salida, SilicieServicios.SilicieConsultaSYNOLOR, SilicieTipoOperacion.Consulta, True, nombreFichero)
                   nombreFichero = GeneralSilicie.GrabarFichero(DataGrabarFichero)
                   'Verificamos si hay mas registros pendiente de consultar
                   If TypeOf salida.Item Is IESH2V1Sal Then
                       cuerpoPaginacion = Nothing
                       ' For example, PaginaActual 1 with ExistenMasRegistros "S" makes the next
                       ' request ask for page 2, and any other flag value stops paging.
                       If CType(salida.Item, IESH2V1Sal).Cuerpo.Paginacion.ExistenMasRegistros = "S" Then
                           cuerpoPaginacion = New CuerpoConsultaTyPeClavePaginacion
                           cuerpoPaginacion.Pagina = CType(salida.Item, IESH2V1Sal).Cuerpo.Paginacion.PaginaActual + 1
                       End If
                   End If
                   Dim outputBase As Object = impuestosHidrocarburos.ConvertirRespuesta(salida, GetType(IESH2V1SalType))

                   'Iniciamos el tratamiento de la respuesta
                   Dim dataGrabarFicheroResp As New DataTratarRespuesta(IdEnvio, nombreFichero, outputBase.Item)
                   Dim respuestaOk As DataConsultaResult = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosHidrocarburos.TratarRespuestaConsultaImpuestosHidrocarburos, dataGrabarFicheroResp)
                   If respuestaOk IsNot Nothing Then
                       If respuestaOk.DatosResultado IsNot Nothing Then
                           ' totalDataset starts as Nothing, so the first page's table begins the
                           ' accumulation and later pages are joined onto it.
                           totalDataset = GeneralSilicie.JoinDatatable(totalDataset, respuestaOk.DatosResultado)
                       End If
                       If respuestaOk.Log IsNot Nothing Then
                           totalLog = GeneralSilicie.JoinLog(totalLog, respuestaOk.Log)
                       End If
                   End If

               End If
           End While
           ' The result is built even when every call failed, and in that case it carries a
           ' Nothing table and the error log.
           total = New DataConsultaResult(totalLog, totalDataset)
       End If
       Return total
   End Function
End Class
