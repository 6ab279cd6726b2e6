' Builds the SII submission of intra-community operations from the declarable-records view and
' later records the tax agency's response against the local control tables.
' PrepararMensajeSuministroOpIntracomunitarias loads the rows for the requested IDs, builds the
' header with GetCabeceraOpIntracomunitarias and one record per invoice with
' GetRegistrosOpIntracomunitarias, which fills each record through GetIDFactura, GetContraparte
' and GetOperacionIntracomunitaria. Alongside the records it keeps a hashtable keyed by
' GetIDSIIKey that maps each invoice to its local ID and goods IDs.
' TratarRespuestaSuministroOpIntracomunitarias rebuilds the same key for each response line to
' find that entry again. Both stages append to the LogProcess taken from the service provider, and
' Option Compare Text makes string comparisons case-insensitive.
Option Compare Text
Option Strict Off
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Engine.Security
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias
Imports Cyrinex.Expertis.Business.SepaSrv

#Region "SII_SuministroOpIntracomunitarias"
Public Class SII_SuministroOpIntracomunitarias

#Region "segun los ids declarados prepara la peticion para enviar el suministro de op intracomunitaria"
    <Task()> Public Shared Function PrepararMensajeSuministroOpIntracomunitarias(ByVal data As DataSuministroOpIntracomunitarias, ByVal services As ServiceProvider) As DataSuministroOpIntracomunitariasResult
        ' Without IDs the function returns Nothing rather than an empty result, so callers must
        ' check for Nothing.
        If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

        ' The limit comes from the SII parameters; with a maximum of 100, a request with 101 IDs
        ' is reported through GenerateError and the caller is told to page.
        Dim top As Integer = New SIIParametro().SIINumMaxRegistros
        If data.IDs.Count > top Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(top))
        End If

        ' One OR'ed item per ID, so the view returns rows matching any of them; a repeated ID only
        ' adds a redundant condition.
        Dim cnt As New Filter(FilterUnionOperator.Or)
        For Each id As String In data.IDs
            cnt.Add(New FilterItem("ID", id))
        Next

        data.dtOpIntracomunitarias = New DataEngine().Filter(OP_INTRACOMUNITARIAS_VIEWS.RegistrosDeclarar, cnt)
        ' No matching rows also yields Nothing.
        If data.dtOpIntracomunitarias Is Nothing OrElse data.dtOpIntracomunitarias.Rows.Count <= 0 Then Exit Function

        Dim sMns As New SuministroLRDetOperacionIntracomunitaria
        ' The header is Nothing when the operation type is neither Alta nor Modificacion or the
        ' header data fail validation; the records are built anyway.
        sMns.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroOpIntracomunitarias, CabeceraSii)(AddressOf GetCabeceraOpIntracomunitarias, data, services)

        Dim RegType As DataGetRegistrosOpIntracomunitariasResult = _
            ProcessServer.ExecuteTask(Of DataSuministroOpIntracomunitarias, DataGetRegistrosOpIntracomunitariasResult)(AddressOf GetRegistrosOpIntracomunitarias, data, services)

        ' If no registry result comes back, htOpIntra stays Nothing and the result is still built
        ' with it.
        Dim htOpIntra As Hashtable
        If Not RegType Is Nothing Then
            sMns.RegistroLRDetOperacionIntracomunitaria = RegType.OpIntraSII
            htOpIntra = RegType.OpIntraExpertis
        End If

        ' This is the same log instance that GetRegistrosOpIntracomunitarias appends per-invoice
        ' failures to, so res.Log carries them.
        Dim objLog As LogProcess = services.GetService(Of LogProcess)()
        Dim res As New DataSuministroOpIntracomunitariasResult(sMns, htOpIntra)
        res.Log = objLog

        Return res
    End Function

    ''' <summary>
    ''' Picks the header view by operation type, validates it and copies the first row's auxiliary
    ''' header into this namespace's CabeceraSii and titular types; any other operation type leaves
    ''' sTable unset, so Length is 0 and the function returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraOpIntracomunitarias(ByVal data As DataSuministroOpIntracomunitarias, ByVal services As ServiceProvider) As CabeceraSii
        Dim sTable As String
        Select Case data.TipoOperacion
            Case enumSIITipoOperacion.Alta : sTable = OP_INTRACOMUNITARIAS_VIEWS.CabeceraAltas
            Case enumSIITipoOperacion.Modificacion : sTable = OP_INTRACOMUNITARIAS_VIEWS.CabeceraModif
        End Select

        If Length(sTable) > 0 Then
            Dim dtCab As DataTable = New DataEngine().Filter(sTable, New Filter)
            If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCab, services) Then
                ' Only the first row of the header view is used.
                Dim oSiiCab As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCab.Rows(0), services)
                With oSiiCab
                    Dim oCab As New CabeceraSii
                    oCab.IDVersionSii = oSiiCab.IDVersionSii
                    oCab.TipoComunicacion = oSiiCab.TipoComunicacion

                    Dim oTit As New PersonaFisicaJuridicaESType
                    oTit.NIF = oSiiCab.Titular.NIF
                    oTit.NIFRepresentante = oSiiCab.Titular.NIFRepresentante
                    oTit.NombreRazon = oSiiCab.Titular.NombreRazon
                    oCab.Titular = oTit

                    Return oCab
                End With
            End If
        End If
    End Function

    ''' <summary>
    ''' Groups the loaded rows by IDFactura, Distinct keeping first-seen order, and builds one LR
    ''' record per invoice plus a key-to-invoice table for matching the response; a failing invoice
    ''' is logged and skipped while the rest continue.
    ''' </summary>
    <Task()> Public Shared Function GetRegistrosOpIntracomunitarias(ByVal data As DataSuministroOpIntracomunitarias, ByVal services As ServiceProvider) As DataGetRegistrosOpIntracomunitariasResult

        Dim lstFact As List(Of Integer) = (From Datos In data.dtOpIntracomunitarias Select CInt(Datos("IDFactura"))).Distinct.ToList

        ' An upper bound of -1 gives an empty array that grows by one slot per invoice that
        ' succeeds.
        Dim lstLR(-1) As LROperacionIntracomunitariaType
        Dim htOpExp As New Hashtable

        For Each idLinea As Integer In lstFact
            Dim objTableLinea As DataTable

            Try
                'Pasamos la linea del IDFactura
                objTableLinea = (From Datos In data.dtOpIntracomunitarias Where Datos.Item("IDFactura") = idLinea Select Datos).ToList.CopyToDataTable()

                ' All fields below are read from the invoice's first row only, so invoice-level
                ' columns are expected to hold the same value on every row of one IDFactura.
                Dim dtLineaControl As New LROperacionIntracomunitariaType
                dtLineaControl.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_OpIntracomunitariasGeneral.GetRegistroPeriodoImpositivo, objTableLinea.Rows(0), services)
                dtLineaControl.IDFactura = ProcessServer.ExecuteTask(Of DataRow, IDFacturaComunitariaType)(AddressOf GetIDFactura, objTableLinea.Rows(0), services)
                dtLineaControl.Contraparte = ProcessServer.ExecuteTask(Of DataRow, PersonaFisicaJuridicaType)(AddressOf GetContraparte, objTableLinea.Rows(0), services)
                dtLineaControl.OperacionIntracomunitaria = ProcessServer.ExecuteTask(Of DataRow, OperacionIntracomunitariaType)(AddressOf GetOperacionIntracomunitaria, objTableLinea.Rows(0), services)


                'Aqui necesitamos que se guarden los bienes del Encabezado de la Factura.
                Dim lstIDOpInt As ListaOpIntracomunitarias = services.GetService(Of ListaOpIntracomunitarias)()

                ' The Compra column chooses Compra or Venta; the ReDim that follows allocates a
                ' new empty array, so the BienesFactura array handed to this object keeps its
                ' contents while the shared service starts empty for the next invoice.
                Dim sOpIntra As New DataInfoOpIntracomunitarias(idLinea, lstIDOpInt.BienesFactura, IIf(objTableLinea.Rows(0)("Compra"), enumSIIOpIntracomunitaria.Compra, enumSIIOpIntracomunitaria.Venta))
                ' The same GetIDSIIKey is applied to the response's IDFactura, which is how
                ' response lines find this entry; two invoices producing the same key would
                ' overwrite each other here.
                Dim sKey As String = ProcessServer.ExecuteTask(Of IDFacturaComunitariaType, String)(AddressOf SII_OpIntracomunitariasGeneral.GetIDSIIKey, dtLineaControl.IDFactura, services)

                'Preparamos una lista que se enviará para su control de ERRORES o ACEPTADOS
                htOpExp(sKey) = sOpIntra

                'Limpiamos la Lista de Bienes.
                ReDim Preserve lstIDOpInt.BienesFactura(-1)

                ' The record is appended only after every step above succeeded, so an invoice that
                ' throws is missing from the message.
                ReDim Preserve lstLR(lstLR.Length)
                lstLR(lstLR.Length - 1) = dtLineaControl
            Catch ex As Exception
                ' The error names the invoice by the NFactura of its first row when a table is
                ' available, otherwise with an empty number.
                Dim strFact As String = String.Empty
                If Not objTableLinea Is Nothing AndAlso objTableLinea.Rows.Count > 0 Then
                    strFact = objTableLinea.Rows(0)("NFactura")
                End If

                Dim objErrors As New ClassErrors
                With objErrors
                    .MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar la Factura {0}, no se enviará:{1}{2}"), Quoted(strFact), vbNewLine, ex.Message)
                End With
                Dim objLog As LogProcess = services.GetService(Of LogProcess)()
                ' The error array grows by one slot and the new error goes in the last position;
                ' the same pattern is used for CreatedElements further down.
                ReDim Preserve objLog.Errors(objLog.Errors.Count)
                objLog.Errors(objLog.Errors.Count - 1) = objErrors
            End Try
        Next

        Return New DataGetRegistrosOpIntracomunitariasResult(lstLR, htOpExp)
    End Function

    ''' <summary>
    ''' Converts the auxiliary invoice identifier into the intra-community schema type; a foreign ID
    ''' of SIIAuxTypes.IDOtroType goes through ConvertirOtroID, and any other identifier object is
    ''' assigned as is.
    ''' </summary>
    <Task()> Public Shared Function GetIDFactura(ByVal data As DataRow, ByVal services As ServiceProvider) As IDFacturaComunitariaType
        Dim oIDFac As SIIAuxTypes.IDFacturaOtroID = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.IDFacturaOtroID)(AddressOf SIIAuxTypes.GetIDFacturaOtroID, data, services)

        Dim oFac As New IDFacturaComunitariaType
        Dim oEmisor As New IDFacturaComunitariaTypeIDEmisorFactura

        With oIDFac
            If TypeOf .IDEmisorFactura Is SIIAuxTypes.IDOtroType Then
                oEmisor.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_OpIntracomunitariasGeneral.ConvertirOtroID, .IDEmisorFactura, services)
            Else
                oEmisor.Item = .IDEmisorFactura
            End If

            ' The issuer's name is taken from the counterpart name column and left unset when
            ' empty.
            If Length(data("ContraparteNombreRazon")) > 0 Then
                oEmisor.NombreRazon = data("ContraparteNombreRazon")
            End If

            oFac.IDEmisorFactura = oEmisor
            oFac.NumSerieFacturaEmisor = .NumSerieFacturaEmisor
            oFac.FechaExpedicionFacturaEmisor = .FechaExpedicionFacturaEmisor
        End With

        Return oFac
    End Function

    ''' <summary>
    ''' Builds the counterpart from its name and representative NIF columns, each set only when
    ''' non-empty; both branches return the same object, so with no ID the counterpart is sent
    ''' without Item.
    ''' </summary>
    <Task()> Public Shared Function GetContraparte(ByVal data As DataRow, ByVal services As ServiceProvider) As PersonaFisicaJuridicaType
        Dim oPer As New PersonaFisicaJuridicaType

        If Length(data("ContraparteNombreRazon")) > 0 Then
            oPer.NombreRazon = data("ContraparteNombreRazon")
        End If
        If Length(data("ContraparteNIFRepresentante")) > 0 Then
            oPer.NIFRepresentante = data("ContraparteNIFRepresentante")
        End If

        Dim oId As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, data, services)

        If Not oId Is Nothing Then
            If TypeOf oId Is SIIAuxTypes.IDOtroType Then
                oPer.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, IDOtroType)(AddressOf SII_OpIntracomunitariasGeneral.ConvertirOtroID, oId, services)
            Else
                oPer.Item = oId
            End If

            Return oPer
        Else
            Return oPer
        End If
    End Function

    ''' <summary>
    ''' Maps the code columns to schema enums through GetEnumeradoSIILista, where -1 means the code
    ''' is not in the list.
    ''' </summary>
    <Task()> Public Shared Function GetOperacionIntracomunitaria(ByVal data As DataRow, ByVal services As ServiceProvider) As OperacionIntracomunitariaType
        Dim oRef As New OperacionIntracomunitariaType

        If Length(data("TipoOperacion")) > 0 Then
            Dim s As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.TipoOperacionIntracomunitaria, data("TipoOperacion"))
            Dim wResul As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, s, services)
            ' Only an unknown operation type is reported as an error; for example, a code that the
            ' list lookup returns as -1 triggers GenerateError.
            If wResul <> -1 Then
                oRef.TipoOperacion = wResul
            Else
                ApplicationService.GenerateError("Revise la Clave de Tipo de Operación. Debe llevar una valor válido.")
            End If
        End If
        If Length(data("ClaveDeclarado")) > 0 Then
            Dim s As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.ClaveDeclaradoIntracomunitario, data("ClaveDeclarado"))
            Dim wResul As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, s, services)
            ' Unknown ClaveDeclarado or EstadoMiembro codes are silently left at the enum's
            ' default.
            If wResul <> -1 Then
                oRef.ClaveDeclarado = wResul
            End If
        End If
        If Length(data("EstadoMiembro")) > 0 Then
            Dim s As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.EstadoMiembro, data("EstadoMiembro"))
            Dim wResul As Integer = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, s, services)
            If wResul <> -1 Then
                oRef.EstadoMiembro = wResul
            End If
        End If


        ' The text columns are copied unchanged when non-empty; note that IdentificacionBien feeds
        ' DescripcionBienes.
        If Length(data("PlazoOperacion")) > 0 Then
            oRef.PlazoOperacion = data("PlazoOperacion")
        End If
        If Length(data("IdentificacionBien")) > 0 Then
            oRef.DescripcionBienes = data("IdentificacionBien")
        End If

        If Length(data("DireccionOperador")) > 0 Then
            oRef.DireccionOperador = data("DireccionOperador")
        End If
        If Length(data("FacturasODocumentacion")) > 0 Then
            oRef.FacturasODocumentacion = data("FacturasODocumentacion")
        End If

        Return oRef
    End Function

#End Region

#Region "Tratar la respuesta de la Consulta de facturas Recibidas"

    ''' <summary>
    ''' Returns Nothing when there is no response. Otherwise it updates the control header, adds one
    ''' control line per response line and one detail row per goods ID, and saves all three tables
    ''' in a single transaction, returning the shared log.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroOpIntracomunitarias(ByVal data As DataTratarRespuestaSuministroOpIntracomunitarias, ByVal services As ServiceProvider) As LogProcess
        If Not data.Result Is Nothing Then

            Dim res As RespuestaLROComunitariasType = data.Result
            ' If the control header row is missing, its update is skipped but the lines are still
            ' written with this IDSIIControlEnvio.
            Dim dtControlEnvio As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)
            If dtControlEnvio.Rows.Count > 0 Then
                With dtControlEnvio.Rows(0)
                    .Item("FicheroRecibido") = data.NombreFicheroRespuesta

                    .Item("EstadoEnvio") = CInt(res.EstadoEnvio)
                    If Length(res.CSV) > 0 Then
                        .Item("CSV") = res.CSV
                    End If
                End With
            End If

            Dim dtControlEnvioLinea As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))
            ' NoRowsFilterItem gives an empty table that carries the schema, so new detail rows
            ' can be added to it.
            Dim dtControlEnvioLineaDetalle As DataTable = New SIIControlEnvioLineaDetalle().Filter(New NoRowsFilterItem)

            Dim objLogPr As LogProcess = services.GetService(Of LogProcess)()
            For Each respuesta As RespuestaComunitariaType In res.RespuestaLinea

                Dim IDFacturaCom As IDFacturaComunitariaType = respuesta.IDFactura
                ' This key matches the one stored in the hashtable when the message was prepared,
                ' because it is produced by the same GetIDSIIKey.
                Dim sKeySii As String = ProcessServer.ExecuteTask(Of IDFacturaComunitariaType, String)(AddressOf SII_OpIntracomunitariasGeneral.GetIDSIIKey, _
                                                                                               IDFacturaCom, services)

                ' The line's GUID is generated here, so the detail rows created below can
                ' reference it before the line is added to its table.
                Dim IDControlEnvioLinea As Guid = System.Guid.NewGuid
                Dim drCtrEnvioLinea As DataRow = dtControlEnvioLinea.NewRow
                drCtrEnvioLinea("IDSIIControlEnvioLinea") = IDControlEnvioLinea
                drCtrEnvioLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio
                ' For a foreign identifier only its ID string is stored; otherwise the item
                ' itself, such as a NIF string, is stored.
                If TypeOf IDFacturaCom.IDEmisorFactura.Item Is IDOtroType Then
                    drCtrEnvioLinea("IDEmisor") = DirectCast(IDFacturaCom.IDEmisorFactura.Item, IDOtroType).ID
                Else
                    drCtrEnvioLinea("IDEmisor") = IDFacturaCom.IDEmisorFactura.Item
                End If
                drCtrEnvioLinea("NumSerieFacturaEmisor") = IDFacturaCom.NumSerieFacturaEmisor

                Dim dFecha As DateTime = ProcessServer.ExecuteTask(Of String, Date)(AddressOf SIIGeneral.AplicarFormatoFechaOrigenSII, _
                                                                              IDFacturaCom.FechaExpedicionFacturaEmisor, services)

                ' A date that converts to MinValue, or none at all, leaves the column unset.
                If Nz(dFecha, Date.MinValue) <> Date.MinValue Then
                    drCtrEnvioLinea("FechaFacturaExpedicionEmisor") = dFecha
                End If

                drCtrEnvioLinea("EstadoRegistro") = respuesta.EstadoRegistro
                If Length(respuesta.CSV) > 0 Then
                    drCtrEnvioLinea("CSV") = respuesta.CSV
                End If

                ' AceptadoConErrores and Incorrecto go to the errors, and Correcto goes to the
                ' created elements; any other state adds nothing to the log.
                Select Case respuesta.EstadoRegistro
                    Case OpIntracomunitarias.EstadoRegistroType.AceptadoConErrores, OpIntracomunitarias.EstadoRegistroType.Incorrecto
                        Dim err As New ClassErrors(IDFacturaCom.NumSerieFacturaEmisor, respuesta.DescripcionErrorRegistro)
                        ReDim Preserve objLogPr.Errors(objLogPr.Errors.Count)
                        objLogPr.Errors(objLogPr.Errors.Count - 1) = err
                    Case OpIntracomunitarias.EstadoRegistroType.Correcto
                        Dim Log As New CreateElement
                        Log.NElement = IDFacturaCom.NumSerieFacturaEmisor
                        ReDim Preserve objLogPr.CreatedElements(objLogPr.CreatedElements.Count)
                        objLogPr.CreatedElements(objLogPr.CreatedElements.Count - 1) = Log
                End Select

                If Length(respuesta.CodigoErrorRegistro) > 0 Then
                    drCtrEnvioLinea("CodigoError") = respuesta.CodigoErrorRegistro
                End If
                If Length(respuesta.DescripcionErrorRegistro) > 0 Then
                    drCtrEnvioLinea("DescripcionError") = respuesta.DescripcionErrorRegistro
                End If

                ' When the key is absent, for example because the invoice failed while preparing,
                ' the line is saved without IDFacturaIntracomunitaria or details.
                If data.OpIntracomunitarias.ContainsKey(sKeySii) Then
                    Dim sOpIntra As DataInfoOpIntracomunitarias = data.OpIntracomunitarias(sKeySii)
                    If Not sOpIntra Is Nothing Then
                        drCtrEnvioLinea("IDFacturaIntracomunitaria") = sOpIntra.IDFactura
                        ' Creates one detail row per goods ID, each linked to this line's GUID.
                        If Not sOpIntra.IDElementos Is Nothing AndAlso sOpIntra.IDElementos.Count > 0 Then
                            For Each id As String In sOpIntra.IDElementos
                                Dim drCtrEnvioLineaDet As DataRow = dtControlEnvioLineaDetalle.NewRow
                                drCtrEnvioLineaDet("IDSIIControlEnvioLinea") = IDControlEnvioLinea
                                drCtrEnvioLineaDet("IDSIIControlEnvioLineaDetalle") = System.Guid.NewGuid
                                drCtrEnvioLineaDet("IDElemento") = id
                                dtControlEnvioLineaDetalle.Rows.Add(drCtrEnvioLineaDet)
                            Next
                        End If
                    End If
                End If

                dtControlEnvioLinea.Rows.Add(drCtrEnvioLinea)
            Next

            ' All three tables go in one transaction, header first, then lines, then details, so
            ' the rows are written parent before child.
            AdminData.BeginTx()
            BusinessHelper.UpdateTable(dtControlEnvio)
            BusinessHelper.UpdateTable(dtControlEnvioLinea)
            BusinessHelper.UpdateTable(dtControlEnvioLineaDetalle)
            AdminData.CommitTx(True)

            Return objLogPr
        End If
    End Function


#End Region

End Class
#End Region
