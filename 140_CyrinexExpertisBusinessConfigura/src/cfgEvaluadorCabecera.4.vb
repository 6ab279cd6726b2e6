' Applies the operation actions of a configured component to the final route row, setting its work
' centre, setup time and unit run time. Each action whose condition is not recorded as FALSE is
' applied. A literal value is copied directly. A formula value is taken from dtEvaluacion when
' already calculated; otherwise it is evaluated from the evaluator's characteristics and added to
' dtEvaluacion, so later actions using the same formula reuse it. Every work centre written is
' checked against the CentroInfo entity cache.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Partial Public Class cfgEvaluadorCabecera
    Inherits BusinessHelper

    ''' <summary>
    ''' Reads dtAcciones, dtCondiciones, dtCaracteristicas and dtEvaluacion from data, and writes
    ''' only to drRutaEstructuraFinal and dtEvaluacion. drRutaEstructuraFinal must hold IDOperacion
    ''' and IDRutaOp, because they select the actions.
    ''' </summary>
    <Task()> Public Shared Sub ModificarTiempos(ByVal data As DataModificar, ByVal services As ServiceProvider)

        ' With no action table or no rows, the route row is left unchanged.
        If Not data.dtAcciones Is Nothing AndAlso data.dtAcciones.Rows.Count > 0 Then

            ' Keeps only actions of this component and level, TipoAccion 0, and the route row's
            ' operation and route operation.
            Dim f As New Filter
            f.Add(New StringFilterItem("IDComponente", data.IDComponente))
            f.Add(New NumberFilterItem("NivelTotal", data.Nivel))
            f.Add(New StringFilterItem("IDOperacion", data.drRutaEstructuraFinal("IDOperacion")))
            f.Add(New NumberFilterItem("TipoAccion", 0))
            f.Add(New StringFilterItem("IDRutaOp", data.drRutaEstructuraFinal("IDRutaOp")))
            ' Both filters are built once and cleared before each use, so no criteria carry over
            ' between actions or parameters.
            Dim fCondiciones As New Filter
            Dim fCaracteristicas As New Filter
            Dim strFilter As String = f.Compose(New AdoFilterComposer)
            ' CurrentRows leaves out deleted action rows.
            Dim dv As New DataView(data.dtAcciones, strFilter, Nothing, DataViewRowState.CurrentRows)
            ' Actions run in view order and later ones overwrite earlier ones, so the last
            ' matching action sets each field.
            For Each drv As DataRowView In dv
                ' Starts true, so an action with no condition, or with no condition table, is
                ' applied.
                Dim bTodasCondicionesCorrectas As Boolean = True

                'Si para esta acción hubiera condición, comprobarlo
                If Length(drv("FormulaCondicion")) > 0 Then
                    ' The condition fails only when dtCondiciones has a row for that
                    ' characteristic with Valor "FALSE"; a characteristic that is absent counts as
                    ' met.
                    fCondiciones.Clear()
                    fCondiciones.Add(New StringFilterItem("IDCaracteristica", drv("FormulaCondicion")))
                    fCondiciones.Add(New StringFilterItem("Valor", "FALSE"))

                    If Not data.dtCondiciones Is Nothing Then
                        Dim _strFilter As String = fCondiciones.Compose(New AdoFilterComposer)
                        Dim _dv As New DataView(data.dtCondiciones, _strFilter, Nothing, DataViewRowState.CurrentRows)
                        ' A DataView built with New is never Nothing, so only its row count
                        ' decides the result.
                        If Not _dv Is Nothing AndAlso _dv.Count > 0 Then bTodasCondicionesCorrectas = False
                    End If
                End If

                If bTodasCondicionesCorrectas Then

                    ' Gives the centre lookups used by every branch below to confirm that an
                    ' IDCentro exists.
                    Dim entityCache As EntityInfoCache(Of CentroInfo) = services.GetService(Of EntityInfoCache(Of CentroInfo))
                    ' Action types other than literal and formula do nothing.
                    Select Case CInt(drv("TipoValor"))
                        Case enumTipoValor.ValorLiteral  'Literal
                            ' The three suffix tests are independent Ifs matched
                            ' case-insensitively anywhere in the name. For example,
                            ' "OP_TEjecucion" gives position 3, which is nonzero and therefore
                            ' True, so it sets TiempoEjecUnit.
                            If InStr(drv("IDCaracteristica"), "_CTrabajo", CompareMethod.Text) Then
                                ' Concatenating String.Empty turns a DBNull value into "", which
                                ' then fails the centre check.
                                data.drRutaEstructuraFinal("IDCentro") = drv("Valor") & String.Empty
                                Dim CentroInfo = entityCache.GetEntity(data.drRutaEstructuraFinal("IDCentro"))
                                ' The centre is written before it is checked, so the route row
                                ' already holds the invalid value when the error is raised.
                                If CentroInfo Is Nothing OrElse Length(CentroInfo.IDCentro) = 0 Then
                                    ApplicationService.GenerateError("El Centro | no se encuentra en el Maestro de Centros.", Quoted(data.drRutaEstructuraFinal("IDCentro")))
                                End If
                            End If
                            If InStr(drv("IDCaracteristica"), "_TPreparacion", CompareMethod.Text) Then
                                ' A null value becomes a time of 0.
                                data.drRutaEstructuraFinal("TiempoPrep") = Nz(drv("Valor"), 0)
                            End If
                            If InStr(drv("IDCaracteristica"), "_TEjecucion", CompareMethod.Text) Then
                                data.drRutaEstructuraFinal("TiempoEjecUnit") = Nz(drv("Valor"), 0)
                            End If

                        ' For formula actions, Valor holds the formula ID and Formula holds its
                        ' text.
                        Case enumTipoValor.Formula   'Formula
                            '1º comprobar si está calculado
                            Dim f2 As New Filter
                            ' Looks for a result already stored for this formula, whether from
                            ' earlier in this loop or from before the call.
                            f2.Add(New StringFilterItem("IDFormula", drv("Valor") & String.Empty))
                            Dim strFilter2 As String = f2.Compose(New AdoFilterComposer)
                            ' Only the first matching row is read, so a formula's first stored
                            ' result is the one used.
                            Dim dv2 As New DataView(data.dtEvaluacion, strFilter2, Nothing, DataViewRowState.CurrentRows)
                            'calculado
                            If Not dv2 Is Nothing AndAlso dv2.Count > 0 Then
                                If InStr(drv("IDCaracteristica"), "_CTrabajo", CompareMethod.Text) Then
                                    ' A null stored result sets the centre to 0, which is then
                                    ' checked like any other code.
                                    data.drRutaEstructuraFinal("IDCentro") = Nz(dv2(0)("Valor"), 0)
                                    Dim CentroInfo = entityCache.GetEntity(data.drRutaEstructuraFinal("IDCentro"))
                                    If CentroInfo Is Nothing OrElse Length(CentroInfo.IDCentro) = 0 Then
                                        ApplicationService.GenerateError("El Centro | no se encuentra en el Maestro de Centros.", Quoted(data.drRutaEstructuraFinal("IDCentro")))
                                    End If
                                End If
                                If InStr(drv("IDCaracteristica"), "_TPreparacion", CompareMethod.Text) Then
                                    data.drRutaEstructuraFinal("TiempoPrep") = Nz(dv2(0)("Valor"), 0)
                                End If
                                If InStr(drv("IDCaracteristica"), "_TEjecucion", CompareMethod.Text) Then
                                    data.drRutaEstructuraFinal("TiempoEjecUnit") = Nz(dv2(0)("Valor"), 0)
                                End If

                            Else 'no calculado
                                Dim IDFormula As String = drv("Valor") & String.Empty
                                Dim Formula As String = drv("Formula") & String.Empty

                                'obtener las características de la fórmula con su valor asignado
                                Dim oGetParams As New Configurador.CfgMaestroFormula.DataGetComponentesFormula(IDFormula, Formula)
                                ' Returns one row per formula component; rows with an
                                ' IDCaracteristica receive their Valor below before evaluation.
                                Dim DtParams As DataTable = ProcessServer.ExecuteTask(Of Configurador.CfgMaestroFormula.DataGetComponentesFormula, DataTable)(AddressOf Configurador.CfgMaestroFormula.GetComponentesFormula, oGetParams, services)

                                For Each drParams As DataRow In DtParams.Rows
                                    If Length(drParams("IDCaracteristica")) > 0 Then
                                        'comprobar a qué componente y característica corresponde este tipo de conceptos
                                        fCaracteristicas.Clear()
                                        ' Characteristics are limited to this evaluator, so the
                                        ' same characteristic ID from another evaluator cannot
                                        ' supply the value.
                                        fCaracteristicas.Add(New NumberFilterItem("IDEvaluador", data.IDEvaluador))
                                        fCaracteristicas.Add(New StringFilterItem("IDCaracteristica", drParams("IDCaracteristica")))
                                        Dim strCaracteristicaFilter As String = fCaracteristicas.Compose(New AdoFilterComposer)
                                        Dim dvCaracteristicas As New DataView(data.dtCaracteristicas, strCaracteristicaFilter, Nothing, DataViewRowState.CurrentRows)
                                        ' If no characteristic matches, the parameter keeps
                                        ' whatever value GetComponentesFormula returned.
                                        If Not dvCaracteristicas Is Nothing AndAlso dvCaracteristicas.Count > 0 Then
                                            ' The value is taken in this order: the
                                            ' characteristic's own value, then one derived from
                                            ' its parent characteristic, and otherwise an error.
                                            If Length(dvCaracteristicas(0).Row("Valor")) > 0 Then
                                                'tomamos el valor de la característica normal del evaluador
                                                drParams("Valor") = dvCaracteristicas(0)("Valor")
                                            ElseIf Length(dvCaracteristicas(0).Row("IDCaracteristicaPadre")) > 0 Then
                                                'determinar el valor en función de custom
                                                Dim oParams As New DataValorDependienteDeCaracteristicaPadre( _
                                                    dvCaracteristicas(0)("IDCaracteristica"), _
                                                    dvCaracteristicas(0)("TipoDato"), _
                                                    dvCaracteristicas(0)("TipoValor"), _
                                                    dvCaracteristicas(0)("IDCaracteristicaPadre"), _
                                                    dvCaracteristicas(0)("CaracteristicaPadreInversa"), _
                                                    data.dtCaracteristicas)
                                                ' The parent-dependent value is computed against all
                                                ' of dtCaracteristicas, not only this evaluator's
                                                ' rows.
                                                drParams("Valor") = ProcessServer.ExecuteTask(Of DataValorDependienteDeCaracteristicaPadre, Object)(AddressOf ValorDependienteDeCaracteristicaPadre, oParams, services)
                                            Else
                                                ' Raised when the characteristic has neither a value
                                                ' nor a parent to derive one from.
                                                ApplicationService.GenerateError("No se ha indicado el valor para la característica |.", Quoted(dvCaracteristicas(0)("IDCaracteristica")))
                                            End If
                                        End If
                                    End If
                                Next

                                'evaluar la formula con los parámetros obtenidos
                                Dim itemEvaluarFormula As New EvaluacionInfoRequest(DtParams, Nothing, Nothing)
                                ' Tells the evaluator which formula of the parameter table to
                                ' evaluate.
                                itemEvaluarFormula.IDFormulaValidar = IDFormula
                                Dim resItemEvaluarFormula As EvaluacionInfoResult = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, EvaluacionInfoResult)(AddressOf Evaluacion.Evaluar, itemEvaluarFormula, services)

                                ' If the evaluation fails or returns Nothing, the route row is
                                ' unchanged and nothing is cached, so a later action with this
                                ' formula evaluates it again.
                                If Not resItemEvaluarFormula Is Nothing AndAlso resItemEvaluarFormula.Correcto Then
                                    'actualizar ruta
                                    If InStr(drv("IDCaracteristica"), "_CTrabajo", CompareMethod.Text) Then
                                        ' A null result becomes centre 0 and is validated like a
                                        ' literal.
                                        data.drRutaEstructuraFinal("IDCentro") = Nz(resItemEvaluarFormula.Resultado, 0)
                                        Dim CentroInfo = entityCache.GetEntity(data.drRutaEstructuraFinal("IDCentro"))
                                        If CentroInfo Is Nothing OrElse Length(CentroInfo.IDCentro) = 0 Then
                                            ApplicationService.GenerateError("El Centro | no se encuentra en el Maestro de Centros.", Quoted(data.drRutaEstructuraFinal("IDCentro")))
                                        End If
                                    End If
                                    If InStr(drv("IDCaracteristica"), "_TPreparacion", CompareMethod.Text) Then
                                        data.drRutaEstructuraFinal("TiempoPrep") = Nz(resItemEvaluarFormula.Resultado, 0)
                                    End If
                                    If InStr(drv("IDCaracteristica"), "_TEjecucion", CompareMethod.Text) Then
                                        data.drRutaEstructuraFinal("TiempoEjecUnit") = Nz(resItemEvaluarFormula.Resultado, 0)
                                    End If

                                    'añadir el resultado a la colección de calculados
                                    Dim drEvaluacionInfo As DataRow = data.dtEvaluacion.NewRow
                                    ' Stays 0 when Rows is Nothing, so the first stored result
                                    ' gets Orden 1.
                                    Dim intNumEvaluacion As Integer
                                    If Not data.dtEvaluacion.Rows Is Nothing Then intNumEvaluacion = data.dtEvaluacion.Rows.Count
                                    ' Orden follows the row count. For example, 4 existing rows
                                    ' give this result Orden 5.
                                    drEvaluacionInfo("Orden") = intNumEvaluacion + 1
                                    drEvaluacionInfo("IDComponente") = Nz(drv("IDComponente"), String.Empty)
                                    drEvaluacionInfo("IDCaracteristica") = Nz(drv("IDCaracteristica"), String.Empty)
                                    drEvaluacionInfo("IDFormula") = IDFormula
                                    drEvaluacionInfo("Valor") = Nz(resItemEvaluarFormula.Resultado, 0)
                                    drEvaluacionInfo("Tipo") = enumTipoEvaluacion.Formula
                                    ' Adding the row at once makes it visible to the dv2 lookup of
                                    ' later actions in this same loop.
                                    data.dtEvaluacion.Rows.Add(drEvaluacionInfo)
                                End If

                            End If

                    End Select

                End If
            Next
        End If

    End Sub


End Class
