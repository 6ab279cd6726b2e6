' Builds the SII cancellation message for intra-community operations and records the SII response
' to it. GetMensajeBajaOpIntracomunitarias loads the requested rows from the BajaSII view. It
' takes the header from GetCabeceraBajaOpIntracomunitarias and the per-invoice records from
' GetRegistrosBajaOpIntracomunitarias. The latter also fills a Hashtable keyed by
' SII_OpIntracomunitariasGeneral.GetIDSIIKey, which holds each invoice id, its element ids and
' whether it is a purchase or a sale. TratarRespuestaBajaOpIntracomunitarias uses the same key to
' match response lines against data.OpIntracomunitarias, then writes control rows and fills the
' LogProcess taken from the service provider. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine

Public Class SII_BajaOpIntracomunitarias


    ''' <summary>
    ''' Returns Nothing when no IDs are given or the view returns no rows. As a side effect it
    ''' stores the rows it loaded in data.dtRegsBaja, which later steps read.
    ''' </summary>
    <Task()> Public Shared Function GetMensajeBajaOpIntracomunitarias(ByVal data As DataBajaOpIntracomunitarias, ByVal services As ServiceProvider) As DataBajaOpIntracomunitariasResult
        If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

        ' The batch limit comes from SII parameters. A larger ID list is refused through
        ' GenerateError, with a message telling the caller to page the request.
        Dim intMaxRegistros As Integer = (New SIIParametro).SIINumMaxRegistros
        If data.IDs.Count > intMaxRegistros Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(intMaxRegistros))
        End If

        ' An Or filter with one ID item per requested id. For example, IDs {"A","B"} becomes ID =
        ' "A" Or ID = "B".
        Dim fltRegistros As New Filter(FilterUnionOperator.Or)
        For Each id As String In data.IDs
            fltRegistros.Add(New FilterItem("ID", id))
        Next
        data.dtRegsBaja = New DataEngine().Filter(OP_INTRACOMUNITARIAS_VIEWS.BajaSII, fltRegistros, Nothing, Nothing, False, False)
        If Not (data.dtRegsBaja Is Nothing OrElse data.dtRegsBaja.Rows.Count <= 0) Then

            Dim BajaOpComunitarias As New BajaLRDetOperacionIntracomunitaria

            ' The header is built from the whole filtered table. It is Nothing when header
            ' validation fails.
            BajaOpComunitarias.Cabecera = ProcessServer.ExecuteTask(Of DataTable, CabeceraSiiBaja)(AddressOf GetCabeceraBajaOpIntracomunitarias, data.dtRegsBaja, services)

            Dim RegistrosLR As DataGetRegistrosBajaOpIntracomunitariasResult = ProcessServer.ExecuteTask(Of DataTable, DataGetRegistrosBajaOpIntracomunitariasResult)(AddressOf GetRegistrosBajaOpIntracomunitarias, data.dtRegsBaja, services)
            Dim ElementosRegs As Hashtable = Nothing
            ' Without records, the result still carries the header but no record array and no key
            ' table.
            If Not RegistrosLR Is Nothing Then
                BajaOpComunitarias.RegistroLRBajaDetOperacionIntracomunitaria = RegistrosLR.FrasSII
                ElementosRegs = RegistrosLR.FrasExpertis
            End If
            Return New DataBajaOpIntracomunitariasResult(BajaOpComunitarias, ElementosRegs)
        End If
    End Function

    ''' <summary>
    ''' Validates the table first and returns Nothing if validation fails. Otherwise it copies the
    ''' SII version and the holder from the CabeceraSii built from the first row only.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraBajaOpIntracomunitarias(ByVal dtCabecera As DataTable, ByVal services As ServiceProvider) As CabeceraSiiBaja

        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
            Dim CabeceraAux As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

            Dim CabeceraSIICOM As New CabeceraSiiBaja
            CabeceraSIICOM.IDVersionSii = CabeceraAux.IDVersionSii

            Dim Titular As New PersonaFisicaJuridicaESType
            Titular.NIF = CabeceraAux.Titular.NIF
            Titular.NombreRazon = CabeceraAux.Titular.NombreRazon
            ' The representative NIF is set only when it is non-empty, so an empty value is never
            ' placed in the header.
            If Length(CabeceraAux.Titular.NIFRepresentante) > 0 Then Titular.NIFRepresentante = CabeceraAux.Titular.NIFRepresentante
            CabeceraSIICOM.Titular = Titular

            Return CabeceraSIICOM
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Produces one cancellation record per distinct IDFactura. An invoice that throws is logged in
    ''' LogProcess and skipped, and the loop moves on to the next invoice.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosBajaOpIntracomunitarias(ByVal dtRegsBaja As DataTable, ByVal services As ServiceProvider) As DataGetRegistrosBajaOpIntracomunitariasResult
        ' Several rows can belong to one invoice. For example, rows with IDFactura 5, 5 and 7 give
        ' the list [5, 7].
        Dim lstFacturas As List(Of Integer) = (From Fila In dtRegsBaja Select CInt(Fila("IDFactura"))).Distinct.ToList
        Dim hStbFrasSII As Hashtable
        ' Starts as an empty array and grows by one slot per successful invoice through ReDim
        ' Preserve.
        Dim ArrayRegs(-1) As LRBajaOperacionIntracomunitariaType
        hStbFrasSII = New Hashtable
        Dim Elementos(-1) As String
        Dim dtFras As DataTable
        Dim objFrasSII As DataInfoOpIntracomunitarias
        Dim sIDSIIKey As String

        For Each idNumFra As Integer In lstFacturas
            Try
                ' Reset for each invoice so that element ids from the previous invoice are not
                ' carried over.
                Elementos = New String() {}
                ' Every id in lstFacturas came from this same table, so this subset always has at
                ' least one row.
                dtFras = (From dr In dtRegsBaja Where dr.Item("IDFactura") = idNumFra Select dr).ToList.CopyToDataTable
                Dim FrasRegBaja As New LRBajaOperacionIntracomunitariaType

                ' The liquidation period and the invoice id are read from the invoice's first row
                ' only. Its other rows are expected to share these values.
                FrasRegBaja.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_OpIntracomunitariasGeneral.GetRegistroPeriodoImpositivo, dtFras.Rows(0), services)
                FrasRegBaja.IDFactura = ProcessServer.ExecuteTask(Of DataRow, IDFacturaComunitariaType)(AddressOf GetIDFactura, dtFras.Rows(0), services)

                ' Collects IdentificacionBien from every row of the invoice. For example, three
                ' rows give a three-element array.
                For Each dr As DataRow In dtFras.Rows
                    ReDim Preserve Elementos(Elementos.Length)
                    Elementos(Elementos.Length - 1) = CStr(dr.Item("IdentificacionBien"))
                Next

                ' The Compra column of the first row decides whether the entry is tagged Compra or
                ' Venta.
                objFrasSII = New DataInfoOpIntracomunitarias(idNumFra, Elementos, IIf(CBool(dtFras.Rows(0).Item("Compra")), enumSIIOpIntracomunitaria.Compra, enumSIIOpIntracomunitaria.Venta))
                sIDSIIKey = ProcessServer.ExecuteTask(Of IDFacturaComunitariaType, String)(AddressOf SII_OpIntracomunitariasGeneral.GetIDSIIKey, FrasRegBaja.IDFactura, services)
                ' Assigning through the indexer overwrites any earlier entry, so if two invoices
                ' produce the same key, the last one wins.
                hStbFrasSII(sIDSIIKey) = objFrasSII
                ' The record is appended only after its key entry has been stored, so each
                ' appended record has a matching key.
                ReDim Preserve ArrayRegs(ArrayRegs.Length)
                ArrayRegs((ArrayRegs.Length - 1)) = FrasRegBaja
            Catch ex As Exception
                Dim NFacturas As String = String.Empty
                ' The invoice number for the message is taken from dtFras when it has rows;
                ' otherwise the message shows an empty number.
                If Not dtFras Is Nothing AndAlso dtFras.Rows.Count > 0 Then
                    NFacturas = dtFras.Rows(0).Item("NFactura")
                End If
                Dim error1 As New ClassErrors
                error1.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}"), Quoted(NFacturas), vbNewLine, ex.Message)
                Dim objLogProcess As LogProcess = services.GetService(Of LogProcess)()
                ' Errors is grown by one slot and the new error is placed in the last position.
                ' This pattern appends to the shared log array.
                ReDim Preserve objLogProcess.Errors(objLogProcess.Errors.Count)
                objLogProcess.Errors(objLogProcess.Errors.Count - 1) = error1
            End Try
        Next

        Return New DataGetRegistrosBajaOpIntracomunitariasResult(ArrayRegs, hStbFrasSII)
    End Function

    ''' <summary>
    ''' Builds the cancellation invoice id from a row. An IDOtroType emitter is converted into this
    ''' namespace's IDOtroType, and any other emitter value is assigned as it is.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaComunitariaType

        Dim IDFacturaOtro As SIIAuxTypes.IDFacturaOtroID = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaOtroID)(AddressOf SIIAuxTypes.GetIDFacturaOtroID, data, services)

        Dim IDFacturaSiiBaja As New IDFacturaComunitariaType()
        Dim Item As New IDFacturaComunitariaTypeIDEmisorFactura

        If TypeOf IDFacturaOtro.IDEmisorFactura Is SIIAuxTypes.IDOtroType Then
            Item.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.IDOtroType)(AddressOf SII_OpIntracomunitariasGeneral.ConvertirOtroID, IDFacturaOtro.IDEmisorFactura, services)
        Else
            Item.Item = IDFacturaOtro.IDEmisorFactura
        End If
        ' The emitter name is read directly from the row's NombreRazon column.
        Item.NombreRazon = data.Item("NombreRazon")
        IDFacturaSiiBaja.IDEmisorFactura = Item
        IDFacturaSiiBaja.NumSerieFacturaEmisor = IDFacturaOtro.NumSerieFacturaEmisor
        IDFacturaSiiBaja.FechaExpedicionFacturaEmisor = IDFacturaOtro.FechaExpedicionFacturaEmisor
        Return IDFacturaSiiBaja
    End Function


    <Task()> Public Shared Function TratarRespuestaBajaOpIntracomunitarias(ByVal data As DataTratarRespuestaBajaOpIntracomunitarias, ByVal services As ServiceProvider) As LogProcess

        If Not data.Result Is Nothing Then

            Dim RespBajaOpIntracomunitarias As RespuestaLRBajaOComunitariasType = data.Result

            Dim CTRLEnvio As New SIIControlEnvio()
            ' The control record is loaded by primary key. When it is found, it receives the
            ' response file name, the send status and, if present, the CSV.
            Dim dtControl As DataTable = CTRLEnvio.SelOnPrimaryKey(data.IDSIIControlEnvio)

            If dtControl.Rows.Count > 0 Then
                Dim drControl As DataRow = dtControl.Rows(0)
                drControl("FicheroRecibido") = data.NombreFicheroRespuesta
                drControl("EstadoEnvio") = CInt(RespBajaOpIntracomunitarias.EstadoEnvio)
                If Length(RespBajaOpIntracomunitarias.CSV) > 0 Then drControl("CSV") = RespBajaOpIntracomunitarias.CSV
            End If

            ' Loads the existing lines of this send, and new lines are appended to the same table.
            ' The detail query uses NoRowsFilterItem to get an empty table with the detail schema.
            Dim dtCTRLLineas As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio), Nothing, Nothing)
            Dim dtCTRLDetalle As DataTable = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem, Nothing, Nothing)
            Dim objLogProcess As LogProcess = services.GetService(Of LogProcess)()
            For Each respuesta As RespuestaComunitariaBajaType In RespBajaOpIntracomunitarias.RespuestaLinea
                Dim IDFactura As IDFacturaComunitariaType = respuesta.IDFactura
                Dim sIDSIIKey As String = ProcessServer.ExecuteTask(Of IDFacturaComunitariaType, String)(AddressOf SII_OpIntracomunitariasGeneral.GetIDSIIKey, IDFactura, services)
                ' A new Guid per response line links the line row to its detail rows.
                Dim IDSIIControlEnvioLinea As Guid = Guid.NewGuid
                Dim drCTRLLineas As DataRow = dtCTRLLineas.NewRow
                drCTRLLineas("IDSIIControlEnvioLinea") = IDSIIControlEnvioLinea
                drCTRLLineas("IDSIIControlEnvio") = data.IDSIIControlEnvio
                ' IDEmisor stores the ID of an IDOtroType emitter, or the emitter item itself
                ' otherwise.
                If TypeOf IDFactura.IDEmisorFactura.Item Is Cyrinex.Expertis.Business.SII.OpIntracomunitarias.IDOtroType Then
                    drCTRLLineas("IDEmisor") = CType(IDFactura.IDEmisorFactura.Item, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.IDOtroType).ID
                Else
                    drCTRLLineas("IDEmisor") = IDFactura.IDEmisorFactura.Item
                End If
                drCTRLLineas("NumSerieFacturaEmisor") = IDFactura.NumSerieFacturaEmisor
                Dim FechaExpedicionSII As Date = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, IDFactura.FechaExpedicionFacturaEmisor, services)
                ' The issue date is stored only when the converted value differs from
                ' Date.MinValue.
                If Nz(FechaExpedicionSII, Date.MinValue) <> Date.MinValue Then drCTRLLineas("FechaFacturaExpedicionEmisor") = FechaExpedicionSII
                drCTRLLineas("EstadoRegistro") = respuesta.EstadoRegistro

                ' CorrectoConErrores and Incorrecto are both logged as errors under the invoice
                ' number. Correcto is logged as a created element, and any other state adds
                ' nothing to the log.
                Select Case respuesta.EstadoRegistro
                    Case EstadoRegistroType.CorrectoConErrores, EstadoRegistroType.Incorrecto
                        Dim error1 As New ClassErrors(IDFactura.NumSerieFacturaEmisor, respuesta.DescripcionErrorRegistro)
                        ReDim Preserve objLogProcess.Errors(objLogProcess.Errors.Count)
                        objLogProcess.Errors(objLogProcess.Errors.Count - 1) = error1
                    Case EstadoRegistroType.Correcto
                        Dim nElem As New CreateElement
                        nElem.NElement = IDFactura.NumSerieFacturaEmisor
                        ReDim Preserve objLogProcess.CreatedElements(objLogProcess.CreatedElements.Count)
                        objLogProcess.CreatedElements(objLogProcess.CreatedElements.Count - 1) = nElem
                End Select

                If Length(respuesta.CodigoErrorRegistro) > 0 Then drCTRLLineas("CodigoError") = respuesta.CodigoErrorRegistro
                If Length(respuesta.DescripcionErrorRegistro) > 0 Then drCTRLLineas("DescripcionError") = respuesta.DescripcionErrorRegistro

                ' If a response line has no matching key, it is saved without the invoice link and
                ' without detail rows.
                If data.OpIntracomunitarias.ContainsKey(sIDSIIKey) Then
                    Dim objIvaLinea As DataInfoOpIntracomunitarias = CType(data.OpIntracomunitarias(sIDSIIKey), DataInfoOpIntracomunitarias)
                    If Not objIvaLinea Is Nothing Then
                        drCTRLLineas("IDFacturaIntracomunitaria") = objIvaLinea.IDFactura
                        Dim arrayIdElementos As String() = objIvaLinea.IDElementos
                        If Not arrayIdElementos Is Nothing AndAlso arrayIdElementos.Count > 0 Then
                            ' Adds one detail row per element id, all pointing to the current
                            ' line's Guid.
                            For Each idElem As String In arrayIdElementos
                                Dim drCTRLDetalle As DataRow = dtCTRLDetalle.NewRow
                                drCTRLDetalle("IDSIIControlEnvioLinea") = IDSIIControlEnvioLinea
                                drCTRLDetalle("IDSIIControlEnvioLineaDetalle") = Guid.NewGuid
                                drCTRLDetalle("IDElemento") = idElem
                                dtCTRLDetalle.Rows.Add(drCTRLDetalle)
                            Next
                        End If
                    End If
                End If
                dtCTRLLineas.Rows.Add(drCTRLLineas)
            Next

            ' The control, line and detail tables are saved in one transaction, in parent-to-child
            ' order.
            AdminData.BeginTx()
            Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dtControl)
            Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dtCTRLLineas)
            Cyrinex.Expertis.Engine.BE.BusinessHelper.UpdateTable(dtCTRLDetalle)
            AdminData.CommitTx(True)
        End If
    End Function
End Class

''' <summary>
''' Holds the result of an intra-community operations query, the service URL and a log. The
''' constructor sets only the records.
''' </summary>
<Serializable()> Public Class DataConsultaOpIntracomunitariasResult
    Public FrasOpIntracomunitarias As LRConsultaDetOperIntracomunitariasType
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal FrasRecibidas As LRConsultaDetOperIntracomunitariasType)
        Me.FrasOpIntracomunitarias = FrasRecibidas
    End Sub

End Class
