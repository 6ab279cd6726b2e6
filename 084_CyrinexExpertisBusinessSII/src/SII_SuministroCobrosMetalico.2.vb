' Builds an outgoing SuministroLRCobrosMetalico message from selected record IDs, and later stores
' the reply against a control record. PrepararMensajeSuministroCobrosMetalico loads the rows into
' data.dtRegistros, then calls GetCabeceraCobrosMetalico for the header and
' GetRegistrosCobrosMetalico for the records, so those rows must be loaded before the record
' builder runs. The record builder keys each local record by a string that GetIDSIIKey derives
' from the counterpart. TratarRespuestaSuministroCobrosMetalico derives the same key from each
' reply line to link it back to that record. Errors and accepted lines go into the LogProcess
' taken from the ServiceProvider.
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class SII_SuministroCobrosMetalico

#Region "Preparar Mensaje Suministro Cobros Metálico"

    <Task()> Public Shared Function PrepararMensajeSuministroCobrosMetalico(ByVal data As DataSuministroIdentificadores, ByVal services As ServiceProvider) As DataSuministroCobrosMetalicoResult

        ' With no data or no IDs the function returns Nothing, so callers must handle a missing
        ' result.
        If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

        ' The batch size is capped by SIIParametro; with a limit of 500, sending 501 IDs reaches
        ' GenerateError.
        Dim intNumMaxRegistros As Integer = New SIIParametro().SIINumMaxRegistros
        If data.IDs.Count > intNumMaxRegistros Then
            ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(intNumMaxRegistros))
        End If

        ' Each ID adds one item to an OR filter, so IDs "A" and "B" select rows where ID = A or ID
        ' = B.
        Dim f As New Filter(FilterUnionOperator.Or)
        For Each ID As String In data.IDs : f.Add(New FilterItem("ID", ID)) : Next
        ' The rows are stored on data because GetRegistrosCobrosMetalico reads data.dtRegistros;
        ' this assignment must come before that call.
        data.dtRegistros = New DataEngine().Filter(COBROS_METALICO_VIEWS.RegistrosDeclarar, f)
        If data.dtRegistros Is Nothing OrElse data.dtRegistros.Rows.Count <= 0 Then Exit Function

        Dim sCmls As New SuministroLRCobrosMetalico

        'Obtener el Bloque Cabecera
        sCmls.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroIdentificadores, CabeceraSii)(AddressOf GetCabeceraCobrosMetalico, data, services)

        Dim RegsExpertis As Hashtable = Nothing
        ' If the record builder returns Nothing, the message keeps an unset record block and
        ' RegsExpertis stays Nothing.
        Dim data2 As DataGetRegistrosCobrosMetalicoResult = ProcessServer.ExecuteTask(Of DataSuministroIdentificadores, DataGetRegistrosCobrosMetalicoResult)(AddressOf GetRegistrosCobrosMetalico, data, services)
        If Not data2 Is Nothing Then
            'Obtener el Bloque de Registros
            sCmls.RegistroLRCobrosMetalico = data2.OpTrascenTributariaSII
            RegsExpertis = data2.OpTrascenTributariaExpertis
        End If

        ' The log comes from the same services object that the record builder used to record
        ' per-row failures.
        Dim Log As LogProcess = services.GetService(Of LogProcess)()

        Dim data3 As New DataSuministroCobrosMetalicoResult(sCmls, RegsExpertis)
        data3.Log = Log

        Return data3

    End Function

#End Region

