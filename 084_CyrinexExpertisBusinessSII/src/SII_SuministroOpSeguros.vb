' Builds the SII insurance-operations submission message from a set of record IDs, and later
' records the tax agency's response to it. PrepararMensajeSuministroOpSeguros loads the selected
' rows, then gets the header from GetCabeceraOpSeguros and the records from GetRegistrosOpSeguros.
' It returns the message together with a hashtable that maps each counterpart key to its source
' ID, year and period. TratarRespuestaSuministroOpSeguros uses that map to tie each response line
' to its record, updates the control header and inserts one control line per response in a single
' transaction. Both phases append problems to the LogProcess obtained from services.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class SII_SuministroOpSeguros

  <Task()>Public Shared Function PrepararMensajeSuministroOpSeguros(ByVal data As DataSuministroIdentificadores, ByVal services As ServiceProvider) As DataSuministroOpSegurosResult

    Dim hs As Collections.Hashtable
    ' With no data or no IDs, the function exits and returns Nothing, so callers must handle a
    ' missing result.
    If data Is Nothing OrElse data.IDs Is Nothing OrElse data.IDs.Count = 0 Then Exit Function

    Dim fServer As New DataEngine

    Dim nMaxReg As Integer = New SIIParametro().SIINumMaxRegistros()
    ' The number of IDs is capped by the SIINumMaxRegistros parameter. For example, 101 IDs
    ' against a limit of 100 trigger the error asking the caller to page them.
    If data.IDs.Count > nMaxReg Then
      ApplicationService.GenerateError("No se pueden enviar más de {0} registros a la vez, deberá paginarlos.", Quoted(nMaxReg))
    End If

    ' The Or union adds one ID item per identifier, so the view returns rows that match any of the
    ' given IDs.
    Dim fRegimenes As New Filter(FilterUnionOperator.Or)
    For Each id As String In data.IDs
      fRegimenes.Add(New FilterItem("ID", id))
    Next

    ' The rows are stored on data because GetRegistrosOpSeguros reads data.dtRegistros, so this
    ' must happen before that task runs.
    data.dtRegistros = fServer.Filter(OPERACIONES_SEGUROS_VIEWS.RegistrosDeclarar, fRegimenes)
    If Not (data Is Nothing) AndAlso Not (data.dtRegistros Is Nothing) AndAlso data.dtRegistros.Rows.Count > 0 Then
      Dim objSuminiSeguros As New SuministroLROperacionesSeguros
      ' Obtención de la cabecera
      objSuminiSeguros.Cabecera = ProcessServer.ExecuteTask(Of DataSuministroIdentificadores, CabeceraSii)(AddressOf GetCabeceraOpSeguros, data, services)
      ' Obtención de los registros
      Dim DGetRegistros As DataGetRegistrosOpSegurosResult = ProcessServer.ExecuteTask(Of DataSuministroIdentificadores, DataGetRegistrosOpSegurosResult)(AddressOf GetRegistrosOpSeguros, data, services)
      ' If the records task returns Nothing, hs stays Nothing and the message is returned with
      ' only its header filled.
      If Not (DGetRegistros Is Nothing) Then
        objSuminiSeguros.RegistroLROperacionesSeguros = DGetRegistros.OpTrascenTributariaSII
        hs = DGetRegistros.OpTrascenTributariaExpertis
      End If
      Return New DataSuministroOpSegurosResult(objSuminiSeguros, hs)
    Else
      Exit Function
    End If

  End Function

  <Task()> Public Shared Function GetCabeceraOpSeguros(ByVal data As DataSuministroIdentificadores, ByVal services As ServiceProvider) As CabeceraSii
    Dim sFiltro As String
    ' Only Alta and Modificación pick a header view. Any other operation type leaves sFiltro
    ' unassigned and ends in the Nothing return.
    Select Case data.TipoOperacion
      Case enumSIITipoOperacion.Alta
        sFiltro = OPERACIONES_SEGUROS_VIEWS.CabeceraAltas
      Case enumSIITipoOperacion.Modificación
        sFiltro = OPERACIONES_SEGUROS_VIEWS.CabeceraModif
    End Select

    If Length(sFiltro) > 0 Then
      Dim dt As DataTable = New DataEngine().Filter(sFiltro, New Filter)
      ' Only the first row of the unfiltered header view is mapped, and only after
      ' ValidarDatosCabecera accepts the table.
      If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dt, services) Then
        Dim Cabecera As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dt.Rows(0), services)

        ' The values are copied field by field because the auxiliary CabeceraSii and the message's
        ' CabeceraSii are separate types.
        Dim objcabecera As New CabeceraSii
        objcabecera.IDVersionSii = Cabecera.IDVersionSii
        objcabecera.TipoComunicacion = Cabecera.TipoComunicacion
        Dim objTitular As New PersonaFisicaJuridicaESType
        objTitular.NIF = Cabecera.Titular.NIF
        objTitular.NIFRepresentante = Cabecera.Titular.NIFRepresentante
        objTitular.NombreRazon = Cabecera.Titular.NombreRazon
        objcabecera.Titular = objTitular

        Return objcabecera
      Else
        Return Nothing
      End If
    Else
      Return Nothing
    End If
  End Function

  <Task()> Public Shared Function GetRegistrosOpSeguros(ByVal data As DataSuministroIdentificadores, ByVal services As ServiceProvider) As DataGetRegistrosOpSegurosResult

    ' Rows are sorted by Ejercicio and then Periodo, so records enter the message in that order
    ' and later periods win in the key map.
    Dim lstRegistros As List(Of DataRow) = (From p In data.dtRegistros Order By p("Ejercicio"), p("Periodo") Select p).ToList
    ' The array starts empty (upper bound -1) and grows by one for each row that converts without
    ' an exception. Failed rows are skipped, so the array can be shorter than the row count.
    Dim aRegistrosEA(-1) As LROperacionesSegurosType
    Dim hRegistrosExpertis As New Collections.Hashtable

    For Each itmRegistro As DataRow In lstRegistros
      Try
        Dim oRegistro As New LROperacionesSegurosType

        oRegistro.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataRow, RegistroSiiPeriodoLiquidacion)(AddressOf SII_OpSegurosGeneral.GetRegistroPeriodoImpositivo, itmRegistro, services)
        oRegistro.Contraparte = ProcessServer.ExecuteTask(Of DataRow, PersonaFisicaJuridicaType)(AddressOf SII_OpSegurosGeneral.GetContraparte, itmRegistro, services)

        ' The operation key is set only when the row has one, translated through the SII code-list
        ' lookup.
        If Length(itmRegistro("ClaveOperacion")) > 0 Then
          Dim DGetClaveOperacion As New SIIGeneral.DataGetEnumeradoSIILista(enumSIIListaCodigos.TipoFacturaRectificativa, itmRegistro("ClaveOperacion"))
          oRegistro.ClaveOperacion = ProcessServer.ExecuteTask(Of SIIGeneral.DataGetEnumeradoSIILista, Integer)(AddressOf SIIGeneral.GetEnumeradoSIILista, DGetClaveOperacion, services)
        End If

        If Length(itmRegistro("ImporteTotal")) > 0 Then
          ' The amount is converted to Double and then formatted into the string form that the
          ' message field expects.
          oRegistro.ImporteTotal = ProcessServer.ExecuteTask(Of Double, String)(AddressOf SIIGeneral.AplicarFormatoImporte, CType(itmRegistro("ImporteTotal"), Double), services)
        End If

        ' The key is derived from the counterpart so that the response handler can compute a key
        ' from each response line's counterpart and find this entry.
        Dim key As String = ProcessServer.ExecuteTask(Of PersonaFisicaJuridicaType, String)(AddressOf SII_OpSegurosGeneral.GetIDSIIKey, oRegistro.Contraparte, services)
        ' Assigning through the indexer overwrites any earlier entry. If two rows share a
        ' counterpart key, only the later one in year/period order is kept.
        hRegistrosExpertis(key) = New DataInfoOpTrascendenciaTributaria(itmRegistro("ID"), itmRegistro("Ejercicio"), itmRegistro("Periodo"))

        ' Growing to the current Length adds one slot. For example, Length 0 becomes 1, and the
        ' record is stored at index 0.
        ReDim Preserve aRegistrosEA(aRegistrosEA.Length)
        aRegistrosEA(aRegistrosEA.Length - 1) = oRegistro

      Catch ex As Exception
        ' Se añade el error al log y se continua con el siguiente registro
        Dim errP As New ClassErrors

        ' The message placeholders receive, in order, the counterpart NIF, the name, the year, a
        ' line break and the exception text.
        errP.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido un error al enviar el Registro {0} {1} ({2}), no se enviará:{3}{4}"), itmRegistro("ContraparteNIF"), itmRegistro("ContraparteNombreRazon"), itmRegistro("Ejercicio"), vbNewLine, ex.Message)
        Dim eLog As LogProcess = services.GetService(Of LogProcess)()
        ' The same grow-by-one pattern appends to the shared log's Errors array.
        ReDim Preserve eLog.Errors(eLog.Errors.Count)
        eLog.Errors(eLog.Errors.Count - 1) = errP

      End Try
    Next
    Return New DataGetRegistrosOpSegurosResult(aRegistrosEA, hRegistrosExpertis)
  End Function

  <Task()> Public Shared Function TratarRespuestaSuministroOpSeguros(ByVal data As DataTratarRespuestaSuministroOpSeguros, ByVal services As ServiceProvider) As LogProcess
    ' A response with no Result skips all updates and returns Nothing.
    If Not (data.Result Is Nothing) Then
      Dim Res As OpTrascendenciaTributaria.RespuestaLROperacionesSegurosType = data.Result

      ' Obtener el objeto SiiControlEnvio
      Dim dtControlEnvio As DataTable = New SIIControlEnvio().SelOnPrimaryKey(data.IDSIIControlEnvio)
      If dtControlEnvio.Rows.Count > 0 Then
        Dim drControlEnvio As DataRow = dtControlEnvio.Rows(0)
        ' Actualizar los datos de respuesta de Hacienda
        drControlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
        ' The response's EstadoEnvio enum is stored as its integer value.
        drControlEnvio("EstadoEnvio") = CInt(Res.EstadoEnvio)
        If Length(Res.CSV) > 0 Then
          drControlEnvio("CSV") = Res.CSV
        End If
      End If
      ' Obtener el objeto SiiControlEnvioLinea
      Dim dtControlEnvioLinea As DataTable = New SIIControlEnvioLinea().Filter(New FilterItem("IDSIIControlEnvio", data.IDSIIControlEnvio))

      ' Respuesta de los registros individuales
      Dim eLog As LogProcess = services.GetService(Of LogProcess)()
      ' Each response line becomes a new control line with a fresh ID linked to this submission.
      For Each ResFact As RespuestaOperacionesSegurosType In Res.RespuestaLinea
        Dim con As PersonaFisicaJuridicaType = ResFact.Contraparte
        Dim key As String = ProcessServer.ExecuteTask(Of PersonaFisicaJuridicaType, String)(AddressOf SII_CobrosMetalicoGeneral.GetIDSIIKey, con, services)
        ' Envio del registro individual
        Dim drControlEnvioLinea As DataRow = dtControlEnvioLinea.NewRow
        drControlEnvioLinea("IDSIIControlEnvioLinea") = Guid.NewGuid
        drControlEnvioLinea("IDSIIControlEnvio") = data.IDSIIControlEnvio

        ' An IDOtroType counterpart contributes its ID field, and any other Item value is stored
        ' as it is.
        If TypeOf con.Item Is IDOtroType Then
          drControlEnvioLinea("IDEmisor") = CType(con.Item, IDOtroType).ID
        Else
          drControlEnvioLinea("IDEmisor") = con.Item
        End If

        drControlEnvioLinea("NombreRazon") = con.NombreRazon
        drControlEnvioLinea("EstadoRegistro") = ResFact.EstadoRegistro
        If Length(ResFact.CSV) > 0 Then
          drControlEnvioLinea("CSV") = ResFact.CSV
        End If
        ' Incorrecto and AceptadoConErrores lines add an error carrying the counterpart name and
        ' description, and Correcto lines add a created element. Any other state is logged in
        ' neither list.
        Select Case ResFact.EstadoRegistro
          Case EstadoRegistroType.Incorrecto, EstadoRegistroType.AceptadoConErrores
            Dim err As New ClassErrors(con.NombreRazon, ResFact.DescripcionErrorRegistro)
            ReDim Preserve eLog.Errors(eLog.Errors.Count)
            eLog.Errors(eLog.Errors.Count - 1) = err
          Case EstadoRegistroType.Correcto
            Dim Elem As New CreateElement
            Elem.NElement = con.NombreRazon
            ReDim Preserve eLog.CreatedElements(eLog.CreatedElements.Count)
            eLog.CreatedElements(eLog.CreatedElements.Count - 1) = Elem
        End Select

        If Length(ResFact.CodigoErrorRegistro) > 0 Then
          drControlEnvioLinea("CodigoError") = ResFact.CodigoErrorRegistro
        End If

        If Length(ResFact.DescripcionErrorRegistro) > 0 Then
          drControlEnvioLinea("DescripcionError") = ResFact.DescripcionErrorRegistro
        End If

        ' Lines whose counterpart key is not in the map are still saved, but without IDOpSeguro,
        ' Ejercicio or Periodo.
        If data.OpSeguros.ContainsKey(key) Then
          Dim ltrains As DataInfoOpTrascendenciaTributaria = data.OpSeguros(key)
          If Not ltrains Is Nothing Then
            drControlEnvioLinea("IDOpSeguro") = ltrains.ID
            drControlEnvioLinea("Ejercicio") = ltrains.Ejercicio
            drControlEnvioLinea("Periodo") = ltrains.Periodo
          End If
        End If
        dtControlEnvioLinea.Rows.Add(drControlEnvioLinea)
      Next

      ' The header and line tables are saved inside one transaction, so the response is committed
      ' as a whole.
      AdminData.BeginTx()
      BusinessHelper.UpdateTable(dtControlEnvio)
      BusinessHelper.UpdateTable(dtControlEnvioLinea)
      AdminData.CommitTx(True)
      ' The returned log is the same instance that services provides, holding the errors and
      ' created elements added above.
      Return eLog
    End If
  End Function

End Class
