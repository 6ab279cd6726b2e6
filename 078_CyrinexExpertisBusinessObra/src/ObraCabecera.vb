' Manages work header rows (tbObraCabecera) through the business engine: deleting a row refreshes
' its budget and unlinks its commercial offers, creating a row fills defaults, a management centre
' and a provisional number, and field-change rules spread a changed value to dependent columns.
' Every rule task works on the same data.Current row and reads shared caches from the services
' provider. The addnew tasks must run in a set order, because the counter step reads the centre
' that the step before it writes. Option Compare Text makes string comparisons here
' case-insensitive, including the Select Case matches on data.ColumnName.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Partial Public Class ObraCabecera
  Inherits BusinessHelper

  ''' <summary>
  ''' Entity name handed to the base BusinessHelper on every construction.
  ''' </summary>
  Private Const cnEntidad As String = "tbObraCabecera"

  Public Sub New()
    MyBase.New(cnEntidad)
  End Sub

  ''' <summary>
  ''' The base delete tasks are registered first, then the budget refresh and then the offer
  ''' unlinking, so both extra tasks receive the row being deleted.
  ''' </summary>
  Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
    MyBase.RegisterDeleteTasks(deleteProcess)
    deleteProcess.addTask(New BusinessProcesses.Task(Of DataRow)(AddressOf ActualizarPresupuesto))
    deleteProcess.addTask(New BusinessProcesses.Task(Of DataRow)(AddressOf ActualizarOfertaComercial))
  End Sub

  ''' <summary>
  ''' IDObra is cast straight to Integer with no emptiness check, so the row must carry a work id
  ''' when this runs.
  ''' </summary>
  <Task()> Public Shared Sub ActualizarPresupuesto(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    BusinessProcesses.ProcessServer.ExecuteTask(Of Integer)(AddressOf ObraPresupCabecera.ActualizarPresupuesto, CType(data("IDObra"), Integer), services)
  End Sub

  ''' <summary>
  ''' Skipped entirely when IDObra is empty; otherwise every OfertaComercialCabecera row pointing at
  ''' this work has its IDObra cleared.
  ''' </summary>
  <Task()> Public Shared Sub ActualizarOfertaComercial(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    If Length(data("IDObra")) > 0 Then
      With BusinessHelper.CreateBusinessObject("OfertaComercialCabecera")
        Dim dtOfertas As DataTable = .Filter(New NumberFilterItem("IDObra", data("IDObra")))
        ' Every offer returned by the filter is unlinked.
        If dtOfertas.Rows.Count > 0 Then
          For Each drOferta As DataRow In dtOfertas.Rows
            drOferta.Item("IDObra") = DBNull.Value
          Next
          ' All the cleared offers are saved in one UpdateTable call, which only happens when the
          ' filter found at least one row.
          BusinessHelper.UpdateTable(dtOfertas)
        End If
      End With
    End If
  End Sub

  ''' <summary>
  ''' New rows get the base addnew tasks first and then this entity's defaults.
  ''' </summary>
  Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
    MyBase.RegisterAddnewTasks(addnewProcess)
    addnewProcess.addTask(New BusinessProcesses.Task(Of DataRow)(AddressOf FillDefaultValues))
  End Sub

  ''' <summary>
  ''' The order matters: AsignarContador reads IDCentroGestion, which AsignarCentroGestion fills, so
  ''' swapping them could leave NObra and IDContador unset.
  ''' </summary>
  <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresPredeterminados, data, services)
    BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCentroGestion, data, services)
    BusinessProcesses.ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContador, data, services)
  End Sub

  <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ' IDObra takes a fresh value from AdminData.GetAutoNumeric; both dates start at today, and
    ' Estado and IDClase start at 0.
    data("IDObra") = AdminData.GetAutoNumeric
    data("FechaInicio") = Date.Today
    data("FechaObra") = Date.Today
    data("Estado") = 0
    data("IDClase") = 0
    data("SeguroCambio") = False
  End Sub

  <Task()> Public Shared Sub AsignarCentroGestion(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    ' An empty info object goes into ObtenerUsuarioCentroGestion and is replaced by its result;
    ' only IDCentroGestion is read from it.
    Dim oUsrCnt As New UsuarioCentroGestion.UsuarioCentroGestionInfo
    oUsrCnt = BusinessProcesses.ProcessServer.ExecuteTask(Of UsuarioCentroGestion.UsuarioCentroGestionInfo, UsuarioCentroGestion.UsuarioCentroGestionInfo)(AddressOf UsuarioCentroGestion.ObtenerUsuarioCentroGestion, oUsrCnt, services)
    Dim strCntGestion As String = oUsrCnt.IDCentroGestion
    ' With no centre for the user, IDCentroGestion keeps whatever the row already held.
    If Length(strCntGestion) > 0 Then
      data("IDCentroGestion") = strCntGestion
    End If
  End Sub

  ''' <summary>
  ''' The counter is chosen in two steps: the centre's own IDContadorObra, and failing that the
  ''' default "ObraCabecera" counter. The chosen id is then matched in the counter list to get a
  ''' provisional number. For example, centre C with IDContadorObra "K" selects the CounterDt row
  ''' whose IDContador is 'K' and copies its ValorProvisional into NObra. If nothing matches, NObra
  ''' and IDContador stay untouched.
  ''' </summary>
  <Task()> Public Shared Sub AsignarContador(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
    If Length(data("IDCentroGestion")) > 0 Then
      Dim dtCnt As DataTable = New CentroGestion().SelOnPrimaryKey(data("IDCentroGestion"))
      If dtCnt.Rows.Count > 0 Then
        Dim c As String = String.Empty
        If Length(dtCnt.Rows(0)("IDContadorObra")) > 0 Then
          c = dtCnt.Rows(0)("IDContadorObra")
        Else
          Dim dtCntDef As DataTable = BusinessProcesses.ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDefault, "ObraCabecera", services)
          If Not IsNothing(dtCntDef) AndAlso dtCntDef.Rows.Count > 0 Then
            ' Concatenating String.Empty forces the cell into a String for c.
            c = dtCntDef.Rows(0)("IDContador") & String.Empty
          End If
        End If
        If Length(c) > 0 Then
          Dim dtParam As DataTable = BusinessProcesses.ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, "ObraCabecera", services)
          ' The counter id is quoted straight into a DataTable.Select expression, so the lookup is
          ' an exact match on IDContador.
          Dim drvParam() As DataRow = dtParam.Select("IDContador = '" & c & "'")
          If Not IsNothing(drvParam) AndAlso drvParam.Length > 0 Then
            data("NObra") = drvParam(0)("ValorProvisional")
            data("IDContador") = drvParam(0)("IDContador")
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' A new rule set is built on every call; several columns share one handler, and each handler
  ''' branches on data.ColumnName where it needs to.
  ''' </summary>
  Public Overrides Function GetBusinessRules() As BusinessRules
    GetBusinessRules = New BusinessRules()
    ' Tratamiento al actualizar el campo FechaInicio
    GetBusinessRules.Add("FechaInicio", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioFecha))
    ' Tratamiento al actualizar el campo FechaFin
    GetBusinessRules.Add("FechaFin", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioFecha))
    ' Tratamiento al actualizar el campo IDMoneda
    GetBusinessRules.Add("IDMoneda", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioFecha))
    ' Tratamiento al actualizar el campo IDCliente
    GetBusinessRules.Add("IDCliente", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCliente))
    ' Tratamiento al actualizar el Periodo de retención
    GetBusinessRules.Add("FechaRetencion", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioPeriodo))
    GetBusinessRules.Add("Periodo", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioPeriodo))
    GetBusinessRules.Add("TipoPeriodo", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioPeriodo))
    ' Actualizacion descripcion del banco
    GetBusinessRules.Add("IDClienteBanco", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioClienteBanco))
    GetBusinessRules.Add("Estado", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioEstado))
    GetBusinessRules.Add("DiaFacturacion", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioDiaFacturacion))

    GetBusinessRules.Add("CCPrestamoHip", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCuentas))
    GetBusinessRules.Add("CCCompCliente", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCuentas))
    GetBusinessRules.Add("CCAnticipo", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCuentas))
    ' Regla que actualiza las condiciones
    GetBusinessRules.Add("IDTipoIVA", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCondiciones))
    GetBusinessRules.Add("GastosGenerales", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCondiciones))
    GetBusinessRules.Add("BeneficioIndustrial", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCondiciones))
    GetBusinessRules.Add("CoefBaja", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf CambioCondiciones))
    ' Editing the description or the work type only re-evaluates TipoMnto.
    GetBusinessRules.Add("DescObra", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf AsignarTipoMnto))
    GetBusinessRules.Add("IDTipoObra", New BusinessProcesses.Task(Of BusinessRuleData)(AddressOf AsignarTipoMnto))
  End Function

  ''' <summary>
  ''' A caller can force TipoMnto by putting it in the context; otherwise any rule that calls this
  ''' resets it to enumTipoEspecifico.
  ''' </summary>
  <Task()> Public Shared Sub AsignarTipoMnto(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
    If data.Context.ContainsKey("TipoMnto") Then
      data.Current("TipoMnto") = data.Context("TipoMnto")
    Else
      data.Current("TipoMnto") = enumTipoObra.enumTipoEspecifico
    End If
  End Sub

  ''' <summary>
  ''' Serves FechaInicio, FechaFin and IDMoneda: it stores the value, checks the date columns
  ''' through GeneralObras.ValidaFechas, and then recomputes the exchange rates.
  ''' </summary>
  <Task()> Public Shared Sub CambioFecha(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
    BusinessProcesses.ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTipoMnto, data, services)
    data.Current(data.ColumnName) = data.Value
    ' Clearing any of the three columns stores the empty value and leaves CambioA and CambioB as
    ' they were.
    If Length(data.Value) > 0 Then
      Select Case data.ColumnName
        Case "FechaInicio", "FechaFin"
          ' A non-empty value that is not a date raises an error.
          If IsDate(data.Value) Then
            BusinessProcesses.ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.ValidaFechas, data.Current, services)
          Else
            ApplicationService.GenerateError("Campo fecha no válido.")
          End If
      End Select
      ' Rates come from MonedaCache for the currency as of FechaInicio, so changing IDMoneda while
      ' FechaInicio is empty leaves the rates unchanged.
      If (Length(data.Current("IDMoneda")) > 0 And Length(data.Current("FechaInicio")) > 0) Then
        Dim cache As MonedaCache = services.GetService(Of MonedaCache)
        Dim mon As MonedaInfo = cache.GetMoneda(data.Current("IDMoneda"), CDate(data.Current("FechaInicio")))
        data.Current("CambioA") = mon.CambioA
        data.Current("CambioB") = mon.CambioB
      End If
    End If
  End Sub
  ''' <summary>
  ''' Copies the customer's payment, currency and tax settings onto the work. It then either looks
  ''' up a delivery address or copies the commercial conditions, depending on TipoMnto.
  ''' </summary>
  <Task()> Public Shared Sub CambioCliente(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
    BusinessProcesses.ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AsignarTipoMnto, data, services)
    If Length(data.Value) > 0 Then
      Dim cache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))
      Dim oCliente As ClienteInfo = cache.GetEntity(data.Value)

      data.Current("IDFormaPago") = oCliente.FormaPago
      data.Current("IDCondicionPago") = oCliente.CondicionPago
      data.Current("IDDiaPago") = oCliente.DiaPago
      data.Current("IDMoneda") = oCliente.Moneda
      ' An obsolete tax type raises an error instead of being copied.
      If BusinessProcesses.ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf TipoIva.ComprobarIVAObsoleto, oCliente.TipoIVA, services) Then
        ApplicationService.GenerateError("El tipo IVA: | está obsoleto. Por favor, revise el tipo de IVA del Cliente antes de continuar.", oCliente.TipoIVA)
      Else
        data.Current("IDTipoIva") = oCliente.TipoIVA
      End If
      ' Re-runs the IDMoneda rule through a fresh ObraCabecera, so CambioFecha refreshes CambioA
      ' and CambioB for the customer's currency; its result replaces data.Current.
      data.Current = New ObraCabecera().ApplyBusinessRule("IDMoneda", data.Current("IDMoneda"), data.Current, data.Context)
      ' TipoMnto was just reset by AsignarTipoMnto, so this branch is taken unless the context
      ' supplied a different type.
      If data.Current("TipoMnto") = enumTipoObra.enumTipoEspecifico Then
        Dim DirecCod As String = data.Value
        ' Customers that group addresses are looked up under GrupoCliente rather than their own
        ' code.
        If oCliente.GrupoDireccion Then
          DirecCod = oCliente.GrupoCliente
        End If
        Dim oDataDirEnv As New ClienteDireccion.DataDirecEnvio(DirecCod, enumcdTipoDireccion.cdDireccionClienteEnvioObra)
        Dim dtDirEnv As DataTable = BusinessProcesses.ProcessServer.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, oDataDirEnv, services)
        ' With no delivery address found, IDDireccion keeps its previous value.
        If Not (dtDirEnv Is Nothing OrElse dtDirEnv.Rows.Count <= 0) Then
          data.Current("IDDireccion") = dtDirEnv.Rows(0)("IDDireccion")
        End If
      Else
        data.Current("IDCondicionEnvio") = oCliente.CondicionEnvio
        data.Current("FacturarTasaResiduos") = oCliente.FacturarTasaResiduos
        data.Current("AlbaranValorado") = oCliente.AlbaranValorado
        data.Current("TipoGeneracionSeguros") = oCliente.TipoGeneracionSeguros
        data.Current("IDDireccion") = DBNull.Value
        data.Current("PortesEspSalidas") = oCliente.PortesEspSalidas
        data.Current("PortesEspRetornos") = oCliente.PortesEspRetornos
        data.Current("CondicionesEspPortes") = oCliente.CondicionesEspPortes
        data.Current("DiaFacturacion") = oCliente.DiaFacturacion
        data.Current("FianzaObligatoria") = oCliente.FianzaObligatoria
        data.Current("Bloqueado") = oCliente.Bloqueado
        data.Current("Riesgo") = oCliente.Riesgo
        ' An existing classification is kept; the customer's one only fills an empty field.
        If Length(data.Current("IDClasificacionObra")) = 0 Then
          data.Current("IDClasificacionObra") = oCliente.IDClasificacionObra
        End If
      End If
    Else
      ' Clearing the customer empties the copied fields and sets the rates to 0 rather than null.
      data.Current("IDFormaPago") = DBNull.Value
      data.Current("IDCondicionPago") = DBNull.Value
      data.Current("IDDiaPago") = DBNull.Value
      data.Current("IDMoneda") = DBNull.Value
      data.Current("IDTipoIva") = DBNull.Value
      data.Current("CambioA") = 0
      data.Current("CambioB") = 0
      data.Current("IDDireccion") = DBNull.Value
    End If
  End Sub

  ''' <summary>
  ''' Retention is held either as a date (FechaRetencion) or as a Periodo and TipoPeriodo pair. The
  ''' new value is stored first, so the checks below see it.
  ''' </summary>
  <Task()> Public Shared Sub CambioPeriodo(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
    ' Actualizar el valor apropiadamente
    data.Current(data.ColumnName) = data.Value
    ' When no date is set and the pair is incomplete, defaults are filled. For example, setting
    ' Periodo to 2 with both the date and TipoPeriodo empty sets FechaRetencion to one year from
    ' today and clears TipoPeriodo. Clearing FechaRetencion with Periodo empty sets Periodo 1 and
    ' TipoPeriodo 3.
    If (Length(data.Current("FechaRetencion")) = 0) AndAlso (Length(data.Current("Periodo")) = 0 OrElse Length(data.Current("TipoPeriodo")) = 0) Then
      Select Case data.ColumnName
        Case "FechaRetencion"
          data.Current("Periodo") = 1
          data.Current("TipoPeriodo") = 3
        Case "Periodo"
          data.Current("FechaRetencion") = DateAdd(DateInterval.Year, 1, Today)
          data.Current("TipoPeriodo") = DBNull.Value
        Case "TipoPeriodo"
          data.Current("FechaRetencion") = DateAdd(DateInterval.Year, 1, Today)
          data.Current("Periodo") = DBNull.Value
      End Select
    ElseIf Length(data.Current(data.ColumnName)) > 0 Then
      Select Case data.ColumnName
        Case "FechaRetencion"
          data.Current("Periodo") = DBNull.Value
          data.Current("TipoPeriodo") = DBNull.Value
        Case "Periodo", "TipoPeriodo"
          data.Current("FechaRetencion") = DBNull.Value
      End Select
    End If
  End Sub

  ''' <summary>
  ''' The bank description is read from the vNegDescBancoCliente view; if no row matches, DescBanco
  ''' is left unchanged, and an empty bank id clears it.
  ''' </summary>
  <Task()> Public Shared Sub CambioClienteBanco(ByVal data As BusinessRuleData, ByVal services As BusinessProcesses.ServiceProvider)
    If Length(data.Value) > 0 Then
      Dim dtVNegBcoCliente As DataTable
      dtVNegBcoCliente = (New DataEngine).Filter("vNegDescBancoCliente", New FilterItem("IDClienteBanco", FilterOperator.Equal, data.Value))
      If (Not IsNothing(dtVNegBcoCliente) AndAlso dtVNegBcoCliente.Rows.Count > 0) Then
        data.Current("DescBanco") = dtVNegBcoCliente.Rows(0)("DescBanco")
      End If
    Else
      data.Current("DescBanco") = DBNull.Value
    End If
  End Sub

End Class
