' Applies configurator quantity and scrap actions to a structure row and prices configurable
' articles. ModificarCantidades takes the action rows for the current evaluator, component, level
' and structure component, and skips any whose condition evaluated to FALSE. For each remaining
' action it feeds a Cantidad or Merma value into Estructura.ApplyBusinessRule; the value is fixed,
' already evaluated, or computed from a formula and then recorded in the evaluation table.
' CalcularPrecioArticuloConfigurable adds a base price, a component price from one of two
' component tasks chosen by TipoPrecio, and an operations price, then rounds the total with
' currency A's price decimals. Every sub-step runs through ProcessServer.ExecuteTask with the same
' service provider, and Option Compare Text makes the InStr and string comparisons
' case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Imports System.Xml.Serialization

Partial Public Class cfgEvaluadorCabecera
  Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Métodos / Funciones"

  ''' <summary>
  ''' Does nothing when dtAcciones is null or empty. Each ApplyBusinessRule call replaces
  ''' data.drRutaEstructuraFinal, so later actions work on the row left by earlier ones, and formula
  ''' results are appended to data.dtEvaluacion as the loop runs.
  ''' </summary>
  <BE.BusinessProcesses.Task()> _
  Public Shared Sub ModificarCantidades(ByVal data As DataModificar, ByVal services As BE.BusinessProcesses.ServiceProvider)

    If Not data.dtAcciones Is Nothing AndAlso data.dtAcciones.Rows.Count > 0 Then

      ' Selects only ModificarCantidades actions for this evaluator, component, level and the
      ' IDEstrComp of the current structure row.
      Dim fComp As Filter = New Filter
      fComp.Add(New NumberFilterItem("IDEvaluador", data.IDEvaluador))
      fComp.Add(New StringFilterItem("IDComponente", data.IDComponente))
      fComp.Add(New NumberFilterItem("Nivel", data.Nivel))
      fComp.Add(New NumberFilterItem("TipoAccion", TipoAccion.ModificarCantidades))
      fComp.Add(New NumberFilterItem("IDEstrComp", data.drRutaEstructuraFinal("IDEstrComp")))

      ' Created once and cleared before each use, so no criteria carry over from the previous
      ' action.
      Dim fCondCriterio As Filter = New Filter

      Dim stFilter As String = fComp.Compose(New AdoFilterComposer)
      Dim dvAcciones As DataView = New DataView(data.dtAcciones, stFilter, Nothing, DataViewRowState.CurrentRows)

      For Each drvCondicion As DataRowView In dvAcciones
        Dim aplicarAccion As Boolean = True

        ' An action is skipped only when dtCondiciones has a row whose IDCaracteristica equals the
        ' action's FormulaCondicion and whose Valor is "FALSE". An empty FormulaCondicion, a null
        ' dtCondiciones or no such row leaves the action applied.
        If Length(drvCondicion.Row("FormulaCondicion")) > 0 Then

          fCondCriterio.Clear()
          fCondCriterio.Add(New StringFilterItem("IDCaracteristica", drvCondicion.Row("FormulaCondicion")))
          fCondCriterio.Add(New StringFilterItem("Valor", "FALSE"))

          If Not data.dtCondiciones Is Nothing Then
            Dim stFilterCond As String = fCondCriterio.Compose(New AdoFilterComposer)
            Dim dvCondiciones As DataView = New DataView(data.dtCondiciones, stFilterCond, Nothing, DataViewRowState.CurrentRows)
            If Not dvCondiciones Is Nothing AndAlso dvCondiciones.Count > 0 Then
              aplicarAccion = False
            End If
          End If
        End If

        If aplicarAccion Then
          Dim estr As Estructura = New Estructura
          ' Any TipoValor other than the two handled cases changes nothing.
          Select Case CType(drvCondicion.Row("TipoValor"), enumTipoValorAccion)
            Case TipoValorAccion.enumTipoValor
              ' Hacerlo en el estructura
              If InStr(CType(drvCondicion.Row("IDCaracteristica"), String), "Cantidad", CompareMethod.Text) <> 0 Then
                data.drRutaEstructuraFinal = estr.ApplyBusinessRule("Cantidad", Nz(drvCondicion.Row("Valor"), 0), data.drRutaEstructuraFinal, Nothing)
              End If
              If InStr(CType(drvCondicion.Row("IDCaracteristica"), String), "Merma", CompareMethod.Text) <> 0 Then
                data.drRutaEstructuraFinal = estr.ApplyBusinessRule("Merma", Nz(drvCondicion.Row("Valor"), 0), data.drRutaEstructuraFinal, Nothing)
              End If

            Case TipoValorAccion.enumTipoFormula

              ' Either column may hold the ID, so the filter ORs them. If an evaluation row
              ' already exists for this formula or characteristic, the first match's Valor is used
              ' and nothing is recomputed.
              Dim fEval As Filter = New Filter(FilterUnionOperator.Or)
              fEval.Add(New StringFilterItem("IDCaracteristica", drvCondicion.Row("Valor") & String.Empty))
              fEval.Add(New StringFilterItem("IDFormula", drvCondicion.Row("Valor") & String.Empty))
              Dim stFilterEval As String = fEval.Compose(New AdoFilterComposer)
              Dim dvCarac As DataView = New DataView(data.dtEvaluacion, stFilterEval, Nothing, DataViewRowState.CurrentRows)
              If Not dvCarac Is Nothing AndAlso dvCarac.Count > 0 Then
                If InStr(CType(drvCondicion.Row("IDCaracteristica"), String), "Cantidad", CompareMethod.Text) <> 0 Then
                  data.drRutaEstructuraFinal = estr.ApplyBusinessRule("Cantidad", Nz(dvCarac(0).Row("Valor"), 0), data.drRutaEstructuraFinal, Nothing)
                End If
                If InStr(CType(drvCondicion.Row("IDCaracteristica"), String), "Merma", CompareMethod.Text) <> 0 Then
                  data.drRutaEstructuraFinal = estr.ApplyBusinessRule("Merma", Nz(dvCarac(0).Row("Valor"), 0), data.drRutaEstructuraFinal, Nothing)
                End If
              Else
                ' No stored result exists, so the formula is split into its component rows and
                ' each row's Valor is filled from dtEvaluacion before evaluating.
                Dim stIDFormula As String = drvCondicion.Row("Valor") & String.Empty
                Dim stFormula As String = drvCondicion.Row("Formula") & String.Empty
                Dim req As CfgMaestroFormula.DataGetComponentesFormula = New CfgMaestroFormula.DataGetComponentesFormula(stIDFormula, stFormula)
                Dim dt As DataTable = BE.BusinessProcesses.ProcessServer.ExecuteTask(Of CfgMaestroFormula.DataGetComponentesFormula, DataTable)(AddressOf CfgMaestroFormula.GetComponentesFormula, req, services)
                Dim fDetalle As Filter = New Filter(FilterUnionOperator.Or)
                For Each drDet As DataRow In dt.Rows
                  fDetalle.Clear()
                  If Length(drDet("IDSubFormula")) > 0 Then
                    fDetalle.Add("IDCaracteristica", drDet("IDSubFormula"))
                    fDetalle.Add("IDFormula", drDet("IDSubFormula"))
                  Else
                    fDetalle.Add(New NoRowsFilterItem)
                  End If
                  Dim dvDet As DataView = New DataView(data.dtEvaluacion, fDetalle.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                  If Not dvDet Is Nothing AndAlso dvDet.Count > 0 Then
                    drDet("Valor") = dvDet(0).Row("Valor")
                  Else
                    ' When a component has no evaluated value yet, characteristics and then
                    ' sub-formulas are evaluated over the whole component table and the lookup is
                    ' repeated. If it still finds nothing, the row keeps the Valor it came with.
                    ' This can run once per missing component.
                    Dim eval As DataEvaluarCaracteristicasCondiciones = New DataEvaluarCaracteristicasCondiciones(dt, data.dtCaracteristicas, data.dtEvaluacion)
                    BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataEvaluarCaracteristicasCondiciones)(AddressOf EvaluarCaracteristicas, eval, services)
                    BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataEvaluarCaracteristicasCondiciones)(AddressOf EvaluarSubFormulas, eval, services)
                    fDetalle.Clear()
                    If Length(drDet("IDSubFormula")) > 0 Then
                      fDetalle.Add("IDCaracteristica", drDet("IDSubFormula"))
                      fDetalle.Add("IDFormula", drDet("IDSubFormula"))
                    Else
                      fDetalle.Add(New NoRowsFilterItem)
                    End If
                    dvDet = New DataView(data.dtEvaluacion, fDetalle.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                    If Not dvDet Is Nothing AndAlso dvDet.Count > 0 Then
                      drDet("Valor") = dvDet(0).Row("Valor")
                    End If
                  End If
                Next

                ' Evaluar
                Dim reqEval As New EvaluacionInfoRequest(dt, Nothing, Nothing)
                ' IDFormulaValidar is the action's formula ID. The rules are applied and the
                ' result recorded only when a result comes back with Correcto set; otherwise the
                ' action has no effect.
                reqEval.IDFormulaValidar = stIDFormula
                Dim resEval As EvaluacionInfoResult = BE.BusinessProcesses.ProcessServer. _
                      ExecuteTask(Of EvaluacionInfoRequest, EvaluacionInfoResult)(AddressOf Evaluacion.Evaluar, reqEval, services)

                If Not resEval Is Nothing AndAlso resEval.Correcto Then
                  If InStr(CType(drvCondicion.Row("IDCaracteristica"), String), "Cantidad", CompareMethod.Text) <> 0 Then
                    data.drRutaEstructuraFinal = estr.ApplyBusinessRule("Cantidad", Nz(resEval.Resultado, 0), data.drRutaEstructuraFinal, Nothing)
                  End If
                  If InStr(CType(drvCondicion.Row("IDCaracteristica"), String), "Merma", CompareMethod.Text) <> 0 Then
                    data.drRutaEstructuraFinal = estr.ApplyBusinessRule("Merma", Nz(resEval.Resultado, 0), data.drRutaEstructuraFinal, Nothing)
                  End If

                  ' Storing the result as an Accion row lets a later action with the same formula
                  ' ID hit the OR lookup instead of re-evaluating it. Orden is the current row
                  ' count plus one, so with 4 rows the new row gets 5.
                  Dim drNuevo As DataRow
                  drNuevo = data.dtEvaluacion.NewRow
                  Dim nRows As Integer
                  If Not data.dtEvaluacion.Rows Is Nothing Then
                    nRows = data.dtEvaluacion.Rows.Count
                  End If
                  drNuevo("Orden") = nRows + 1
                  drNuevo("IDComponente") = Nz(drvCondicion.Row("IDComponente"), String.Empty)
                  drNuevo("IDCaracteristica") = Nz(drvCondicion.Row("IDCaracteristica"), String.Empty)
                  drNuevo("IDFormula") = stIDFormula
                  drNuevo("Valor") = Nz(resEval.Resultado, 0)
                  drNuevo("Tipo") = enumTipoEvaluacion.Accion
                  data.dtEvaluacion.Rows.Add(drNuevo)

                End If

              End If
          End Select
        End If
      Next

    End If

  End Sub

  ''' <summary>
  ''' Total = base + components + operations. A non-configurable article, or one with a TipoPrecio
  ''' other than calculated or fixed, keeps base and components at 0 and is priced on operations
  ''' alone. Example: 10 + 2.5 + 1.25 = 13.75 before rounding.
  ''' </summary>
  <BE.BusinessProcesses.Task()> _
  Public Shared Function CalcularPrecioArticuloConfigurable(ByVal data As DataCalcularPrecioArticuloConfigurable, ByVal services As BE.BusinessProcesses.ServiceProvider) As Double

    ' Determinamos si el artículo es configurable y cómo evaluar su precio
    Dim eciArticulo As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))
    Dim articulo As ArticuloInfo = eciArticulo.GetEntity(data.IDArticulo)
    Dim precioTotal As Double
    Dim precioBase As Double
    Dim precioComponentes As Double
    Dim precioOps As Double

    ' A null TipoPrecio counts as calculated. Calculated pricing uses PrecioBase plus the
    ' configured characteristic surcharges, and fixed pricing uses PrecioEstandarA plus the
    ' standard cost of the non-configurable components.
    If articulo.Configurable AndAlso Nz(articulo.TipoPrecio, enumTipoPrecio.enumTipoCalculado) = enumTipoPrecio.enumTipoCalculado Then
      precioBase = articulo.PrecioBase
      precioComponentes = BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataCalcularPrecioArticuloConfigurable, Double)(AddressOf CalcularPrecioComponentesConfigurado, data, services)
    ElseIf articulo.Configurable AndAlso Nz(articulo.TipoPrecio, enumTipoPrecio.enumTipoCalculado) = enumTipoPrecio.enumTipoFijo Then
      precioBase = articulo.PrecioEstandarA
      precioComponentes = BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataCalcularPrecioArticuloConfigurable, Double)(AddressOf CalcularPrecioComponentesEstandar, data, services)
    End If
    ' Calculamos el precio de las operaciones
    precioOps = BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataCalcularPrecioArticuloConfigurable, Double)(AddressOf CalcularPrecioOperaciones, data, services)

    precioTotal = precioBase + precioComponentes + precioOps

    ' Redondeamos el precio
    Dim eciMoneda As MonedaCache = services.GetService(Of MonedaCache)
    Dim monedaA As MonedaInfo = eciMoneda.MonedaA

    Return xRound(precioTotal, monedaA.NDecimalesPrecio)

  End Function

  ''' <summary>
  ''' Sums surcharges for the mandatory characteristics in data.Caracteristicas that belong to this
  ''' article, in OrdenAplicacion order. Optional characteristics add nothing.
  ''' </summary>
  <BE.BusinessProcesses.Task()> _
  Public Shared Function CalcularPrecioComponentesConfigurado(ByVal data As DataCalcularPrecioArticuloConfigurable, ByVal services As BE.BusinessProcesses.ServiceProvider) As Double
    Dim precio As Double

    Dim query As New CfgArticuloCaractContinua
    Dim queryD As New CfgArticuloCaractDiscreta
    ' Shared by both branches and cleared before each query.
    Dim f As New Filter

    ' Filtro comun para solo tener en cuenta las obligatorias
    Dim fObligatoria As New Filter
    fObligatoria.Add(New BooleanFilterItem("Obligatoria", True))
    fObligatoria.Add(New StringFilterItem("IDComponente", data.IDArticulo))


    Dim stFObligatoria As String = fObligatoria.Compose(New AdoFilterComposer)

    Dim dvCarac As DataView = New DataView(data.Caracteristicas, stFObligatoria, "OrdenAplicacion", DataViewRowState.CurrentRows)

    For Each drv As DataRowView In dvCarac

      Select Case CType(drv.Row("TipoValor"), Cfg_TipoValorCaracteristica)
        Case Cfg_TipoValorCaracteristica.Continua
          ' Buscamos si hay precio

          f.Clear()

          f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
          f.Add(New StringFilterItem("IDCaracteristica", drv.Row("IDCaracteristica")))

          ' Continuous characteristics are priced from the continuous range table. Every range
          ' containing the value adds its price, so overlapping ranges add up.
          Dim dt As DataTable = query.Filter(f, Nothing, Nothing)

          If Not dt Is Nothing Then
            For Each dr As DataRow In dt.Rows
              Dim bAplicar As Boolean

              ' Both bounds are inclusive, so a value of 10 matches a 10–20 range. Numeric data
              ' compares as Double with nulls as 0. Other data goes through Val, which reads the
              ' leading number, so "12abc" counts as 12 and falls in a 10–15 range.
              If drv.Row("TipoDato") = enumTipoDato.enumTipoDatoNumerico Then
                bAplicar = CType(Nz(drv.Row("Valor"), 0), Double) >= CType(Nz(dr("ValorMin"), 0), Double) AndAlso _
                                            CType(Nz(dr("ValorMax"), 0), Double) >= CType(Nz(drv.Row("Valor"), 0), Double)

              Else
                bAplicar = Val(drv.Row("Valor")) >= Val(dr("ValorMin")) AndAlso _
                                Val(dr("ValorMax")) >= Val(drv.Row("Valor"))
              End If

              If bAplicar Then
                ' A null range price adds 0.
                precio += CType(Nz(dr("Precio"), 0), Double)
              End If
            Next
          End If

        Case Cfg_TipoValorCaracteristica.Discreta
          ' A characteristic with no value chosen adds nothing. Otherwise the query needs an exact
          ' IDValor match, and only the first returned row's price is added, with null counted as
          ' 0.
          If Length(drv.Row("Valor")) > 0 Then
            f.Clear()
            f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
            f.Add(New StringFilterItem("IDCaracteristica", drv.Row("IDCaracteristica")))
            f.Add(New StringFilterItem("IDValor", drv.Row("Valor")))
            Dim dt As DataTable = queryD.Filter(f, Nothing, Nothing)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
              precio += CType(Nz(dt.Rows(0).Item("Precio"), 0), Double)
            End If
          End If
      End Select
    Next

    ' Redondeamos el precio
    Dim eciMoneda As MonedaCache = services.GetService(Of MonedaCache)
    Dim monedaA As MonedaInfo = eciMoneda.MonedaA

    Return xRound(precio, monedaA.NDecimalesPrecio)

  End Function

  ''' <summary>
  ''' Returns 0 when Estructura is null. Otherwise it sums the standard price times quantity of
  ''' every non-configurable structure row for the article; for example, unit price 4 and Cantidad 3
  ''' add 12. The result is not rounded here.
  ''' </summary>
  <BE.BusinessProcesses.Task()> _
  Public Shared Function CalcularPrecioComponentesEstandar(ByVal data As DataCalcularPrecioArticuloConfigurable, ByVal services As BE.BusinessProcesses.ServiceProvider) As Double

    Dim precio As Double
    ' Buscamos si tiene componentes no configurables
    If Not data.Estructura Is Nothing Then
      Dim fNoConf As Filter = New Filter
      fNoConf.Add(New BooleanFilterItem("Configurable", False))
      fNoConf.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
      Dim stFNoConf As String = fNoConf.Compose(New AdoFilterComposer)
      Dim dvComp As DataView = New DataView(data.Estructura, stFNoConf, Nothing, DataViewRowState.CurrentRows)

      Dim eciArticulo As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))
      Dim articulo As ArticuloInfo
      For Each drv As DataRowView In dvComp
        articulo = eciArticulo.GetEntity(drv.Row("IDComponente"))
        ' The unit price is written back into the structure row, so data.Estructura is changed as
        ' a side effect.
        drv.Row("Precio") = articulo.PrecioEstandarA
        precio = precio + (articulo.PrecioEstandarA * drv.Row("Cantidad"))
      Next
    End If


    Return precio

  End Function


#End Region

End Class