#Region "Obtener el Bloque Cabecera"

    ''' <summary>
    ''' Returns Nothing when the operation type has no header view or the header data fails
    ''' validation.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraCobrosMetalico(ByVal data As DataSuministroIdentificadores, ByVal services As ServiceProvider) As CabeceraSii

        Dim sQueryCabecera As String = Nothing
        ' Only Alta and Modificar map to a view; any other TipoOperacion leaves the query empty
        ' and skips the header.
        Select Case data.TipoOperacion
            Case enumSIITipoOperacion.Alta
                sQueryCabecera = COBROS_METALICO_VIEWS.CabeceraAltas
            Case enumSIITipoOperacion.Modificar
                sQueryCabecera = COBROS_METALICO_VIEWS.CabeceraModif
        End Select

        If Length(sQueryCabecera) > 0 Then
            ' An empty Filter reads the whole header view; only its first row is used afterwards.
            Dim dtCabecera As DataTable = New DataEngine().Filter(sQueryCabecera, New Filter)

            ' Row 0 is read only after validation, which keeps an empty table away from the
            ' indexer.
            If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
                Dim CabSii As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)

                'Definir los valores de la cabecera
                Dim CabeceraSii As New CabeceraSii
                ' Values are copied field by field from the auxiliary CabeceraSii type into the
                ' message's own CabeceraSii and titular types.
                CabeceraSii.IDVersionSii = CabSii.IDVersionSii
                CabeceraSii.TipoComunicacion = CabSii.TipoComunicacion

                'Definimos los valores del Titular
                Dim Titular As New PersonaFisicaJuridicaESType
                Titular.NIF = CabSii.Titular.NIF
                Titular.NIFRepresentante = CabSii.Titular.NIFRepresentante
                Titular.NombreRazon = CabSii.Titular.NombreRazon
                CabeceraSii.Titular = Titular

                Return CabeceraSii
            End If
        End If

    End Function

#End Region

#Region "Obtener los datos del Bloque"

    <Task()> Public Shared Function GetRegistrosCobrosMetalico(ByVal data As DataSuministroIdentificadores, ByVal services As ServiceProvider) As DataGetRegistrosCobrosMetalicoResult

        ' Records are sent ordered by Ejercicio and then Periodo, regardless of the order of the
        ' requested IDs.
        Dim lstData As List(Of DataRow) = (From d As DataRow In data.dtRegistros _
               Order By d.Item("Ejercicio"), d.Item("Periodo") Select d).ToList

        ' The array starts empty (upper bound -1) and grows by one slot for each row that builds
        ' without error.
        Dim aRegs(-1) As LRCobrosMetalicoType
        Dim RegsExpertis As New Hashtable
        Dim ID_SII As String
        For Each row As DataRow In lstData
            Try

                Dim oLRCM As New LRCobrosMetalicoType
                oLRCM.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_CobrosMetalicoGeneral.GetRegistroPeriodoImpositivo, row, services)
                oLRCM.Contraparte = ProcessServer.ExecuteTask(Of DataRow, PersonaFisicaJuridicaType)(AddressOf SII_CobrosMetalicoGeneral.GetContraparte, row, services)

                ' ImporteTotal is formatted and set only when the column has a value; otherwise
                ' the element is left unset.
                If Length(row.Item("ImporteTotal")) > 0 Then
                    oLRCM.ImporteTotal = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, CDbl(row.Item("ImporteTotal")), services)
                End If

                ' The key depends only on the counterpart, so two rows with the same counterpart
                ' share a key; the later row overwrites the earlier one in RegsExpertis, while
                ' both stay in aRegs.
                ID_SII = ProcessServer.ExecuteTask(Of PersonaFisicaJuridicaType, String)(AddressOf SII_CobrosMetalicoGeneral.GetIDSIIKey, oLRCM.Contraparte, services)

                ' ID, Ejercicio and Periodo are kept under the key so the reply handler can write
                ' them onto its result lines.
                RegsExpertis(ID_SII) = New DataInfoOpTrascendenciaTributaria(CStr(row.Item("ID")), CStr(row.Item("Ejercicio")), CStr(row.Item("Periodo")))

                ' ReDim Preserve grows the array by one: a length of 2 becomes 3, and the new
                ' record goes to index 2.
                ReDim Preserve aRegs(aRegs.Length)
                aRegs(aRegs.Length - 1) = oLRCM

            Catch ex As Exception
                ' A failing row is left out of the message; its counterpart NIF, name, Ejercicio
                ' and exception text are logged, and the loop moves on to the next row.
                Dim oError As New ClassErrors
                With oError
                    .MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar el Registro {0} {1} ({2}), no se enviará:{3}{4}"), row.Item("ContraparteNIF"), row.Item("ContraparteNombreRazon"), row.Item("Ejercicio"), vbCrLf, ex.Message)
                End With
                Dim Log As LogProcess = services.GetService(Of LogProcess)()
                ' Log.Errors grows by one slot, and the new error is stored in the last position.
                ReDim Preserve Log.Errors(Log.Errors.Count)
                Log.Errors(Log.Errors.Count - 1) = oError
            End Try
        Next

        Dim data2 As New DataGetRegistrosCobrosMetalicoResult(aRegs, RegsExpertis)
        Return data2

    End Function

#End Region

#Region "Tratar la Respuesta del Suministro de Cobros Metálico"

    ''' <summary>
    ''' Does nothing and returns Nothing when there is no reply; otherwise it writes header and line
    ''' data and returns the shared log.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroCobrosMetalico(ByVal data As DataTratarRespuestaSuministroCobrosMetalico, ByVal services As ServiceProvider) As LogProcess

        If Not data.Result Is Nothing Then
            With data
                Dim RespCobrosMet As RespuestaLRIMetalicoType = .Result

                'Atualizar información control envío
                Dim dt As DataTable = New SIIControlEnvio().SelOnPrimaryKey(.IDSIIControlEnvio)
                If dt.Rows.Count > 0 Then
                    Dim dr As DataRow = dt.Rows(0)
                    dr("FicheroRecibido") = .NombreFicheroRespuesta
                    dr("EstadoEnvio") = CInt(RespCobrosMet.EstadoEnvio)
                    If Length(RespCobrosMet.CSV) > 0 Then dr("CSV") = RespCobrosMet.CSV
                End If

                ' The existing lines are loaded mainly to supply the table schema; every reply
                ' line is added as a new row with a fresh Guid.
                Dim dtt As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", .IDSIIControlEnvio))

                Dim Log As LogProcess = services.GetService(Of LogProcess)()

                'Crear todos los registros informados
                For Each REG As RespuestaMetalicoType In RespCobrosMet.RespuestaLinea
                    Dim Contraparte As PersonaFisicaJuridicaType = REG.Contraparte
                    Dim ID_SII As String = ProcessServer.ExecuteTask(Of PersonaFisicaJuridicaType, String)(AddressOf SII_CobrosMetalicoGeneral.GetIDSIIKey, Contraparte, services)

                    Dim drt As DataRow = dtt.NewRow
                    drt("IDSIIControlEnvioLinea") = System.Guid.NewGuid()
                    drt("IDSIIControlEnvio") = .IDSIIControlEnvio
                    ' When the counterpart identifier is an IDOtroType, its ID is stored; any
                    ' other Item value is stored as it is.
                    If TypeOf Contraparte.Item Is IDOtroType Then
                        drt("IDEmisor") = CType(Contraparte.Item, IDOtroType).ID
                    Else
                        drt("IDEmisor") = Contraparte.Item
                    End If
                    drt("NombreRazon") = Contraparte.NombreRazon
                    drt("EstadoRegistro") = REG.EstadoRegistro
                    If Length(REG.CSV) > 0 Then drt("CSV") = REG.CSV

                    ' Accepted-with-errors and incorrect lines go to Log.Errors and correct lines
                    ' go to CreatedElements; any other state is logged nowhere, but its row is
                    ' still saved.
                    Select Case REG.EstadoRegistro
                        Case EstadoRegistroType.AceptadoConErrores, EstadoRegistroType.Incorrecto
                            Dim oError As New ClassErrors(Contraparte.NombreRazon, REG.DescripcionErrorRegistro)
                            ReDim Preserve Log.Errors(Log.Errors.Count)
                            Log.Errors(Log.Errors.Count - 1) = oError
                        Case EstadoRegistroType.Correcto
                            Dim oCreate As New CreateElement
                            oCreate.NElement = Contraparte.NombreRazon
                            ReDim Preserve Log.CreatedElements(Log.CreatedElements.Count)
                            Log.CreatedElements(Log.CreatedElements.Count - 1) = oCreate
                    End Select

                    If Length(REG.CodigoErrorRegistro) > 0 Then drt("CodigoError") = REG.CodigoErrorRegistro
                    If Length(REG.DescripcionErrorRegistro) > 0 Then drt("DescripcionError") = REG.DescripcionErrorRegistro
                    ' A reply line whose key was not among the sent records is saved without
                    ' IDCobrosMetalico, Ejercicio or Periodo.
                    If .OpCobrosMetalico.ContainsKey(ID_SII) Then
                        Dim InfoCM As DataInfoOpTrascendenciaTributaria = .OpCobrosMetalico(ID_SII)
                        If Not InfoCM Is Nothing Then
                            drt("IDCobrosMetalico") = InfoCM.ID
                            drt("Ejercicio") = InfoCM.Ejercicio
                            drt("Periodo") = InfoCM.Periodo
                        End If
                    End If

                    dtt.Rows.Add(drt)
                Next

                'Guardar información
                AdminData.BeginTx()
                BusinessHelper.UpdateTable(dt)
                BusinessHelper.UpdateTable(dtt)
                AdminData.CommitTx(True)

                Return Log

            End With
        End If

    End Function

#End Region

End Class
