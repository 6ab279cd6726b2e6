' Builds the SII submission of payments on received invoices and records the service's response to
' it. PrepararMensajeSuministroPagosRecibidos checks the batch size, sets the annulment flag on
' the shared ProcInfoSuministroPagosRecibidos and loads the rows for the requested payment IDs. It
' then asks GetCabeceraPagosRecibidos for the header and GetRegistrosPagosRecibidos for one record
' per invoice, which are built from GetIDFactura and GetPagosRecibidosFra. Payment IDs pass
' through the ListaPagosRecibidos service into a hashtable keyed by GetIDSIIKey.
' TratarRespuestaSuministroPagosRecibidos later uses that same key to tie each response line back
' to its payments and saves the control tables in one transaction.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.PagosRecibidos
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Every member is a shared Task function taking a data object and the ServiceProvider. They
''' coordinate only through the services they fetch from it: ProcInfoSuministroPagosRecibidos,
''' ListaPagosRecibidos and LogProcess.
''' </summary>
Public Class SII_SuministroPagosRecibidos

#Region " PrepararMensajeSuministroPagosRecibidos "

    ''' <summary>
    ''' Returns Nothing when no IDs are given or no rows match them. Otherwise returns the header
    ''' and records together with the hashtable of Expertis payment IDs per SII invoice key, plus
    ''' the shared log.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroPagosRecibidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As DataSuministroPagosRecibidosResult
        If data Is Nothing OrElse data.IDVencimientos Is Nothing OrElse data.IDVencimientos.Count = 0 Then Exit Function
        ' comprobamos que no vayamos por encima del maximo que podemos enviar en una declaración
        Dim maxElementos As Integer = New SIIParametro().SIINumMaxRegistros
        ' The batch is rejected as a whole rather than truncated. With a limit of 10000, for
        ' example, 10001 IDs raise the error before anything is read.
        If data.IDVencimientos.Count > maxElementos Then ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(CStr(maxElementos)))

        Dim procInfoSuministroPagosRecibidos As ProcInfoSuministroPagosRecibidos = services.GetService(Of ProcInfoSuministroPagosRecibidos)()
        ' This must be set before the records are built, because GetPagosRecibidosFra reads it to
        ' flip the sign of every amount.
        procInfoSuministroPagosRecibidos.Anulacion = (data.TipoOperacion = enumSIITipoOperacion.Anulacion)

        ' Obtenemos los registros de VencimientosRecibidos
        Dim filtro As New Filter(FilterUnionOperator.Or)
        ' The filter ORs one equality per payment ID, so a duplicate ID adds a redundant condition
        ' but matches no extra rows.
        For Each idPago As Integer In data.IDVencimientos
            filtro.Add(New FilterItem("IDPago", idPago))
        Next
        ' The rows are stored on data so that GetRegistrosPagosRecibidos can group them by
        ' invoice. IDs that no longer match any row are silently dropped.
        data.dtVencimientos = New DataEngine().Filter(VTOS_RECIBIDOS_VIEWS.RegistrosDeclarar, filtro)

        If Not data.dtVencimientos Is Nothing AndAlso data.dtVencimientos.Rows.Count > 0 Then
            Dim suministroLRPagosRecibidas As New SuministroLRPagosRecibidas()
            Dim vtosExpertis As Hashtable = Nothing

            ' Obtención de la Cabecera
            suministroLRPagosRecibidas.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroVencimientos, CabeceraSiiCobrosPagos)( _
                AddressOf GetCabeceraPagosRecibidos, _
                data, _
                services)
            ' Obtención de los registros de Pagos Recibidos
            Dim dataGetRegistrosPagosRecibidosResult As DataGetRegistrosPagosRecibidosResult = ProcessServer.ExecuteTask(Of DataSuministroVencimientos, DataGetRegistrosPagosRecibidosResult)( _
                AddressOf GetRegistrosPagosRecibidos, _
                data, _
                services)

            ' A Nothing result leaves the record list unset and vtosExpertis as Nothing in the
            ' returned object.
            If Not dataGetRegistrosPagosRecibidosResult Is Nothing Then
                suministroLRPagosRecibidas.RegistroLRPagos = dataGetRegistrosPagosRecibidosResult.VtosSII
                vtosExpertis = dataGetRegistrosPagosRecibidosResult.VtosExpertis
            End If

            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim result As New DataSuministroPagosRecibidosResult(suministroLRPagosRecibidas, vtosExpertis)
            result.Log = log
            Return result
        End If
    End Function

#End Region

#Region " Cabecera "

    ''' <summary>
    ''' Returns Nothing when the view name is empty or when ValidarDatosCabecera rejects the
    ''' configuration. In that case the submission carries no header.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraPagosRecibidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As CabeceraSiiCobrosPagos
        Dim viewName As String = VTOS_RECIBIDOS_VIEWS.CabeceraAltas
        If Length(viewName) > 0 Then
            ' An empty Filter reads the whole configuration view, and only its first row is used
            ' below.
            Dim dtCabeceraConfig As DataTable = New DataEngine().Filter(viewName, New Filter())

            If Not ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabeceraConfig, services) Then
                Exit Function
            End If

            Dim infoCabeceraSII As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabeceraConfig.Rows(0), services)

            Dim cabecera As New CabeceraSiiCobrosPagos
            cabecera.IDVersionSii = infoCabeceraSII.IDVersionSii

            Dim datosTitular As New PersonaFisicaJuridicaESType
            datosTitular.NIF = infoCabeceraSII.Titular.NIF
            datosTitular.NIFRepresentante = infoCabeceraSII.Titular.NIFRepresentante
            datosTitular.NombreRazon = infoCabeceraSII.Titular.NombreRazon

            cabecera.Titular = datosTitular
            Return cabecera
        End If
    End Function

