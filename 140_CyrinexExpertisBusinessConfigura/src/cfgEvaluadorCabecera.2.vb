' Works out the values of configurator conditions and of the characteristics and sub-formulas they
' depend on, and loads an evaluator's actions to build route and structure data for a configurable
' item. EvaluarCondiciones, EvaluarCaracteristicas and EvaluarSubFormulas call one another
' recursively through ProcessServer.ExecuteTask. Each splits a formula into components, gives each
' component a value from a recorded result, a supplied characteristic or a nested evaluation, and
' hands the filled component table to Evaluacion.Evaluar. All three share dtEvaluacion as a record
' of results already computed, and each successful evaluation adds a row to it. dtCaracteristicas
' supplies the input values and is written back to when a formula-type characteristic is resolved.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Partial Public Class cfgEvaluadorCabecera
    Inherits BusinessHelper

    ''' <summary>
    ''' Fills drCondicion("Valor") for one condition row. It first reuses an earlier result from
    ''' dtEvaluacion. Otherwise it treats the row's IDCaracteristica as a formula ID and the row's
    ''' Formula column as its text, evaluates them and records the outcome. Rows with an empty
    ''' IDCaracteristica are left unchanged.
    ''' </summary>
    <Task()> Public Shared Sub EvaluarCondiciones(ByVal data As DataEvaluarCondiciones, ByVal services As ServiceProvider)

        If Length(data.drCondicion("IDCaracteristica")) > 0 Then
            ' The Or filter matches a recorded row whose IDCaracteristica or IDFormula equals this
            ' ID, so results stored under either column are found. With no sort order, the first
            ' matching row supplies the value.
            Dim f As New Filter(FilterUnionOperator.Or)
            f.Add(New StringFilterItem("IDCaracteristica", data.drCondicion("IDCaracteristica")))
            f.Add(New StringFilterItem("IDFormula", data.drCondicion("IDCaracteristica")))

            Dim dv As New DataView(data.dtEvaluacion, f.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
            If Not dv Is Nothing AndAlso dv.Count > 0 Then
                data.drCondicion("Valor") = dv(0).Row("Valor")
            Else

                ' The same IDCaracteristica is used as the formula ID here. It is also passed to
                ' Evaluar as IDFormulaValidar and stored as IDFormula in the recorded row.
                Dim strIDFormula As String = CType(data.drCondicion("IDCaracteristica"), String)
                Dim strFormula As String = CType(data.drCondicion("Formula") & String.Empty, String)

                Dim dtComponentes As DataTable
                Dim oP1 As New CfgMaestroFormula.DataGetComponentesFormula(strIDFormula, strFormula)
                dtComponentes = ProcessServer.ExecuteTask(Of CfgMaestroFormula.DataGetComponentesFormula, DataTable)(AddressOf CfgMaestroFormula.GetComponentesFormula, oP1, services)


                Dim oP2 As New DataEvaluarCaracteristicasCondiciones(dtComponentes, data.dtCaracteristicas, data.dtEvaluacion)
                ProcessServer.ExecuteTask(Of DataEvaluarCaracteristicasCondiciones)(AddressOf EvaluarCaracteristicas, oP2, services)
                ProcessServer.ExecuteTask(Of DataEvaluarCaracteristicasCondiciones)(AddressOf EvaluarSubFormulas, oP2, services)

                Dim eInfoRequest As New EvaluacionInfoRequest(dtComponentes, Nothing, Nothing)
                eInfoRequest.IDFormulaValidar = strIDFormula
                Dim eInfoResult As EvaluacionInfoResult = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, EvaluacionInfoResult)(AddressOf Evaluacion.Evaluar, eInfoRequest, services)
                ' If the evaluation returns Nothing or is not Correcto, Valor is left as it was,
                ' no row is recorded and nothing is raised here. A later call will then try the
                ' evaluation again.
                If Not eInfoResult Is Nothing AndAlso eInfoResult.Correcto Then

                    data.drCondicion("Valor") = eInfoResult.Resultado

                    ' Orden continues the sequence of recorded rows. For example, with 3 rows
                    ' already in dtEvaluacion, the new row gets Orden 4.
                    Dim drEvaluacion As DataRow = data.dtEvaluacion.NewRow
                    Dim orden As Integer
                    If Not data.dtEvaluacion.Rows Is Nothing Then
                        orden = data.dtEvaluacion.Rows.Count
                    End If
                    drEvaluacion("Orden") = orden + 1
                    drEvaluacion("IDComponente") = Nz(data.drCondicion("IDComponente"), String.Empty)
                    drEvaluacion("IDCaracteristica") = Nz(data.drCondicion("IDCaracteristica"), String.Empty)
                    drEvaluacion("IDFormula") = strIDFormula
                    drEvaluacion("Valor") = data.drCondicion("Valor")

                    ' A condition row with Tipo 0 is recorded as Condicion. Any other Tipo value
                    ' is recorded as AccionCondicionada.
                    If data.drCondicion("Tipo") = 0 Then
                        drEvaluacion("Tipo") = enumTipoEvaluacion.Condicion
                    Else
                        drEvaluacion("Tipo") = enumTipoEvaluacion.AccionCondicionada
                    End If
                    data.dtEvaluacion.Rows.Add(drEvaluacion)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives a Valor to each component of dtComponentesFormula that names a characteristic. It
    ''' tries three sources in this order: a result already in dtEvaluacion, a value supplied in
    ''' dtCaracteristicas, and a value derived from a parent characteristic or a nested condition
    ''' evaluation.
    ''' </summary>
    <Task()> Public Shared Sub EvaluarCaracteristicas(ByVal data As DataEvaluarCaracteristicasCondiciones, ByVal services As ServiceProvider)

        Dim fltComponente As New Filter
        fltComponente.Add(New IsNullFilterItem("IDCaracteristica", False))
        fltComponente.Add(New IsNullFilterItem("Valor", True))

        Dim dvComponentes As New DataView(data.dtComponentesFormula, fltComponente.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

        For Each drvComponente As DataRowView In dvComponentes

            Dim f As New Filter(FilterUnionOperator.Or)
            f.Add(New StringFilterItem("IDCaracteristica", drvComponente.Row("IDCaracteristica")))
            f.Add(New StringFilterItem("IDFormula", drvComponente.Row("IDCaracteristica")))

            Dim EvaluarCiclo As Boolean = (Length(drvComponente.Row("Valor")) = 0)
            If EvaluarCiclo AndAlso f.Count > 0 Then
                Dim dvEvaluacion As New DataView(data.dtEvaluacion, f.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                ' A matching recorded result is copied, and the characteristic lookup below is
                ' skipped for this component.
                If dvEvaluacion.Count > 0 AndAlso Length(drvComponente.Row("Valor")) = 0 Then
                    drvComponente.Row("Valor") = dvEvaluacion(0)("Valor")
                    EvaluarCiclo = False
                Else
                    EvaluarCiclo = True
                End If
            End If

            If EvaluarCiclo Then

                Dim fltCaracteristicas As New Filter(FilterUnionOperator.Or)
                fltCaracteristicas.Add("IDCaracteristica", drvComponente.Row("IDCaracteristica"))
                fltCaracteristicas.Add("IDFormula", drvComponente.Row("IDCaracteristica"))

                ' The characteristic is looked up by either its IDCaracteristica or its IDFormula,
                ' and only the first match is used. If nothing matches, the component keeps no
                ' value and no error is raised.
                Dim dvCaracteristicas As New DataView(data.dtCaracteristicas, fltCaracteristicas.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                If Not dvCaracteristicas Is Nothing AndAlso dvCaracteristicas.Count > 0 Then

                    If Length(dvCaracteristicas(0).Row("Valor")) > 0 Then
                        drvComponente.Row("Valor") = dvCaracteristicas(0).Row("Valor")

                    Else

                        ' A plain characteristic with no supplied value can only get one from its
                        ' parent characteristic. Without a parent, an error is generated that
                        ' names the quoted characteristic ID.
                        If dvCaracteristicas(0).Row("TipoCaracteristica") = enumTipoCaracteristica.Caracteristica Then
                            If Length(dvCaracteristicas(0).Row("IDCaracteristicaPadre")) > 0 Then
                                ' CaracteristicaPadreInversa defaults to False when it is null.
                                ' The whole dtCaracteristicas table is passed so the parent's
                                ' value can be found there.
                                Dim oP1 As New DataValorDependienteDeCaracteristicaPadre(CStr(dvCaracteristicas(0).Row("IDCaracteristica")), CInt(dvCaracteristicas(0).Row("TipoDato")), CInt(dvCaracteristicas(0).Row("TipoValor")), CStr(dvCaracteristicas(0).Row("IDCaracteristicaPadre")), CBool(Nz(dvCaracteristicas(0).Row("CaracteristicaPadreInversa"), False)), data.dtCaracteristicas)
                                drvComponente.Row("Valor") = ProcessServer.ExecuteTask(Of DataValorDependienteDeCaracteristicaPadre, Object)(AddressOf ValorDependienteDeCaracteristicaPadre, oP1, services)
                            Else
                                ApplicationService.GenerateError("No se ha indicado el valor para la característica |.", Quoted(CStr(dvCaracteristicas(0).Row("IDCaracteristica"))))
                            End If
                        Else
                            ' A characteristic that is not of type Caracteristica is handled the
                            ' same way when it has a parent. Otherwise it is evaluated as a
                            ' condition in its own right.
                            If Length(dvCaracteristicas(0).Row("IDCaracteristicaPadre")) > 0 Then
                                Dim dataPadre As New DataValorDependienteDeCaracteristicaPadre(CStr(dvCaracteristicas(0).Row("IDCaracteristica")), CInt(dvCaracteristicas(0).Row("TipoDato")), CInt(dvCaracteristicas(0).Row("TipoValor")), CStr(dvCaracteristicas(0).Row("IDCaracteristicaPadre")), CBool(Nz(dvCaracteristicas(0).Row("CaracteristicaPadreInversa"), False)), data.dtCaracteristicas)
                                drvComponente.Row("Valor") = ProcessServer.ExecuteTask(Of DataValorDependienteDeCaracteristicaPadre, Object)(AddressOf ValorDependienteDeCaracteristicaPadre, dataPadre, services)
                            Else
                                ' The characteristic row itself is passed in as drCondicion, so
                                ' EvaluarCondiciones writes its result into that dtCaracteristicas
                                ' row. That row therefore needs the Formula, Tipo and IDComponente
                                ' columns that EvaluarCondiciones reads.
                                Dim oP1 As New DataEvaluarCondiciones(dvCaracteristicas(0).Row, data.dtCaracteristicas, data.dtEvaluacion)
                                ProcessServer.ExecuteTask(Of DataEvaluarCondiciones)(AddressOf EvaluarCondiciones, oP1, services)
                                ' The value is copied only if the nested evaluation produced one.
                                ' A failed evaluation leaves the component without a Valor.
                                If Length(dvCaracteristicas(0).Row("Valor")) > 0 Then
                                    drvComponente.Row("Valor") = dvCaracteristicas(0).Row("Valor")
                                End If
                            End If
                        End If
                    End If
                End If

            End If
        Next

    End Sub
    ''' <summary>
    ''' Gives a Valor to each component of dtComponentesFormula that refers to a sub-formula. It
    ''' tries three sources in this order: a recorded result, a value supplied in dtCaracteristicas,
    ''' and a full recursive evaluation of the sub-formula's own components.
    ''' </summary>
    <Task()> Public Shared Sub EvaluarSubFormulas(ByVal data As DataEvaluarCaracteristicasCondiciones, ByVal services As ServiceProvider)
        Dim f As New Filter(FilterUnionOperator.Or)
        Dim fltComponente As New Filter
        fltComponente.Add(New IsNullFilterItem("IDSubFormula", False))
        fltComponente.Add(New IsNullFilterItem("Valor", True))
        Dim dvComponentes As New DataView(data.dtComponentesFormula, fltComponente.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

        For Each drvComponente As DataRowView In dvComponentes

            ' One filter object is reused for every component. Clearing it stops the previous
            ' component's IDs from building up in the Or condition.
            f.Clear()
            f.Add("IDCaracteristica", drvComponente.Row("IDSubFormula"))
            f.Add("IDFormula", drvComponente.Row("IDSubFormula"))

            Dim dv As New DataView(data.dtEvaluacion, f.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
            If Not dv Is Nothing AndAlso dv.Count > 0 Then
                drvComponente.Row("Valor") = dv(0).Row("Valor")
            Else
                Dim f2 As New Filter(FilterUnionOperator.Or)
                f2.Add("IDCaracteristica", drvComponente.Row("IDSubFormula"))
                f2.Add("IDFormula", drvComponente.Row("IDSubFormula"))
                Dim dvCaracteristicas As New DataView(data.dtCaracteristicas, f2.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                If Not dvCaracteristicas Is Nothing AndAlso dvCaracteristicas.Count > 0 Then
                    If Length(dvCaracteristicas(0).Row("Valor")) > 0 Then
                        drvComponente.Row("Valor") = dvCaracteristicas(0).Row("Valor")
                    Else
                        ' The sub-formula's text comes from the FormulaInfo entity cache provided
                        ' by services, keyed by IDSubFormula, not from the component row.
                        Dim oCache As EntityInfoCache(Of FormulaInfo) = services.GetService(Of EntityInfoCache(Of FormulaInfo))()
                        Dim oFormulaInfo As FormulaInfo = oCache.GetEntity(drvComponente.Row("IDSubFormula"))
                        Dim strIDFormula As String = CType(drvComponente.Row("IDSubFormula"), String)
                        Dim strFormula As String = oFormulaInfo.Formula

                        Dim dtComponentes As DataTable
                        Dim oP1 As New CfgMaestroFormula.DataGetComponentesFormula(strIDFormula, strFormula)
                        dtComponentes = ProcessServer.ExecuteTask(Of CfgMaestroFormula.DataGetComponentesFormula, DataTable)(AddressOf CfgMaestroFormula.GetComponentesFormula, oP1, services)
                        Dim oP2 As New DataEvaluarCaracteristicasCondiciones(dtComponentes, data.dtCaracteristicas, data.dtEvaluacion)
                        ProcessServer.ExecuteTask(Of DataEvaluarCaracteristicasCondiciones)(AddressOf EvaluarCaracteristicas, oP2, services)
                        ProcessServer.ExecuteTask(Of DataEvaluarCaracteristicasCondiciones)(AddressOf EvaluarSubFormulas, oP2, services)

                        Dim eInfoRequest As New EvaluacionInfoRequest(dtComponentes, Nothing, Nothing)
                        eInfoRequest.IDFormulaValidar = strIDFormula
                        Dim eInfoResult As EvaluacionInfoResult = ProcessServer.ExecuteTask(Of EvaluacionInfoRequest, EvaluacionInfoResult)(AddressOf Evaluacion.Evaluar, eInfoRequest, services)
                        If Not eInfoResult Is Nothing AndAlso eInfoResult.Correcto Then

                            drvComponente.Row("Valor") = eInfoResult.Resultado

                            ' The recorded row has an empty IDComponente, and the sub-formula ID
                            ' is stored in both IDCaracteristica and IDFormula. Lookups that match
                            ' either column will therefore find it next time.
                            Dim drEvaluacion As DataRow = data.dtEvaluacion.NewRow
                            Dim orden As Integer
                            If Not data.dtEvaluacion.Rows Is Nothing Then
                                orden = data.dtEvaluacion.Rows.Count
                            End If
                            drEvaluacion("Orden") = orden + 1
                            drEvaluacion("IDComponente") = String.Empty
                            drEvaluacion("IDCaracteristica") = Nz(drvComponente.Row("IDSubFormula"), String.Empty)
                            drEvaluacion("IDFormula") = drvComponente.Row("IDSubFormula")
                            drEvaluacion("Valor") = drvComponente.Row("Valor")
                            data.dtEvaluacion.Rows.Add(drEvaluacion)
                        End If
                    End If
                End If
            End If

        Next

    End Sub
    ''' <summary>
    ''' Loads the actions of one evaluator for one configurable item into dataEval.Acciones. It then
    ''' runs AddRuta and AddEstructura over them, starting from level zero.
    ''' </summary>
    <Task()> Public Shared Sub CrearEstructuraRuta(ByVal dataEval As DataEstructuraRuta, ByVal services As ServiceProvider)
        Dim strSelect As String = "IDEvaluadorAccion, IDEvaluador, IDArticuloConfigurable, " & _
        "IDComponente, Tipo, FormulaCondicion, Valor, Nivel, NivelTotal, IDCaracteristica, " & _
        "IDEstructuraAccion, IDRutaAccion, Quitar, IDRutaOp, IdOperacion, DescOperacion, " & _
        "Configurable, Formula, TipoAccion, TipoValor, IDEstrComp, IDArticulo"

        ' The IDEvaluador condition is wrapped in its own filter and nested inside the outer
        ' filter, next to the IDArticuloConfigurable condition.
        Dim fComponente As New Filter
        fComponente.Add(New NumberFilterItem("IDEvaluador", dataEval.IDEvaluador))
        Dim fEvaluador As New Filter
        fEvaluador.Add(fComponente)
        fEvaluador.Add(New StringFilterItem("IDArticuloConfigurable", dataEval.IDArticuloConfigurable))
        ' The listed columns are read from the frmMntoEvaluadorAcciones source. Both passes that
        ' follow work on this table through dataEval.Acciones.
        Dim dt As DataTable = AdminData.GetData("frmMntoEvaluadorAcciones", fEvaluador, strSelect)

        dataEval.Acciones = dt
        ' Nivel is set to 0 before the two passes. Afterwards it is lowered by one from whatever
        ' value they leave, so if they leave it at 0, the method returns with Nivel at -1.
        dataEval.Nivel = 0
        AddRuta(dataEval, services)
        AddEstructura(dataEval, services)
        dataEval.Nivel = dataEval.Nivel - 1

    End Sub

End Class
