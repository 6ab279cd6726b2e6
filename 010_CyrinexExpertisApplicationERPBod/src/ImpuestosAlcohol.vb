' Sends accounting entries to the alcohol-tax service in blocks, and queries entries already
' submitted page by page. Each call uses a client X509 certificate. Both flows follow the same
' order. A server task prepares the data, the service controller converts it to the service's
' types, and the request is written to a file. A send header is then recorded before the service
' is called. Finally the response is written to a file and passed to a server task for processing.
' Logs from every step are merged into one LogProcess for the caller.
Option Compare Text

#Region "IMPORTS"

	Imports Cyrinex.Expertis.Engine
	Imports Cyrinex.Expertis.Engine.UI
	Imports Cyrinex.Expertis.Business.BodegaSilicie
    Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta
    Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro
    Imports Cyrinex.Expertis.Business.General
    Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
    Imports System.Security.Cryptography.X509Certificates
    Imports Cyrinex.Expertis.Application.ERP.BodegaSilicie.ControladorServicio

#End Region

Public Class ImpuestosAlcohol

#Region "SUMINISTRO"

	''' <summary>
	''' Returns Nothing when no certificate is available, since the only Return sits inside the
	''' certificate branch.
	''' </summary>
	Public Shared Function SuministroAsientoContable(ByVal datosEnvio As DataAsientoEnvio) As LogProcess
		Dim log As New LogProcess()
		Dim maxRegistros As Integer = GeneralSilicie.NumeroMaximoRegistros
		Dim pos As Integer
		Dim certificado As X509Certificate2
		certificado = (New SilicieSecurity).GetCertificateX509_2()

		If certificado IsNot Nothing Then
			' pos starts at 0 and advances by the size of each block actually returned. For
			' example, blocks of 100, 100 and 50 move it 0→100→200→250, and the loop stops at a
			' count of 250.
			While pos < datosEnvio.IDAsientos.Count
				Dim idAsientosEnvio As Guid() = GeneralSilicie.PrepararBloqueEnvio(datosEnvio.IDAsientos, pos, maxRegistros)
				' An empty or missing block leaves through Exit Function, so the caller receives
				' Nothing instead of the log gathered so far.
				If idAsientosEnvio Is Nothing OrElse idAsientosEnvio.Count = 0 Then Exit Function

				Dim result As DataSuministroImpuestosAlcoholResultSrv
				' Each block is sent to the server task as a new DataAsientoEnvio that keeps the
				' original operation type and test mode.
				result = ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosAlcoholResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosAlcohol, New DataAsientoEnvio(idAsientosEnvio, datosEnvio.TipoOperacion, datosEnvio.ModoTest))

				If result IsNot Nothing AndAlso result.AsientosEnvio IsNot Nothing Then
					For Each dataResultService As DataSuministroImpuestosAlcoholResult In result.AsientosEnvio
						If dataResultService.Log IsNot Nothing Then log = GeneralSilicie.JoinLog(log, dataResultService.Log)
						' Logs are merged from every result, but only results with at least one
						' body entry are converted and sent.
						If dataResultService.Asientos IsNot Nothing AndAlso dataResultService.Asientos.Cuerpo.Count <> 0 Then
							Dim controlador As New ControladorServicio.ImpuestosAlcohol
							Dim datosEnvioServicio As Object = controlador.ConvertirImpuestosAlcoholSuministro(dataResultService.Asientos)

							' Grabar en el fichero la petición generada.
							Dim dataGrabarFichero As New GeneralSilicie.DataGrabarFichero(dataResultService.Asientos, SilicieServicios.ImpuestosAlcohol, SilicieTipoOperacion.Suministro, False, "")
							Dim nombreFicheroEnvio As String = GeneralSilicie.GrabarFichero(dataGrabarFichero)

							' Crear cabecera de envio antes de llamar al servicio
							Dim idCabecera As Guid = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Suministro, nombreFicheroEnvio)
							Dim descripcionError As String = String.Empty
							Dim servicioRespuesta As Object = Nothing
							' The flag tells a call that threw apart from one that merely returned
							' Nothing. Only a thrown call stores the error against the new header
							' and the block's entry ids.
							Dim huboError As Boolean = False
							Try
								servicioRespuesta = controlador.ImpuestosAlcoholSuministro(result.UrlServicio, certificado, datosEnvioServicio)
							Catch ex As Exception
								huboError = True
								descripcionError = ex.Message
								GeneralSilicie.RegistrarErrorEnLogProceso(log, ex.Message)
								GeneralSilicie.SaveExceptionInfo(ex)
							End Try

							If huboError Then
								Dim dataGrabarErrorEnvio As New DataGrabarRespuestaErroneaEnvio(idCabecera, dataResultService.IdAsientos, descripcionError)
								ExpertisApp.ExecuteTask(Of DataGrabarRespuestaErroneaEnvio)(AddressOf BdgSilicieControlEnvioLinea.GrabarRespuestaErroneaEnvio, dataGrabarErrorEnvio)
							End If

							' The response file is written with the request file name, and its
							' returned name replaces nombreFicheroEnvio. The processing step
							' therefore refers to the response file.
							If servicioRespuesta IsNot Nothing Then
								' Guardamos el fichero de la respuesta (del servicio)
								dataGrabarFichero = New GeneralSilicie.DataGrabarFichero(servicioRespuesta, SilicieServicios.ImpuestosAlcohol, SilicieTipoOperacion.Suministro, True, nombreFicheroEnvio)
								nombreFicheroEnvio = GeneralSilicie.GrabarFichero(dataGrabarFichero)

								' En cuanto hacemos la llamada se tratan las respuestas
								Dim respuestaYEncabezado As Object = controlador.ConvertirRespuesta(servicioRespuesta, GetType(ImpuestosAlcoholSuministro.IESA1V1SalType))
								' The response is mapped to IESA1V1SalType, and only its Item is
								' processed, together with the header id and this block's entry
								' ids.
								Dim dataTratarRespuesta As New DataTratarRespuesta(idCabecera, nombreFicheroEnvio, respuestaYEncabezado.Item, dataResultService.IdAsientos)
								Dim logProceso As LogProcess = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosAlcohol.TratarRespuestaSuministroImpuestosAlcohol, dataTratarRespuesta)
								log = GeneralSilicie.JoinLog(log, logProceso)
							End If
						End If
					Next
				End If
				pos += idAsientosEnvio.Count
			End While

			Return log
		End If

	End Function