#End Region

#Region " Registros "

    ''' <summary>
    ''' Groups the loaded rows by IDFactura and produces one LRPagosEmitidasType per invoice. An
    ''' invoice that throws is logged and skipped, so the remaining invoices are still sent.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosPagosRecibidos(ByVal data As DataSuministroVencimientos, ByVal services As ServiceProvider) As DataGetRegistrosPagosRecibidosResult
        ' Ésta será la llave en el hashtable vtosExpertis
        Dim listaIDFac As List(Of Integer) = _
            (From row In data.dtVencimientos _
             Select CInt(row("IDFactura")) Distinct).ToList()

        ' Datos del envío que se van a devolver
        Dim vencimientosSII As LRPagosEmitidasType() = {}
        ' Maps the SII invoice key to DataInfoVencimientos. If two invoices yield the same key,
        ' the later one overwrites the earlier.
        Dim vencimientosExpertis As New Hashtable

        For Each idFac As Integer In listaIDFac
            Dim dtPagosRecibidosFra As DataTable
            Try
                ' Obtener los vencimientos de la factura
                dtPagosRecibidosFra = _
                    (From row In data.dtVencimientos _
                     Where row("IDFactura") = idFac _
                     Select row).ToList().CopyToDataTable()

                ' Se crea una única instancia del Tipo LRPagosEmitidas por cada factura
                Dim LRPagosEmitidas As New LRPagosEmitidasType()
                ' Every row of one invoice carries the same invoice data, so the first row is
                ' enough to identify it.
                LRPagosEmitidas.IDFactura = ProcessServer.ExecuteTask(Of DataRow, IDFacturaRecibidaNombreBCType)(AddressOf GetIDFactura, dtPagosRecibidosFra.Rows(0), services)
                Dim idFra As IDFacturaRecibidaNombreBCType = LRPagosEmitidas.IDFactura
                ' Componemos los pagos realizados de cada Factura
                LRPagosEmitidas.Pagos = ProcessServer.ExecuteTask(Of DataTable, DatosPagoCobroType())(AddressOf GetPagosRecibidosFra, dtPagosRecibidosFra, services)
                ' Pasamos únicamente los datos imprescindibles para montar el XML mediante serialización
                Dim vtoExpertisItem As ListaPagosRecibidos = services.GetService(Of ListaPagosRecibidos)()
                ' The key is computed from the same IDFacturaRecibidaNombreBCType that is
                ' serialised. TratarRespuestaSuministroPagosRecibidos rebuilds it from the
                ' response's IDFactura, which is how the payments are found again.
                Dim IDSiiKey As String = ProcessServer.ExecuteTask(Of IDFacturaRecibidaNombreBCType, String)(AddressOf SII_PagosRecibidosGeneral.GetIDSIIKey, idFra, services)

                ' vtoExpertisItem.PagosFactura now holds the IDPago values that
                ' GetPagosRecibidosFra appended for this invoice.
                Dim infoDataInfoVtos As New DataInfoVencimientos(idFac, vtoExpertisItem.PagosFactura)
                vencimientosExpertis(IDSiiKey) = infoDataInfoVtos

                ' ReDim assigns a new empty array to the field, so the next invoice starts without
                ' IDs. The array handed to DataInfoVencimientos above keeps its contents.
                ReDim Preserve vtoExpertisItem.PagosFactura(-1)

                ' The array grows by one element for each successful invoice. Failed invoices are
                ' never added, so its order follows listaIDFac minus those failures.
                ReDim Preserve vencimientosSII(vencimientosSII.Length)
                vencimientosSII(vencimientosSII.Length - 1) = LRPagosEmitidas
            Catch ex As Exception
                Dim vtoPagosFallidos As ListaPagosRecibidos = services.GetService(Of ListaPagosRecibidos)()
                ' Clears any IDs the failing invoice had already appended, so they are not
                ' attributed to the next invoice.
                ReDim Preserve vtoPagosFallidos.PagosFactura(-1)
                Dim errorControl As New ClassErrors

                Dim idFactura As String = String.Empty
                ' The invoice number stays empty if the error happened before the invoice's rows
                ' were copied.
                If Not dtPagosRecibidosFra Is Nothing AndAlso dtPagosRecibidosFra.Rows.Count > 0 Then
                    idFactura = CStr(dtPagosRecibidosFra.Rows(0)("NFactura"))
                End If

                errorControl.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}"), _
                    Quoted(idFactura), vbNewLine, ex.Message)

                Dim log As LogProcess = services.GetService(Of LogProcess)()
                ' log.Errors grows by one slot and the new error goes in the last position. The
                ' same append pattern is used for every log array in this class.
                ReDim Preserve log.Errors(log.Errors.Count)
                log.Errors(log.Errors.Count - 1) = errorControl
            End Try
        Next

        Dim result As New DataGetRegistrosPagosRecibidosResult(vencimientosSII, vencimientosExpertis)
        Return result
    End Function

#End Region

#Region " Lista de Pagos de cada Factura "

    ''' <summary>
    ''' Returns Nothing rather than an empty array when the table has no rows. As a side effect it
    ''' appends each row's IDPago to the shared ListaPagosRecibidos, which the caller reads and then
    ''' resets.
    ''' </summary>
    <Task()> Public Shared Function GetPagosRecibidosFra(ByVal data As DataTable, ByVal services As ServiceProvider) As DatosPagoCobroType()
        Dim procInfoSuministroPagosRecibidos As ProcInfoSuministroPagosRecibidos = services.GetService(Of ProcInfoSuministroPagosRecibidos)()
        ' Inicializamos la variable que contendrá los pagos realizados de cada factura
        Dim pagosRecibidos As DatosPagoCobroType() = {}
        Dim vtoExpertis As ListaPagosRecibidos = services.GetService(Of ListaPagosRecibidos)()
        For Each rw As DataRow In data.Rows
            ' Obtenemos el item que vamos a añadir a la lista de pagos recibidos
            Dim item As New DatosPagoCobroType()

            ' Empty columns are left unset on the item, so they are omitted from the serialised
            ' payment rather than sent blank.
            If Length(rw("Fecha")) > 0 Then
                item.Fecha = CStr(rw("Fecha"))
            End If
            ' Si se trata de una anulación, el importe se envía con signo negativo
            Dim signoImporte As Integer = 1
            ' For example, an annulment of a payment whose Importe is 150.5 sends -150.5 to
            ' AplicarFormatoImporte.
            If procInfoSuministroPagosRecibidos.Anulacion Then signoImporte = -1

            If Length(rw("Importe")) > 0 Then
                item.Importe = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(signoImporte * rw("Importe")), services)
            End If

            If Length(rw("Medio")) > 0 Then
                Dim idEnu As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, _
                        New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.MedioPagoCobro, CStr(rw("Medio"))), _
                        services)
                ' -1 means the Medio code was not found in the MedioPagoCobro list, and Medio is
                ' then left unset.
                If idEnu <> -1 Then
                    item.Medio = idEnu
                End If
            End If

            If Length(rw("Cuenta_O_Medio")) > 0 Then
                item.Cuenta_O_Medio = CStr(rw("Cuenta_O_Medio"))
            End If

            ReDim Preserve pagosRecibidos(pagosRecibidos.Length)
            pagosRecibidos(pagosRecibidos.Length - 1) = item

            ' Pasamos únicamente los datos imprescindibles para montar el XML mediante serialización
            ReDim Preserve vtoExpertis.PagosFactura(vtoExpertis.PagosFactura.Length)
            ' IDs are appended in the same row order as the payments, one for each item added
            ' above.
            vtoExpertis.PagosFactura(vtoExpertis.PagosFactura.Length - 1) = CInt(rw("IDPago"))
        Next

        If pagosRecibidos.Count > 0 Then
            Return pagosRecibidos
        End If
    End Function

