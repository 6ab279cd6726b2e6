' Builds the query message for intra-community operations from a DataConsultaSII.
' PrepararMensajeConsultaOpIntracomunitarias reads the header view, then runs the header builder
' and the filter builder through ProcessServer.ExecuteTask and wraps both in a
' DataConsultaOpIntracomunitariasResult. The filter builder in turn calls the period, invoice-ID
' and counterparty builders. Each of these returns Nothing, or leaves a field unset, when its
' input fields are empty, so only the criteria actually supplied reach the query. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

Public Class SII_ConsultaOpIntracomunitarias

  ''' <summary>
  ''' Returns Nothing unless both Ejercicio and Periodo have text. It also stores the header view's
  ''' rows in data.dtConsulta before building the header from them, so the caller's data object is
  ''' changed.
  ''' </summary>
  <Task()> Public Shared Function PrepararMensajeConsultaOpIntracomunitarias(ByVal data As DataConsultaSII, _
                                                                             ByVal services As ServiceProvider) As DataConsultaOpIntracomunitariasResult
    If Length(data.Ejercicio) > 0 AndAlso Length(data.Periodo) > 0 Then
      ' The view is read with an empty Filter, so every row it returns is passed on, although the
      ' header builder uses only the first.
      data.dtConsulta = New BE.DataEngine().Filter(OP_INTRACOMUNITARIAS_VIEWS.CabeceraConsultaSII, New Filter, Nothing, Nothing, False, False)
      Dim RegConsulta As New LRConsultaDetOperIntracomunitariasType
      RegConsulta.Cabecera = ProcessServer.ExecuteTask(Of DataTable, OpIntracomunitarias.CabeceraConsultaSii)(AddressOf GetCabeceraConsultaOpIntracomunitarias, data.dtConsulta, services)
      RegConsulta.FiltroConsulta = ProcessServer.ExecuteTask(Of DataConsultaSII, LRFiltroDetOperIntracomunitariasType)(AddressOf GetFiltroConsultaOpIntracomunitarias, data, services)
      Dim DataResult As New DataConsultaOpIntracomunitariasResult(RegConsulta)
      ' The log is taken from the ServiceProvider passed in, not created here.
      DataResult.Log = services.GetService(Of LogProcess)()
      Return DataResult
    End If
    Return Nothing
  End Function

  ''' <summary>
  ''' Returns Nothing when SIIGeneral.ValidarDatosCabecera rejects the table. Otherwise it maps the
  ''' generic header built from the first row into the intra-community header type, copying only the
  ''' version and the holder's NIF and name.
  ''' </summary>
  <Task()> Public Shared Function GetCabeceraConsultaOpIntracomunitarias(ByVal dtCabecera As DataTable, _
                                                                         ByVal services As ServiceProvider) As OpIntracomunitarias.CabeceraConsultaSii
    If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf SIIGeneral.ValidarDatosCabecera, dtCabecera, services) Then
      Dim oCabecera As SIIAuxTypes.CabeceraSii = ProcessServer.ExecuteTask(Of DataRow, SIIAuxTypes.CabeceraSii)(AddressOf SIIAuxTypes.GetCabeceraSii, dtCabecera.Rows(0), services)
      Dim Cabecera As New OpIntracomunitarias.CabeceraConsultaSii
      Cabecera.IDVersionSii = oCabecera.IDVersionSii
      Dim Titular As New PersonaFisicaJuridicaUnicaESType
      Titular.NIF = oCabecera.Titular.NIF
      Titular.NombreRazon = oCabecera.Titular.NombreRazon
      Cabecera.Titular = Titular
      Return Cabecera
    End If
    Return Nothing
  End Function

  <Task()> Public Shared Function GetFiltroConsultaOpIntracomunitarias(ByVal data As DataConsultaSII, _
                                                                       ByVal services As ServiceProvider) As LRFiltroDetOperIntracomunitariasType
    Dim Filtro As New LRFiltroDetOperIntracomunitariasType
    Filtro.PeriodoLiquidacion = ProcessServer.ExecuteTask(Of DataConsultaSII, RegistroSiiPeriodoLiquidacion)(AddressOf GetRegistroPeriodoImpositivo, data, services)
    Filtro.IDFactura = ProcessServer.ExecuteTask(Of DataConsultaSII, IDFacturaConsulta1Type)(AddressOf GetIDFactura, data, services)
    ' A presentation date range is attached only when at least one bound differs from
    ' Date.MinValue, which the code treats as not given. Each bound is then formatted and set on
    ' its own, so a range with only Desde or only Hasta is possible.
    If Nz(data.FechaPresentacionDesde, Date.MinValue) <> Date.MinValue OrElse Nz(data.FechaPresentacionHasta, Date.MinValue) <> Date.MinValue Then
      Filtro.FechaPresentacion = New RangoFechaPresentacionType
      If data.FechaPresentacionDesde <> Date.MinValue Then Filtro.FechaPresentacion.Desde = Format(data.FechaPresentacionDesde, SII_ETIQ_General.FORMATO_FECHAS)
      If data.FechaPresentacionHasta <> Date.MinValue Then Filtro.FechaPresentacion.Hasta = Format(data.FechaPresentacionHasta, SII_ETIQ_General.FORMATO_FECHAS)
    End If
    Filtro.FacturaModificadaSpecified = data.FacturaModificadaSpecified
    ' FacturaModificada is sent only when the caller marked it as specified; True maps to S and
    ' False to N.
    If Filtro.FacturaModificadaSpecified Then
      If data.FacturaModificada Then
        Filtro.FacturaModificada = FacturaModificadaType.S
      Else
        Filtro.FacturaModificada = FacturaModificadaType.N
      End If
    End If
    ' The pagination key is copied only when present, so a query without one leaves the filter's
    ' key unset.
    If Not data.ClavePaginacion Is Nothing Then Filtro.ClavePaginacion = data.ClavePaginacion
    Return Filtro
  End Function

  ''' <summary>
  ''' Ejercicio is copied as given. The period code is upper-cased and looked up in the Periodo code
  ''' list from SIIGeneral.GetLista; a code missing from the list gives -1, which leaves
  ''' RegPeriodo.Periodo unset.
  ''' </summary>
  <Task()> Public Shared Function GetRegistroPeriodoImpositivo(ByVal data As DataConsultaSII, _
                                                               ByVal services As ServiceProvider) As RegistroSiiPeriodoLiquidacion
    Dim Periodo As Integer
    Dim RegPeriodo As New RegistroSiiPeriodoLiquidacion
    RegPeriodo.Ejercicio = data.Ejercicio
    Dim htPeriodos As Hashtable = ProcessServer.ExecuteTask(Of enumSIIListaCodigos, Hashtable)(AddressOf SIIGeneral.GetLista, enumSIIListaCodigos.Periodo, services)
    Periodo = -1
    Periodo = Nz(htPeriodos(UCase(data.Periodo)), -1)
    If Periodo <> -1 Then RegPeriodo.Periodo = Periodo
    Return RegPeriodo
  End Function

  <Task()> Public Shared Function GetIDFactura(ByVal data As DataConsultaSII, _
                                               ByVal services As ServiceProvider) As IDFacturaConsulta1Type
    ' Returns Nothing, so the filter carries no invoice ID, unless an invoice number or an issue
    ' date other than Date.MinValue is given. The emitter part comes from GetContraparte and may
    ' itself be Nothing.
    If Length(data.NumSerieFacturaEmisor) > 0 OrElse Nz(data.FechaExpedicionFacturaEmisor, Date.MinValue) <> Date.MinValue Then
      Dim IDFactura As New IDFacturaConsulta1Type
      IDFactura.NumSerieFacturaEmisor = data.NumSerieFacturaEmisor
      IDFactura.IDEmisorFactura = ProcessServer.ExecuteTask(Of DataConsultaSII, IDFacturaConsulta1TypeIDEmisorFactura)(AddressOf GetContraparte, data, services)
      If Nz(data.FechaExpedicionFacturaEmisor, Date.MinValue) <> Date.MinValue Then IDFactura.FechaExpedicionFacturaEmisor = Format(data.FechaExpedicionFacturaEmisor, SII_ETIQ_General.FORMATO_FECHAS)
      Return IDFactura
    End If
    Return Nothing
  End Function

  <Task()> Public Shared Function GetContraparte(ByVal data As DataConsultaSII, _
                                                 ByVal services As ServiceProvider) As IDFacturaConsulta1TypeIDEmisorFactura
    ' Any one of the four counterparty fields is enough to build an emitter; with none of them,
    ' Nothing is returned.
    If Length(data.ContraparteNombreRazon) > 0 OrElse Length(data.ContraparteCodigoISO) > 0 OrElse _
       Length(data.ContraparteTipoID) > 0 OrElse Length(data.ContraparteDocumentoID) > 0 Then
      Dim Contraparte As New IDFacturaConsulta1TypeIDEmisorFactura
      Contraparte.NombreRazon = data.ContraparteNombreRazon
      ' The ID is derived in two steps: SIIAuxTypes.PrepararDatosContraparteID turns the query
      ' data into a DataRow, and SIIAuxTypes.GetContraparteID produces the ID object from that
      ' row.
      Dim drContraparte As DataRow = ProcessServer.ExecuteTask(Of DataConsultaSII, DataRow)(AddressOf SIIAuxTypes.PrepararDatosContraparteID, data, services)
      Dim ContraparteID As Object = ProcessServer.ExecuteTask(Of DataRow, Object)(AddressOf SIIAuxTypes.GetContraparteID, drContraparte, services)
      ' A Nothing ID leaves Item unset. A generic SIIAuxTypes.IDOtroType is converted to the
      ' intra-community IDOtroType through ConvertirOtroID, and any other object is assigned
      ' unchanged.
      If Not ContraparteID Is Nothing Then
        If TypeOf ContraparteID Is SIIAuxTypes.IDOtroType Then
          Contraparte.Item = ProcessServer.ExecuteTask(Of SIIAuxTypes.IDOtroType, OpIntracomunitarias.IDOtroType)(AddressOf SII_OpIntracomunitariasGeneral.ConvertirOtroID, ContraparteID, services)
        Else
          Contraparte.Item = ContraparteID
        End If
      End If
      Return Contraparte
    End If
    Return Nothing
  End Function

End Class
