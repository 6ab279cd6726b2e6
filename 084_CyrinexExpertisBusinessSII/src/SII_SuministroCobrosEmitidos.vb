' Turns a list of collection IDs into an SII "issued collections" supply message, and later stores
' the tax agency's answer in the send-control tables. PrepararMensajeSuministroCobrosEmitidos
' loads the rows, then calls GetCabeceraCobrosEmitidos for the header and
' GetRegistrosCobrosEmitidos for one record per invoice. GetRegistrosCobrosEmitidos in turn calls
' GetIDFactura and GetCobrosEmitidosFra. These steps share state through the ServiceProvider: the
' Anulacion flag in ProcInfoSuministroCobrosEmitidos, the IDCobro accumulator in
' ListaCobrosEnviados and the error list in LogProcess. The hashtable returned with the message
' maps each invoice's SII key to its IDFactura and collection IDs, and
' TratarRespuestaSuministroCobrosEmitidos expects it back as VtosEnviados to link response lines
' to those collections. Option Compare Text makes string "=" comparisons here case-insensitive.
Option Compare Text

Imports System.Collections.Generic
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.SII.SIIGeneral
Imports System.Linq
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.CobrosEmitidos

Public Class SII_SuministroCobrosEmitidos

    ''' <summary>
    ''' Returns Nothing for a null or empty ID list, and also when the view yields no rows, since
    ''' Exit Function leaves the default return value.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroCobrosEmitidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As DataSuministroCobrosEmitidosResult

        If data Is Nothing OrElse data.IDVencimientos Is Nothing OrElse data.IDVencimientos.Count = 0 Then Return Nothing

        Dim count As Integer

        ' The batch limit comes from the SII parameters; for example, with a limit of 500, a call
        ' with 501 IDs reaches GenerateError and the caller must page the IDs.
        count = New SIIParametro().SIINumMaxRegistros
        If data.IDVencimientos.Count > count Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(count))
        End If

        Dim info As ProcInfoSuministroCobrosEmitidos
        info = services.GetService(Of ProcInfoSuministroCobrosEmitidos)()
        ' This flag must be set before the records are built, because GetCobrosEmitidosFra reads
        ' it from the same service to negate amounts for a cancellation.
        info.Anulacion = data.TipoOperacion = enumSIITipoOperacion.Anulacion

        ' Builds one OR-joined condition per ID, so IDs 5 and 7 give IDCobro=5 OR IDCobro=7, and
        ' any collection in the list is returned.
        Dim f As New Filter(FilterUnionOperator.Or)
        For Each id As Integer In data.IDVencimientos
            f.Add(New FilterItem("IDCobro", id))
        Next

        ' The rows are stored on data because GetRegistrosCobrosEmitidos reads data.dtVencimientos
        ' rather than reloading them.
        data.dtVencimientos = New DataEngine().Filter(VTOS_EMITIDOS_VIEWS.RegistrosDeclarar, f, , , False)

        ' Si no hay ningún vencimiento no hay nada que hacer
        If data.dtVencimientos Is Nothing OrElse data.dtVencimientos.Rows.Count <= 0 Then Exit Function

        ' The header may be Nothing when the company header data fails validation; the message is
        ' still built and returned.
        Dim msg As New CobrosEmitidos.SuministroLRCobrosEmitidas()

        ' Obtener los datos de la cabecera con persona legal
        msg.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroVencimientos, CobrosEmitidos.CabeceraSiiCobrosPagos)(AddressOf GetCabeceraCobrosEmitidos, data, services)

        ' Calcular el detalle: Cobros emitidos
        Dim Result As DataGetRegistrosCobrosEmitidosResult

        Result = ProcessServer.ExecuteTask(Of DataSuministroVencimientos, DataGetRegistrosCobrosEmitidosResult)(AddressOf GetRegistrosCobrosEmitidos, data, services)

        Dim VtosExpertis As Hashtable

        ' When no result comes back, VtosExpertis stays Nothing and the message has no records.
        If Not Result Is Nothing Then
            msg.RegistroLRCobros = Result.VtosSII
            VtosExpertis = Result.VtosExpertis
        End If

        Dim log As LogProcess
        log = services.GetService(Of LogProcess)()

        ' The log is attached so the caller sees the per-invoice failures that
        ' GetRegistrosCobrosEmitidos recorded in the shared LogProcess.
        Dim r As New DataSuministroCobrosEmitidosResult(msg, VtosExpertis)
        r.Log = log

        Return r
    End Function

    ''' <summary>
    ''' Returns Nothing when the header query text is empty or ValidarDatosCabecera rejects the
    ''' table, because the function then falls through without a Return.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraCobrosEmitidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As CobrosEmitidos.CabeceraSiiCobrosPagos

        Dim dtCabecera As DataTable, cabecera As CobrosEmitidos.CabeceraSiiCobrosPagos
        Dim cab As SIIAuxTypes.CabeceraSii

        Dim sql As String = VTOS_EMITIDOS_VIEWS.CabeceraAltas

        If Length(sql) > 0 Then

            dtCabecera = New DataEngine().Filter(sql, New Filter())

            If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then

                ' Only the first row of the header table is used.
                cab = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

                cabecera = New CobrosEmitidos.CabeceraSiiCobrosPagos

                ' The fields are copied one by one because the general SII header and the
                ' collections header are distinct types.
                cabecera.IDVersionSii = cab.IDVersionSii

                Dim titular As New CobrosEmitidos.PersonaFisicaJuridicaESType

                titular.NIF = cab.Titular.NIF
                titular.NIFRepresentante = cab.Titular.NIFRepresentante
                titular.NombreRazon = cab.Titular.NombreRazon

                cabecera.Titular = titular

                Return cabecera
            End If
        End If

    End Function

    ''' <summary>
    ''' Groups the loaded rows by invoice, for example rows with IDFactura 10, 10 and 12 give two
    ''' records. An exception while building one invoice is logged with its number and that invoice
    ''' is left out, while the loop goes on with the rest.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosCobrosEmitidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As DataGetRegistrosCobrosEmitidosResult
        ' Distinct gives exactly one iteration, and so one record, per invoice.
        Dim lstFacEnviadas As List(Of Integer) = (From c As DataRow In data.dtVencimientos Select CInt(c("IDFactura"))).Distinct.ToList

        Dim view As DataTable
        Dim MessagesLrCobros(-1) As CobrosEmitidos.LRCobrosEmitidasType
        Dim VtosExpertis As New Hashtable

        For Each idCab As Integer In lstFacEnviadas
            Try
                ' The table holds only this invoice's rows and is never empty, because idCab was
                ' taken from these same rows.
                view = (From c As DataRow In data.dtVencimientos Where c("IDFactura") = idCab Select c).ToList.CopyToDataTable

                Dim lr As New CobrosEmitidos.LRCobrosEmitidasType()
                ' The invoice identity is read from the first row, since all rows in the view
                ' share the same IDFactura.
                lr.IDFactura = ProcessServer.ExecuteTask(Of DataRow, CobrosEmitidos.IDFacturaExpedidaBCType)(AddressOf GetIDFactura, view.Rows(0), services)

                ' This separate copy is used only to compute the hashtable key, and it stays
                ' Nothing when no identifier was produced.
                Dim idFactura As CobrosEmitidos.IDFacturaExpedidaBCType = Nothing
                If Not lr.IDFactura Is Nothing Then
                    idFactura = New CobrosEmitidos.IDFacturaExpedidaBCType
                    idFactura.IDEmisorFactura = New CobrosEmitidos.IDFacturaExpedidaBCTypeIDEmisorFactura
                    idFactura.IDEmisorFactura.NIF = lr.IDFactura.IDEmisorFactura.NIF
                    idFactura.NumSerieFacturaEmisor = lr.IDFactura.NumSerieFacturaEmisor
                    idFactura.FechaExpedicionFacturaEmisor = lr.IDFactura.FechaExpedicionFacturaEmisor
                End If

                ' As a side effect, GetCobrosEmitidosFra appends each row's IDCobro to the shared
                ' ListaCobrosEnviados.CobrosFactura.
                lr.Cobros = ProcessServer.ExecuteTask(Of DataTable, CobrosEmitidos.DatosPagoCobroType())(AddressOf GetCobrosEmitidosFra, view, services)


                Dim info As ListaCobrosEnviados
                info = services.GetService(Of ListaCobrosEnviados)()

                Dim sIDSII As String = ProcessServer.ExecuteTask(Of CobrosEmitidos.IDFacturaExpedidaBCType, String)(AddressOf SII_CobrosEmitidosGeneral.GetIDSIIKey, idFactura, services)
                ' The accumulated IDs must be captured before the reset below. ReDim Preserve
                ' assigns a new empty array to the field, so the array already handed to dato is
                ' not altered by the reset.
                Dim dato As New DataInfoVencimientos(idCab, info.CobrosFactura)
                ' The key uses the same GetIDSIIKey as the response handler, and a repeated key
                ' replaces the earlier entry.
                VtosExpertis(sIDSII) = dato
                ReDim Preserve info.CobrosFactura(-1)

                ' Grows the array by one and fills the new last slot; the same append pattern is
                ' used for every array in this class.
                ReDim Preserve MessagesLrCobros(MessagesLrCobros.Length)
                MessagesLrCobros(MessagesLrCobros.Length - 1) = lr

            Catch ex As Exception
                ' Clears IDs gathered for the failed invoice so they are not attributed to the
                ' next one.
                Dim listaError As ListaCobrosEnviados = services.GetService(Of ListaCobrosEnviados)()
                ReDim Preserve listaError.CobrosFactura(-1)
                Dim strIDFacturaError As String = String.Empty
                ' The invoice number in the message comes from the first row, or is empty when no
                ' rows are available.
                If Not view Is Nothing AndAlso view.Rows.Count > 0 Then strIDFacturaError = view.Rows(0)("NFactura")

                Dim errorService As New ClassErrors
                errorService.MessageError = AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}").ParseFormatString(Quoted(strIDFacturaError), vbNewLine, ex.Message)

                Dim log As LogProcess
                log = services.GetService(Of LogProcess)()
                ' The error is appended to the shared log, which
                ' PrepararMensajeSuministroCobrosEmitidos later returns.
                ReDim Preserve log.Errors(log.Errors.Count)
                log.Errors(log.Errors.Count - 1) = errorService
            End Try
        Next

        Return New DataGetRegistrosCobrosEmitidosResult(MessagesLrCobros, VtosExpertis)

    End Function

    ''' <summary>
    ''' Converts the general invoice identifier (issuer NIF, series number, issue date) into the
    ''' collections message type.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As CobrosEmitidos.IDFacturaExpedidaBCType
        Dim datos As SIIAuxTypes.IDFacturaNIF
        datos = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaNIF)(AddressOf SIIAuxTypes.GetIDFacturaNIF, data, services)

        Dim idFactura As New CobrosEmitidos.IDFacturaExpedidaBCType
        Dim idEmisor As New CobrosEmitidos.IDFacturaExpedidaBCTypeIDEmisorFactura
        idEmisor.NIF = datos.IDEmisorFactura
        idFactura.IDEmisorFactura = idEmisor

        idFactura.NumSerieFacturaEmisor = datos.NumSerieFacturaEmisor
        idFactura.FechaExpedicionFacturaEmisor = datos.FechaExpedicionFacturaEmisor

        Return idFactura
    End Function

    ''' <summary>
    ''' Produces one payment entry per row and sets each optional field only when its column has a
    ''' value. Returns Nothing for a table with no rows, since the final If then falls through.
    ''' </summary>
    <Task()> Public Shared Function GetCobrosEmitidosFra(ByVal data As DataTable, ByVal services As ServiceProvider) As CobrosEmitidos.DatosPagoCobroType()

        Dim info As ProcInfoSuministroCobrosEmitidos
        info = services.GetService(Of ProcInfoSuministroCobrosEmitidos)()

        Dim cobrosFra(-1) As CobrosEmitidos.DatosPagoCobroType
        Dim lista As ListaCobrosEnviados
        lista = services.GetService(Of ListaCobrosEnviados)()

        For Each row As DataRow In data.Rows
            Dim detalleCobro As New CobrosEmitidos.DatosPagoCobroType

            If Length(row("Fecha")) > 0 Then detalleCobro.Fecha = CStr(row("Fecha"))

            Dim signo As Integer = 1
            ' For a cancellation, an Importe of 150.5 becomes -150.5 before formatting.
            If info.Anulacion Then signo = -1

            If Length(row("Importe")) > 0 Then detalleCobro.Importe = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, signo * row("Importe"), services)

            If Length(row("Medio")) > 0 Then
                Dim enumerado As New DataGetEnumeradoSIILista(enumSIIListaCodigos.MedioPagoCobro, CStr(row("Medio")))
                Dim ienum As Integer = ProcessServer.ExecuteTask(Of DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, enumerado, services)
                ' A result of -1 means the code has no SII mapping, so Medio keeps its default
                ' value.
                If ienum <> -1 Then
                    detalleCobro.Medio = CType(ienum, CobrosEmitidos.MedioPagoType)
                End If
            End If
            If Length(row("Cuenta_O_Medio")) > 0 Then detalleCobro.Cuenta_O_Medio = CStr(row("Cuenta_O_Medio"))

            ReDim Preserve cobrosFra(cobrosFra.Length)
            cobrosFra(cobrosFra.Length - 1) = detalleCobro

            ' Records the IDCobro for GetRegistrosCobrosEmitidos, which reads and then clears this
            ' list after each invoice.
            ReDim Preserve lista.CobrosFactura(lista.CobrosFactura.Length)
            lista.CobrosFactura(lista.CobrosFactura.Length - 1) = CInt(row("IDCobro"))
        Next

        If cobrosFra.Count > 0 Then

            Return cobrosFra

        End If
    End Function

    ''' <summary>
    ''' Updates the send header with the response file name, state and CSV. It adds one line row per
    ''' response entry and one detail row per collection linked to it, then saves all three tables
    ''' in one transaction. Returns Nothing without writing anything when the response is Nothing.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroCobrosEmitidos(ByVal data As DataTratarRespuestaSuministroCobrosEmitidos, ByVal services As ServiceProvider) As LogProcess

        If Not data.Result Is Nothing Then
            Dim viewEnvio As DataTable
            Dim viewEnvioLinea As DataTable
            Dim viewEnvioLineaDetalle As DataTable
            Dim log As LogProcess
            Dim datoSII As CobrosEmitidos.RespuestaLRCobrosEmitidasType
            datoSII = data.Result

            Dim ficheroEnvio As New SIIControlEnvio

            viewEnvio = ficheroEnvio.SelOnPrimaryKey(data.IDSIIControlEnvio)
            ' If the header row is not found, the line rows are still created and saved.
            If viewEnvio.Rows.Count > 0 Then
                'Obtenemos la cabecera del envio y lo actualizamos
                Dim rowEnvio As DataRow
                rowEnvio = viewEnvio.Rows(0)

                rowEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
                rowEnvio("EstadoEnvio") = CInt(datoSII.EstadoEnvio)

                If Length(datoSII.CSV) > 0 Then
                    rowEnvio("CSV") = datoSII.CSV
                End If
            End If

            viewEnvioLinea = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            ' Loads an empty table with the detail schema so that new rows can be added to it.
            viewEnvioLineaDetalle = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem())

            'Recorremos las lineas de la respuesta y sus errores y almacenamos en la BD
            log = services.GetService(Of LogProcess)()

            Dim rowEnvioLinea As DataRow

            For Each dtRespuesta As CobrosEmitidos.RespuestaExpedidaCobroType In datoSII.RespuestaLinea
                Dim idFactura As CobrosEmitidos.IDFacturaExpedidaBCType
                idFactura = dtRespuesta.IDFactura

                Dim idSII As String
                ' The key must be built the same way as in GetRegistrosCobrosEmitidos, or the
                ' VtosEnviados lookup below finds nothing.
                idSII = ProcessServer.ExecuteTask(Of CobrosEmitidos.IDFacturaExpedidaBCType, String)(AddressOf SII_CobrosEmitidosGeneral.GetIDSIIKey, idFactura, services)

                ' This GUID links the line row to its detail rows.
                Dim idControlEnvioLinea As Guid = Guid.NewGuid()

                'Obtenemos la cabecera de linea del envio y lo actualizamos
                rowEnvioLinea = viewEnvioLinea.NewRow()

                rowEnvioLinea("IDSIIControlEnvioLinea") = idControlEnvioLinea
                rowEnvioLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                rowEnvioLinea("IDEmisor") = idFactura.IDEmisorFactura.NIF
                rowEnvioLinea("NumSerieFacturaEmisor") = idFactura.NumSerieFacturaEmisor

                Dim FechaFacturaExpedicionEmisor As DateTime
                FechaFacturaExpedicionEmisor = ProcessServer.ExecuteTask(Of String, DateTime)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, idFactura.FechaExpedicionFacturaEmisor, services)

                ' The date is stored only when the conversion gave a value other than
                ' Date.MinValue.
                If Nz(FechaFacturaExpedicionEmisor, Date.MinValue) <> Date.MinValue Then

                    rowEnvioLinea("FechaFacturaExpedicionEmisor") = FechaFacturaExpedicionEmisor

                End If

                rowEnvioLinea("EstadoRegistro") = dtRespuesta.EstadoRegistro

                ' Incorrect and partly correct entries go to the log errors, correct ones to the
                ' created elements, and any other state adds nothing.
                Select Case dtRespuesta.EstadoRegistro
                    Case CobrosEmitidos.EstadoRegistroType.Incorrecto, CobrosEmitidos.EstadoRegistroType.ParcialmenteCorrecto
                        Dim errorSii As New ClassErrors(idFactura.NumSerieFacturaEmisor, dtRespuesta.DescripcionErrorRegistro)
                        ReDim Preserve log.Errors(log.Errors.Count)
                        log.Errors(log.Errors.Count - 1) = errorSii
                    Case CobrosEmitidos.EstadoRegistroType.Correcto
                        Dim createdElement As New CreateElement
                        createdElement.NElement = idFactura.NumSerieFacturaEmisor
                        ReDim Preserve log.CreatedElements(log.CreatedElements.Count)
                        log.CreatedElements(log.CreatedElements.Count - 1) = createdElement
                End Select

                If Length(dtRespuesta.CodigoErrorRegistro) > 0 Then rowEnvioLinea("CodigoError") = dtRespuesta.CodigoErrorRegistro
                If Length(dtRespuesta.DescripcionErrorRegistro) > 0 Then rowEnvioLinea("DescripcionError") = dtRespuesta.DescripcionErrorRegistro

                ' A response line with no matching key gets no IDFacturaCobro and no detail rows.
                If data.VtosEnviados.ContainsKey(idSII) Then


                    Dim listaCobrosEnvio As DataInfoVencimientos
                    listaCobrosEnvio = CType(data.VtosEnviados(idSII), DataInfoVencimientos)

                    If Not listaCobrosEnvio Is Nothing Then


                        Dim idFacturaVto As Integer
                        idFacturaVto = listaCobrosEnvio.IDFactura
                        rowEnvioLinea("IDFacturaCobro") = idFacturaVto

                        Dim lidVtos() As Integer
                        lidVtos = listaCobrosEnvio.IDVencimientos
                        If Not lidVtos Is Nothing AndAlso lidVtos.Count > 0 Then
                            'Lista de vencimientos
                            For Each idVto As Integer In lidVtos
                                Dim rowEnvioLineaDetalle As DataRow
                                rowEnvioLineaDetalle = viewEnvioLineaDetalle.NewRow()
                                rowEnvioLineaDetalle("IDSIIControlEnvioLinea") = idControlEnvioLinea
                                rowEnvioLineaDetalle("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid()
                                rowEnvioLineaDetalle("IDCobro") = idVto

                                viewEnvioLineaDetalle.Rows.Add(rowEnvioLineaDetalle)
                            Next
                        End If

                    End If

                End If

                viewEnvioLinea.Rows.Add(rowEnvioLinea)

            Next

            'Actualiza los datos de sii contro, linea y detalle
            'Guarda los datos de retorno

            AdminData.BeginTx()
            ' Saves the header first, then the lines, then the details, so that parent rows are
            ' written before the rows that reference them.
            BusinessHelper.UpdateTable(viewEnvio)
            BusinessHelper.UpdateTable(viewEnvioLinea)
            BusinessHelper.UpdateTable(viewEnvioLineaDetalle)
            AdminData.CommitTx(True)

            Return log
        End If

    End Function

End Class