#End Region

#Region "CONSULTAS"

	''' <summary>
	''' Queries submitted entries page by page and returns one table holding every page's rows,
	''' plus the joined log. Returns Nothing when data is Nothing, when NIF or SYNOLOR is missing,
	''' or when no certificate is available.
	''' </summary>
	Public Shared Function ConsultaAsientoContable(ByVal data As DataConsultaAsientos) As DataConsultaResult
		Dim log As New LogProcess()
		Dim table As DataTable = Nothing

		If data Is Nothing Then Exit Function
		If Length(data.Nifees) = 0 OrElse Length(data.Caees) = 0 Then
			ExpertisApp.GenerateMessage("Debe indicar el NIF y el SYNOLOR del establecimiento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Function
		End If

		Dim maxRegistros As Integer = GeneralSilicie.NumeroMaximoRegistros
		Dim certificado As X509Certificate2
		certificado = (New SilicieSecurity).GetCertificateX509_2()

		If certificado IsNot Nothing Then
			Dim hayMasRegistros As Boolean = True
			Dim clavePaginacion As CuerpoConsultaTyPeClavePaginacion = Nothing
			Dim datosConsultaSrv As DataConsultaImpuestosAlcoholResultSrv
			' The query data is prepared once. Every page reuses the same DatosConsulta object,
			' and only its ClavePaginacion changes between calls.
			datosConsultaSrv = ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosAlcoholResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosAlcohol, data)

			' The first pass runs because hayMasRegistros starts True. It is then reset, so later
			' passes continue only while a page key was set. For example, a page with
			' ExistenMasRegistros "S" and PaginaActual 1 sets a key for page 2.
			While hayMasRegistros OrElse clavePaginacion IsNot Nothing
				Dim controlador As New ControladorServicio.ImpuestosAlcohol
				hayMasRegistros = False
				If clavePaginacion IsNot Nothing Then _
				 datosConsultaSrv.DatosConsulta.Cuerpo.ClavePaginacion = clavePaginacion
				' The key is cleared before the call. A call that throws or returns nothing
				' therefore ends the loop instead of requesting the same page again.
				clavePaginacion = Nothing
				Dim solicitudConsulta As Object = _
				 controlador.ConvertirImpuestosAlcoholConsulta(datosConsultaSrv.DatosConsulta)

				' Grabar en el fichero la petición generada.
				Dim dataGrabarFichero As New GeneralSilicie.DataGrabarFichero(datosConsultaSrv.DatosConsulta, SilicieServicios.ImpuestosAlcohol, SilicieTipoOperacion.Consulta, False, "")
				Dim nombreFicheroEnvio As String = GeneralSilicie.GrabarFichero(dataGrabarFichero)

				' Crear cabecera de envio antes de llamar al servicio
				Dim idCabecera As Guid = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, nombreFicheroEnvio)
				Dim descripcionError As String = String.Empty
				Dim servicioRespuesta As Object = Nothing
				Try
					servicioRespuesta = controlador.ImpuestosAlcoholConsulta(datosConsultaSrv.UrlServicio, certificado, solicitudConsulta)
				Catch ex As Exception
					' Unlike the supply flow, no error is stored against the header here; the
					' failure is only logged.
					descripcionError = ex.Message
					GeneralSilicie.RegistrarErrorEnLogProceso(log, ex.Message)
					GeneralSilicie.SaveExceptionInfo(ex)
				End Try

				If servicioRespuesta IsNot Nothing Then
					' Guardamos el fichero de la respuesta (del servicio)
					dataGrabarFichero = New GeneralSilicie.DataGrabarFichero(servicioRespuesta, SilicieServicios.ImpuestosAlcoholConsulta, SilicieTipoOperacion.Consulta, True, nombreFicheroEnvio)
					nombreFicheroEnvio = GeneralSilicie.GrabarFichero(dataGrabarFichero)

					' En cuanto hacemos la llamada se tratan las respuestas
					If TypeOf (servicioRespuesta.Item) Is ImpuestosAlcoholConsulta.IESA2V1Sal Then
						clavePaginacion = Nothing
						' With Option Compare Text this comparison ignores case, so "s" also means
						' more records exist.
						If CType(servicioRespuesta.Item, ImpuestosAlcoholConsulta.IESA2V1Sal).Cuerpo.Paginacion.ExistenMasRegistros = "S" Then
							clavePaginacion = New CuerpoConsultaTyPeClavePaginacion
							clavePaginacion.Pagina = CType(servicioRespuesta.Item, ImpuestosAlcoholConsulta.IESA2V1Sal).Cuerpo.Paginacion.PaginaActual + 1
						End If
					End If

					Dim respuestaYEncabezado As Object = controlador.ConvertirRespuesta(servicioRespuesta, GetType(ImpuestosAlcoholConsulta.IESA2V1SalType))
					Dim dataTratarRespuesta As New DataTratarRespuesta(idCabecera, nombreFicheroEnvio, respuestaYEncabezado.Item)
					Dim result As DataConsultaResult
					result = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosAlcohol.TratarRespuestaConsultaImpuestosAlcohol, dataTratarRespuesta)
					If result IsNot Nothing Then
						If result.DatosResultado IsNot Nothing Then _
						table = GeneralSilicie.JoinDatatable(table, result.DatosResultado)
						If result.Log IsNot Nothing Then log = GeneralSilicie.JoinLog(log, result.Log)
					End If
				End If
			End While

			' table stays Nothing if no page returned result data, while the log still carries any
			' errors.
			Dim dataResult As New DataConsultaResult(log, table)
			Return dataResult

		End If

	End Function

#End Region

End Class
