' Builds the SII submission message for investment goods from selected record IDs, and later
' stores the SII response. PrepararMensajeSuministroBienesInversion loads the rows into
' data.dtBienesInversion. It then runs GetCabeceraBienesInversion for the header and
' GetRegistrosBienesInversion for the body, which calls GetIDFactura and GetBienInversionFactura
' for each row. Alongside the message it returns a hashtable from each record's SII key to the
' invoice ID and local record ID. TratarRespuestaSuministroBienesInversion receives that map as
' data.BienesRecibidos, links each response line back to local records and saves the control
' tables in one transaction. Per-record failures are appended to the shared LogProcess service
' instead of stopping the batch.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.BienesInversion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.SII.SIITypes
Imports System.Linq
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE

Public Class SII_SuministroBienesInversion

    <Task()> Public Shared Function PrepararMensajeSuministroBienesInversion(ByVal data As DataSuministroBienesInversion, ByVal services As ServiceProvider) As DataSuministroBienesInversionResult

        ' With no IDs the function exits without a value, so the caller gets Nothing and must
        ' handle it.
        If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

        Dim Max As Integer = New SIIParametro().SIINumMaxRegistros
        ' The limit comes from the SII parameters; with a limit of 100, a request with 101 IDs
        ' raises the error, so callers must split the IDs into pages themselves.
        If data.IDs.Count > Max Then ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(Max))

        ' The Or union combines one ID condition per item, so a row matching any of the requested
        ' IDs is returned.
        Dim filter As New Filter(FilterUnionOperator.Or)
        For Each Id As String In data.IDs
            filter.Add(New FilterItem("ID", Id))
        Next

        ' The rows are stored on data itself because GetRegistrosBienesInversion reads
        ' data.dtBienesInversion, so this assignment must happen before that task runs.
        data.dtBienesInversion = New DataEngine().Filter(BIENES_INVERSION_VIEWS.RegistrosDeclarar, filter, Nothing, Nothing, False, False)

        If Not data.dtBienesInversion Is Nothing AndAlso data.dtBienesInversion.Rows.Count > 0 Then

            Dim oSuministroLRBienesInversion As New SuministroLRBienesInversion
            ' The header does not depend on the selected rows and may come back Nothing when the
            ' operation type has no header view or validation rejects the data.
            oSuministroLRBienesInversion.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroBienesInversion, CabeceraSii)(AddressOf GetCabeceraBienesInversion, data, services)

            Dim dataGetRegistrosBienesInversion As DataGetRegistrosBienesInversionResult = ProcessServer.ExecuteTask(Of DataSuministroBienesInversion, DataGetRegistrosBienesInversionResult)(AddressOf GetRegistrosBienesInversion, data, services)

            ' Stays Nothing if no records result is returned, and the result object is then built
            ' without a key map.
            Dim hshBienesInversion As Hashtable
            If Not dataGetRegistrosBienesInversion Is Nothing Then
                oSuministroLRBienesInversion.RegistroLRBienesInversion = dataGetRegistrosBienesInversion.BienInverSII
                hshBienesInversion = dataGetRegistrosBienesInversion.BienInverExpertis
            End If

            ' This is the same LogProcess instance that GetRegistrosBienesInversion appends
            ' per-record errors to, so those errors reach the caller through result.Log.
            Dim log As LogProcess = services.GetService(Of LogProcess)
            Dim result As New DataSuministroBienesInversionResult(oSuministroLRBienesInversion, hshBienesInversion)
            result.Log = log

            Return result
        Else
            ' No matching rows for the given IDs yields Nothing rather than an empty message.
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Only Alta and Modificacion map to a header view; any other operation type leaves strView
    ''' empty and the function returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraBienesInversion(ByVal data As DataSuministroBienesInversion, ByVal services As ServiceProvider) As CabeceraSii
        Dim strView As String
        Select Case data.TipoOperacion
            Case enumSIITipoOperacion.Alta
                strView = BIENES_INVERSION_VIEWS.CabeceraAltas
            Case enumSIITipoOperacion.Modificacion
                strView = BIENES_INVERSION_VIEWS.CabeceraModif
        End Select
        If Length(strView) > 0 Then
            ' The view is queried with an empty filter, and only its first row is used, once
            ' ValidarDatosCabecera has accepted the table.
            Dim dt As DataTable = New DataEngine().Filter(strView, New Filter, Nothing, Nothing, False, False)
            If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dt, services) Then
                Dim datos As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dt.Rows(0), services)
                Dim cabecera As New CabeceraSii
                ' The auxiliary header values are cast into the message's enum types, so their
                ' numeric values must line up with the SII enumerations.
                cabecera.IDVersionSii = CType(datos.IDVersionSii, VersionSiiType)
                cabecera.TipoComunicacion = CType(datos.TipoComunicacion, ClaveTipoComunicacionType)

                Dim titular As New PersonaFisicaJuridicaESType
                titular.NIF = datos.Titular.NIF
                titular.NIFRepresentante = datos.Titular.NIFRepresentante
                titular.NombreRazon = datos.Titular.NombreRazon
                cabecera.Titular = titular

                Return cabecera
            Else
                Exit Function
            End If
        Else
            Exit Function
        End If
    End Function

    <Task()> Public Shared Function GetRegistrosBienesInversion(ByVal data As DataSuministroBienesInversion, ByVal services As ServiceProvider) As DataGetRegistrosBienesInversionResult
        ' Distinct invoice IDs in order of first appearance; rows for the same invoice are then
        ' processed together in the loop below.
        Dim lstIDsFacturaInversion As List(Of Integer) = (From r As DataRow In data.dtBienesInversion Select CInt(r("IDFactura"))).Distinct.ToList

        ' The arrays start empty and grow one slot at a time with ReDim Preserve.
        Dim aBienesInversion() As LRBienesInversionType = {}
        Dim aFacturasInversion() As LRFacturasRecibidasType = {}
        Dim hshBienesInversion As New Hashtable
        Dim aIDsActualizadosExpertis() As String = {}

        For Each IDFacturaInversion As Integer In lstIDsFacturaInversion
            Try
                ' Clone copies only the schema, so this table starts empty and receives only the
                ' rows of the current invoice via ImportRow.
                Dim dtFacturasInversion As DataTable = data.dtBienesInversion.Clone.Copy
                Dim Rows As List(Of DataRow) = (From r As DataRow In data.dtBienesInversion Where CInt(r("IDFactura")) = IDFacturaInversion Select r).ToList
                For Each row As DataRow In Rows
                    dtFacturasInversion.ImportRow(row)
                Next
                For Each drFacturaInversion As DataRow In dtFacturasInversion.Rows
                    Try
                        ' Reset for every row, so each DataInfoBienesInversion stored below holds
                        ' exactly one local record ID, that of the current row.
                        aIDsActualizadosExpertis = {}
                        Dim oBienInversion As New LRBienesInversionType
                        oBienInversion.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_BienesInversionGeneral.GetRegistroPeriodoImpositivo, drFacturaInversion, services)
                        oBienInversion.IDFactura = ProcessServer.ExecuteTask(Of DataRow, IDFacturaComunitariaType)(AddressOf GetIDFactura, drFacturaInversion, services)
                        oBienInversion.BienesInversion = ProcessServer.ExecuteTask(Of DataRow, BienDeInversionType)(AddressOf GetBienInversionFactura, drFacturaInversion, services)

                        ' Growing to the current Length adds one slot: an empty array becomes
                        ' length 1 and index Length - 1 = 0 receives the ID.
                        ReDim Preserve aIDsActualizadosExpertis(aIDsActualizadosExpertis.Length)
                        aIDsActualizadosExpertis(aIDsActualizadosExpertis.Length - 1) = drFacturaInversion("ID")
                        Dim InfoBienes As New DataInfoBienesInversion(IDFacturaInversion, aIDsActualizadosExpertis)

                        ' The key combines the invoice identification with the good's
                        ' identification and must match the key
                        ' TratarRespuestaSuministroBienesInversion derives from each response
                        ' line.
                        Dim dataBienesInversion As New DataGetIDSIIKey(oBienInversion.IDFactura, oBienInversion.BienesInversion.IdentificacionBien)
                        Dim sIDSII As String = ProcessServer.ExecuteTask(Of DataGetIDSIIKey, String)(AddressOf SII_BienesInversionGeneral.GetIDSIIKey, dataBienesInversion, services)
                        ' Assigning through the indexer overwrites any earlier entry with the same
                        ' key, so if two rows produce the same key only the last one is kept in
                        ' the map.
                        hshBienesInversion(sIDSII) = InfoBienes

                        ' The record is appended only after all building steps succeed, so a row
                        ' whose tasks throw is left out of the message.
                        ReDim Preserve aBienesInversion(aBienesInversion.Length)
                        aBienesInversion(aBienesInversion.Length - 1) = oBienInversion
                    Catch ex As Exception
                        Dim cError As New ClassErrors
                        ' The failing row is reported with its good identification and invoice
                        ' number, then the loop continues with the next row.
                        cError.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar el Bien {0} de la Factura {1}, no se enviará:{2}{3}"), Quoted(drFacturaInversion("IdentificacionBien")), Quoted(drFacturaInversion("NFactura")), vbCrLf, ex.Message)
                        Dim log As LogProcess = services.GetService(Of LogProcess)
                        ' Appends to the shared log's Errors array by growing it one slot and
                        ' filling the last index.
                        ReDim Preserve log.Errors(log.Errors.Count)
                        log.Errors(log.Errors.Count - 1) = cError
                    End Try
                Next
            Catch

            End Try
        Next

        Dim dtBienesSII As New DataGetRegistrosBienesInversionResult(aBienesInversion, hshBienesInversion)
        Return dtBienesSII
    End Function

    ''' <summary>
    ''' Returns the invoice identification in the message type; an emitter of the auxiliary
    ''' IDOtroType is converted through ConvertirOtroID, any other emitter value is passed through
    ''' unchanged.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaComunitariaType
        Dim idFacturaComunitaria As SIIAuxTypes.IDFacturaOtroID = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaOtroID)(AddressOf SIIAuxTypes.GetIDFacturaOtroID, data, services)

        Dim factComunitaria As New IDFacturaComunitariaType
        Dim IDEmisorFact As New IDFacturaComunitariaTypeIDEmisorFactura
        If TypeOf (idFacturaComunitaria.IDEmisorFactura) Is SIIAuxTypes.IDOtroType Then
            IDEmisorFact.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_BienesInversionGeneral.ConvertirOtroID, CType(idFacturaComunitaria.IDEmisorFactura, SIIAuxTypes.IDOtroType), services)
        Else
            IDEmisorFact.Item = idFacturaComunitaria.IDEmisorFactura
        End If
        ' The emitter name is set only when the counterparty name column has a value.
        If Length(data("ContraparteNombreRazon")) > 0 Then IDEmisorFact.NombreRazon = CStr(data("ContraparteNombreRazon"))
        factComunitaria.IDEmisorFactura = IDEmisorFact
        factComunitaria.NumSerieFacturaEmisor = idFacturaComunitaria.NumSerieFacturaEmisor
        factComunitaria.FechaExpedicionFacturaEmisor = idFacturaComunitaria.FechaExpedicionFacturaEmisor
        Return factComunitaria
    End Function

    ''' <summary>
    ''' Each optional field is copied only when its column has a value, so empty columns leave the
    ''' property unset; amounts are turned into strings through AplicarFormatoImporte.
    ''' </summary>
    <Task()> Public Shared Function GetBienInversionFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As BienDeInversionType
        Dim oBienInversion As New BienDeInversionType

        If Length(data("IdentificacionBien")) > 0 Then oBienInversion.IdentificacionBien = data("IdentificacionBien")
        If Length(data("FechaInicioUtilizacion")) > 0 Then oBienInversion.FechaInicioUtilizacion = data("FechaInicioUtilizacion")
        If Length(data("ProrrataAnualDefinitiva")) > 0 Then oBienInversion.ProrrataAnualDefinitiva = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data("ProrrataAnualDefinitiva"), services)
        If Length(data("RegularizacionAnualDeduccion")) > 0 Then oBienInversion.RegularizacionAnualDeduccion = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data("RegularizacionAnualDeduccion"), services)
        If Length(data("IdentificacionEntrega")) > 0 Then oBienInversion.IdentificacionEntrega = CType(data("IdentificacionEntrega"), String)
        If Length(data("RegDeduccionEfectuada")) > 0 Then oBienInversion.RegularizacionDeduccionEfectuada = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, data("RegDeduccionEfectuada"), services)

        Return oBienInversion
    End Function

    ''' <summary>
    ''' Records an SII response: updates the control header, adds one control line per response
    ''' record plus detail rows for the linked local IDs, and reports line states in the log.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroBienesInversion(ByVal data As DataTratarRespuestaSuministroBienesInversion, ByVal services As ServiceProvider) As LogProcess
        If Not data.Result Is Nothing Then
            Dim response As RespuestaLRBienesInversionType = data.Result
            ' If the control header is not found, its updates are skipped but the lines and
            ' details are still saved.
            Dim dtControlEnvio As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)
            If dtControlEnvio.Rows.Count > 0 Then
                dtControlEnvio.Rows(0)("FicheroRecibido") = data.NombreFicheroRespuesta
                dtControlEnvio.Rows(0)("EstadoEnvio") = CInt(response.EstadoEnvio)
                If Length(response.CSV) > 0 Then dtControlEnvio.Rows(0)("CSV") = response.CSV
            End If
            Dim dtControlEnvioLinea As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio), Nothing, Nothing)
            ' NoRowsFilterItem gives an empty table with the detail schema, which only collects
            ' the new detail rows.
            Dim dtControlEnvioLineaDetalle As DataTable = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem(), Nothing, Nothing)
            Dim log As LogProcess = services.GetService(Of LogProcess)
            For Each responseLinea As RespuestaBienType In response.RespuestaLinea
                Dim IDFacturaComunitaria As IDFacturaComunitariaType = responseLinea.IDFactura
                Dim dataBienesInversion As New DataGetIDSIIKey(IDFacturaComunitaria, responseLinea.IdentificacionBien)
                ' Uses the same key function as during preparation, so it finds the entry stored
                ' in BienesRecibidos for this invoice and good.
                Dim sIDSII As String = ProcessServer.ExecuteTask(Of DataGetIDSIIKey, String)(AddressOf SII_BienesInversionGeneral.GetIDSIIKey, dataBienesInversion, services)

                ' One new Guid links the control line to all of its detail rows.
                Dim idSIIControlEnvioLinea As Guid = Guid.NewGuid
                Dim drControlEnvioLinea As DataRow = dtControlEnvioLinea.NewRow
                drControlEnvioLinea("IDSIIControlEnvioLinea") = idSIIControlEnvioLinea
                drControlEnvioLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                ' IDEmisor stores the ID of an IDOtroType emitter, or the emitter item itself
                ' otherwise.
                If TypeOf IDFacturaComunitaria.IDEmisorFactura.Item Is IDOtroType Then
                    drControlEnvioLinea("IDEmisor") = CType(IDFacturaComunitaria.IDEmisorFactura.Item, IDOtroType).ID
                Else
                    drControlEnvioLinea("IDEmisor") = IDFacturaComunitaria.IDEmisorFactura.Item
                End If
                drControlEnvioLinea("NombreRazon") = IDFacturaComunitaria.IDEmisorFactura.NombreRazon
                drControlEnvioLinea("NumSerieFacturaEmisor") = IDFacturaComunitaria.NumSerieFacturaEmisor
                Dim dFechaExpedicion As Date = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, IDFacturaComunitaria.FechaExpedicionFacturaEmisor, services)
                ' MinValue is treated as no usable date, and the column is then left empty.
                If Nz(dFechaExpedicion, Date.MinValue) <> Date.MinValue Then drControlEnvioLinea("FechaFacturaExpedicionEmisor") = dFechaExpedicion

                drControlEnvioLinea("EstadoRegistro") = responseLinea.EstadoRegistro
                If Length(responseLinea.CSV) > 0 Then drControlEnvioLinea("CSV") = responseLinea.CSV
                ' AceptadoConErrores and Incorrecto add an error with the invoice number and
                ' description, Correcto adds a created element, and any other state adds nothing
                ' to the log.
                Select Case responseLinea.EstadoRegistro
                    Case EstadoRegistroType.AceptadoConErrores, EstadoRegistroType.Incorrecto
                        Dim cError As New Cyrinex.Expertis.Business.General.ClassErrors _
                            (IDFacturaComunitaria.NumSerieFacturaEmisor, responseLinea.DescripcionErrorRegistro)
                        ReDim Preserve log.Errors(log.Errors.Count)
                        log.Errors(log.Errors.Count - 1) = cError
                    Case EstadoRegistroType.Correcto
                        Dim cCreateElement As New CreateElement
                        cCreateElement.NElement = IDFacturaComunitaria.NumSerieFacturaEmisor
                        ReDim Preserve log.CreatedElements(log.CreatedElements.Count)
                        log.CreatedElements(log.CreatedElements.Count - 1) = cCreateElement
                End Select
                If Length(responseLinea.CodigoErrorRegistro) > 0 Then drControlEnvioLinea("CodigoError") = responseLinea.CodigoErrorRegistro
                If Length(responseLinea.DescripcionErrorRegistro) > 0 Then drControlEnvioLinea("DescripcionError") = responseLinea.DescripcionErrorRegistro

                ' Response lines with no matching key are still saved, but without
                ' IDFacturaInversion and without detail rows.
                If data.BienesRecibidos.ContainsKey(sIDSII) Then
                    Dim InfoBienes As DataInfoBienesInversion = CType(data.BienesRecibidos(sIDSII), DataInfoBienesInversion)
                    If Not InfoBienes Is Nothing Then
                        Dim idFacturaInversion As Integer = InfoBienes.IDFactura
                        drControlEnvioLinea("IDFacturaInversion") = idFacturaInversion

                        Dim aIDsActualizadosExpertis() As String = InfoBienes.IDElementos
                        ' Adds one detail row per stored local ID; entries built during
                        ' preparation hold one ID each.
                        If Not aIDsActualizadosExpertis Is Nothing AndAlso aIDsActualizadosExpertis.Count > 0 Then
                            For Each sIDActualizadoExpertis As String In aIDsActualizadosExpertis
                                Dim drControlEnvioLineaDetalle As DataRow = dtControlEnvioLineaDetalle.NewRow
                                drControlEnvioLineaDetalle("IDSIIControlEnvioLinea") = idSIIControlEnvioLinea
                                drControlEnvioLineaDetalle("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid
                                drControlEnvioLineaDetalle("IDElemento") = sIDActualizadoExpertis
                                dtControlEnvioLineaDetalle.Rows.Add(drControlEnvioLineaDetalle)
                            Next
                        End If
                    End If
                End If
                dtControlEnvioLinea.Rows.Add(drControlEnvioLinea)
            Next

            ' Header, lines and details are saved in that order inside one transaction, so lines
            ' and details are written together with the header.
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(dtControlEnvio)
            BusinessHelper.UpdateTable(dtControlEnvioLinea)
            BusinessHelper.UpdateTable(dtControlEnvioLineaDetalle)
            AdminData.CommitTx(True)

            Return log
        Else
            ' With no response result the function returns Nothing and nothing is saved.
            Exit Function
        End If
    End Function

End Class