#End Region

#Region " ID de la Factura "

    ''' <summary>
    ''' Builds the invoice identity in the serialisable SII type from the generic one that
    ''' GetIDFacturaOtroID reads from the row.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaRecibidaNombreBCType
        Dim infoIDFactura As SIIAuxTypes.IDFacturaOtroID = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaOtroID)(AddressOf SIIAuxTypes.GetIDFacturaOtroID, data, services)

        ' Los datos que vamos a devolver
        Dim infoIDFactura2 As New IDFacturaRecibidaNombreBCType
        Dim infoIDEmisorFactura As New IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ' A foreign identifier has to be converted to the SII IDOtroType. Any other value, such as
        ' a fiscal ID, is assigned to Item unchanged.
        If TypeOf infoIDFactura.IDEmisorFactura Is SIIAuxTypes.IDOtroType Then
            ' Es del tipo Otro
            infoIDEmisorFactura.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_PagosRecibidosGeneral.ConvertirOtroID, CType(infoIDFactura.IDEmisorFactura, SIIAuxTypes.IDOtroType), services)
        Else
            ' Es del tipo ID Fiscal
            infoIDEmisorFactura.Item = infoIDFactura.IDEmisorFactura
        End If
        infoIDFactura2.IDEmisorFactura = infoIDEmisorFactura

        ' The counterpart name is only set when present, otherwise NombreRazon keeps whatever the
        ' new object holds.
        If Length(data("ContraparteNombreRazon")) > 0 Then
            infoIDFactura2.IDEmisorFactura.NombreRazon = CStr(data("ContraparteNombreRazon"))
        End If

        infoIDFactura2.NumSerieFacturaEmisor = infoIDFactura.NumSerieFacturaEmisor
        infoIDFactura2.FechaExpedicionFacturaEmisor = infoIDFactura.FechaExpedicionFacturaEmisor

        Return infoIDFactura2
    End Function

#End Region

#Region " Tratar Respuesta "

    ''' <summary>
    ''' Returns Nothing when there is no response. Otherwise it updates the control header and adds
    ''' one line per response record, with a detail row for each payment sent in it. It saves all of
    ''' this in one transaction and returns the log filled with per-record errors and accepted
    ''' invoices.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroPagosRecibidos(ByVal data As DataTratarRespuestaSuministroPagosRecibidos, ByVal services As ServiceProvider) As LogProcess
        If Not data.Result Is Nothing Then
            Dim resultado As RespuestaLRPagosRecibidasType = data.Result
            ' Actualizar SIIControlEnvio
            Dim dtControlEnvio As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)
            ' A missing control header row is not an error; the lines are still inserted.
            If dtControlEnvio.Rows.Count > 0 Then
                Dim dr As DataRow = dtControlEnvio.Rows(0)
                dr("FicheroRecibido") = data.NombreFicheroRespuesta
                dr("EstadoEnvio") = CInt(resultado.EstadoEnvio)
                If Length(resultado.CSV) > 0 Then dr("CSV") = resultado.CSV
            End If

            ' Actualizar SIIControlEnvioLinea
            Dim dtControlEnvioLinea As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            ' NoRowsFilterItem returns an empty table that carries the detail schema, so only new
            ' detail rows are saved.
            Dim dtControlEnvioLineaDetalle As DataTable = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem())

            Dim log As LogProcess = services.GetService(Of LogProcess)()
            For Each resultadoLinea As RespuestaRecibidaPagoType In resultado.RespuestaLinea
                ' This matches the key built in GetRegistrosPagosRecibidos only if the service
                ' echoes the same invoice identity that was sent.
                Dim infoIDSiiKey As String = ProcessServer.ExecuteTask(Of IDFacturaRecibidaNombreBCType, String)(AddressOf SII_PagosRecibidosGeneral.GetIDSIIKey, resultadoLinea.IDFactura, services)

                ' The generated Guid links this line to its detail rows before either is saved.
                Dim idControlEnvioLinea As Guid = Guid.NewGuid()
                Dim drLinea As DataRow = dtControlEnvioLinea.NewRow()
                drLinea("IDSIIControlEnvioLinea") = idControlEnvioLinea
                drLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                ' A foreign identifier stores only its ID. Any other item is stored as is.
                If TypeOf resultadoLinea.IDFactura.IDEmisorFactura.Item Is IDOtroType Then
                    drLinea("IDEmisor") = CType(resultadoLinea.IDFactura.IDEmisorFactura.Item, IDOtroType).ID
                Else
                    drLinea("IDEmisor") = resultadoLinea.IDFactura.IDEmisorFactura.Item
                End If

                drLinea("NumSerieFacturaEmisor") = resultadoLinea.IDFactura.NumSerieFacturaEmisor
                Dim fechaFacturaExpedicionEmisor As Date = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, resultadoLinea.IDFactura.FechaExpedicionFacturaEmisor, services)
                ' A date that cannot be parsed is assumed to come back as Date.MinValue, in which
                ' case the column is left null.
                If Nz(fechaFacturaExpedicionEmisor, Date.MinValue) <> Date.MinValue Then
                    drLinea("FechaFacturaExpedicionEmisor") = fechaFacturaExpedicionEmisor
                End If

                drLinea("EstadoRegistro") = resultadoLinea.EstadoRegistro
                ' Only rejected or partially accepted records go to log.Errors, and only correct
                ' ones become created elements. Any other status is recorded on the line but not
                ' logged.
                Select Case CType(resultadoLinea.EstadoRegistro, EstadoRegistroType)
                    Case EstadoRegistroType.AceptadoConErrores, EstadoRegistroType.Incorrecto
                        Dim errorControl As New ClassErrors(resultadoLinea.IDFactura.NumSerieFacturaEmisor, resultadoLinea.DescripcionErrorRegistro)
                        ReDim Preserve log.Errors(log.Errors.Count)
                        log.Errors(log.Errors.Count - 1) = errorControl

                    Case EstadoRegistroType.Correcto
                        Dim createElement As New CreateElement
                        createElement.NElement = resultadoLinea.IDFactura.NumSerieFacturaEmisor
                        ReDim Preserve log.CreatedElements(log.CreatedElements.Count)
                        log.CreatedElements(log.CreatedElements.Count - 1) = createElement
                End Select

                If Length(resultadoLinea.CodigoErrorRegistro) > 0 Then
                    drLinea("CodigoError") = resultadoLinea.CodigoErrorRegistro
                End If

                If Length(resultadoLinea.DescripcionErrorRegistro) > 0 Then
                    drLinea("DescripcionError") = resultadoLinea.DescripcionErrorRegistro
                End If
                ' Obtenemos las lista de vencimientos identificados con el valor que usa el SII
                If data.VtosRecibidos.ContainsKey(infoIDSiiKey) Then
                    ' Lines whose key is absent from VtosRecibidos are saved without IDFacturaPago
                    ' and without detail rows.
                    Dim vto As DataInfoVencimientos = CType(data.VtosRecibidos.Item(infoIDSiiKey), DataInfoVencimientos)
                    ' Insertamos el registro de Control de Envío Línea
                    If Not vto Is Nothing Then
                        Dim idFa As Integer
                        idFa = vto.IDFactura
                        drLinea("IDFacturaPago") = idFa
                        Dim vtosArray As Integer() = vto.IDVencimientos
                        ' Insertamos los registros de Control de Envío Línea Detalle
                        If Not vtosArray Is Nothing AndAlso vtosArray.Count > 0 Then
                            ' Adds one detail row per IDPago sent for this invoice, all pointing
                            ' at the same line Guid.
                            For Each idPago As Integer In vtosArray
                                Dim drLineaDetalle As DataRow = dtControlEnvioLineaDetalle.NewRow()
                                drLineaDetalle("IDSIIControlEnvioLinea") = idControlEnvioLinea
                                drLineaDetalle("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid()
                                drLineaDetalle("IDPago") = idPago
                                dtControlEnvioLineaDetalle.Rows.Add(drLineaDetalle)
                            Next
                        End If
                    End If

                End If

                dtControlEnvioLinea.Rows.Add(drLinea)
            Next

            ' The three tables are written in parent-to-child order inside one transaction, so the
            ' details are saved after the lines whose Guid they reference.
            AdminData.BeginTx()

            BusinessHelper.UpdateTable(dtControlEnvio)
            BusinessHelper.UpdateTable(dtControlEnvioLinea)
            BusinessHelper.UpdateTable(dtControlEnvioLineaDetalle)

            AdminData.CommitTx(True)
            Return log
        End If
    End Function

#End Region

End Class
