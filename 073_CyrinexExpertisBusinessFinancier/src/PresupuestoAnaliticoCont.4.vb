' Prepares data for analytic budget reports. ConstruirWhereReportsSaldos turns a report request
' into a Filter over exercise, account range, analytic ranges and month, and GetTipoPresupuesto
' derives a budget type from the per-account and per-grouping flags. The ObtenerDtInforme
' functions chain two tasks through ProcessServer and store each intermediate table in
' data.DatosInforme, so the second task, which receives only data and services, gets the first
' one's output. TransformarPresupuestoDetalle_NoComparativo folds the rows of data.Presupuestos
' into a fresh report table with one row per cost centre and account or grouping, spreading the
' amounts over period columns.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Partial Public Class PresupuestoAnaliticoCont
    Inherits BusinessHelper

#Region "Private Members"

#End Region

#Region "Public Methods - Shared"

    ''' <summary>
    ''' Builds the filter for balance reports. In auxiliary mode the account bounds are taken from
    ''' the request as they are; otherwise they are widened to whole account groups. Each other
    ''' bound is added only when Length reports a positive length, so an empty request filters on
    ''' the exercise alone, plus the month when IDPeriodo is non-negative.
    ''' </summary>
    <Task()> Public Shared Function ConstruirWhereReportsSaldos(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As Filter
        Dim vFiltroPlan As Filter

        ' Calcula la continuación de las cuentas contables
        Dim vDigitosPresupuestos As Integer
        Dim vCContableDesde As String
        Dim vCContableHasta As String

        Dim vTipoPresup As enumTipoPresup = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, enumTipoPresup)(AddressOf GetTipoPresupuesto, data, services)

        If data.Auxiliar Then
            vCContableDesde = data.CContableDesde
            vCContableHasta = data.CContableHasta

        ElseIf Not data.Auxiliar Then
            Dim cache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim ejercicio As EjercicioContableInfo = cache.GetEntity(data.IDEjercicio)
            ' The digit count defaults to the exercise's budget digits and falls back to its
            ' auxiliary digits when that is zero. The Mayor checks below override it, and because
            ' they run in order the highest checked level wins: with Mayor2 and Mayor4 both
            ' checked, the count is 4.
            vDigitosPresupuestos = IIf(ejercicio.DigitosPresupuestos = 0, ejercicio.DigitosAuxiliar, ejercicio.DigitosPresupuestos)

            If data.Mayor1Checked Then vDigitosPresupuestos = 1
            If data.Mayor2Checked Then vDigitosPresupuestos = 2
            If data.Mayor3Checked Then vDigitosPresupuestos = 3
            If data.Mayor4Checked Then vDigitosPresupuestos = 4
            If data.Mayor5Checked Then vDigitosPresupuestos = 5
            If data.Mayor6Checked Then vDigitosPresupuestos = 6

            If Length(data.CContableDesde) > 0 Then
                ' The lower bound is cut to the chosen digit count so that it starts at the group.
                ' For example, "43000012" with 3 digits becomes "430", and in a string comparison
                ' every account beginning with "430" is greater than or equal to it.
                vCContableDesde = Left(data.CContableDesde, vDigitosPresupuestos)
            End If

            If Length(data.CContableHasta) > 0 Then
                ' The upper bound is padded with 9s up to the auxiliary length so that it takes in
                ' every sub-account beneath it. For example, "43" with 8 auxiliary digits becomes
                ' "43999999".
                vCContableHasta = data.CContableHasta & Replace(Space(ejercicio.DigitosAuxiliar - Length(data.CContableHasta)), Space(1), "9")
            End If

        End If

        vFiltroPlan = New Filter
        vFiltroPlan.Add(New StringFilterItem("IdEjercicio", data.IDEjercicio))
        If Length(vCContableDesde) > 0 Then vFiltroPlan.Add(New StringFilterItem("IdCContable", FilterOperator.GreaterThanOrEqual, vCContableDesde))
        If Length(vCContableHasta) > 0 Then vFiltroPlan.Add(New StringFilterItem("IdCContable", FilterOperator.LessThanOrEqual, vCContableHasta))

        Dim params As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        ' The cost centre range and the five analytic-level ranges apply only when the
        ' ParametroAnalitica service has AplicarAnalitica set; otherwise those request fields are
        ' ignored.
        If params.AplicarAnalitica Then
            If Length(data.CCosteDesde) > 0 Then vFiltroPlan.Add(New StringFilterItem("IdCentroCoste", FilterOperator.GreaterThanOrEqual, data.CCosteDesde))
            If Length(data.CCosteHasta) > 0 Then vFiltroPlan.Add(New StringFilterItem("IdCentroCoste", FilterOperator.LessThanOrEqual, data.CCosteHasta))
            If Length(data.NivelAnalitica1Desde) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica1", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica1Desde))
            If Length(data.NivelAnalitica1Hasta) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica1", FilterOperator.LessThanOrEqual, data.NivelAnalitica1Hasta))
            If Length(data.NivelAnalitica2Desde) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica2", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica2Desde))
            If Length(data.NivelAnalitica2Hasta) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica2", FilterOperator.LessThanOrEqual, data.NivelAnalitica2Hasta))
            If Length(data.NivelAnalitica3Desde) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica3", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica3Desde))
            If Length(data.NivelAnalitica3Hasta) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica3", FilterOperator.LessThanOrEqual, data.NivelAnalitica3Hasta))
            If Length(data.NivelAnalitica4Desde) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica4", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica4Desde))
            If Length(data.NivelAnalitica4Hasta) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica4", FilterOperator.LessThanOrEqual, data.NivelAnalitica4Hasta))
            If Length(data.NivelAnalitica5Desde) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica5", FilterOperator.GreaterThanOrEqual, data.NivelAnalitica5Desde))
            If Length(data.NivelAnalitica5Hasta) > 0 Then vFiltroPlan.Add(New StringFilterItem("IDAnalitica5", FilterOperator.LessThanOrEqual, data.NivelAnalitica5Hasta))
        End If

        ' A non-negative IDPeriodo keeps only months up to and including it, which gives an
        ' accumulated balance. A negative IDPeriodo leaves all months in.
        If data.IDPeriodo >= 0 Then vFiltroPlan.Add(New NumberFilterItem("Mes", FilterOperator.LessThanOrEqual, data.IDPeriodo))

        Return vFiltroPlan
    End Function

    ''' <summary>
    ''' Maps the two flags to a budget type. Neither flag gives PresupConAgrupacion and PorCContable
    ''' alone gives PresupSinAgrupacion. PorAgrupacion gives SoloAgrupacion even when PorCContable
    ''' is also set, because its assignment runs last.
    ''' </summary>
    <Task()> Public Shared Function GetTipoPresupuesto(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As enumTipoPresup
        Dim vNumlevels As Integer = If(data.PorCContable OrElse data.PorAgrupacion, 0, 1)
        Dim vTipoPresup As enumTipoPresup
        ' vNumlevels is an Integer tested as a Boolean: 1, meaning neither flag is set, counts as
        ' True, and 0 counts as False.
        If vNumlevels Then
            vTipoPresup = enumTipoPresup.PresupConAgrupacion
        Else
            If data.PorCContable Then vTipoPresup = enumTipoPresup.PresupSinAgrupacion
            If data.PorAgrupacion Then vTipoPresup = enumTipoPresup.SoloAgrupacion
        End If
        Return vTipoPresup
    End Function

    ''' <summary>
    ''' Builds the comparative report by transforming the budget detail and then passing it through
    ''' AplicarMayor. Writing each result back into data.DatosInforme is what hands the transformed
    ''' table to AplicarMayor, since that task receives only data and services.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDtInformeComparativo(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataTable

        data.DatosInforme = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf TransformarPresupuestoDetalle_Comparativo, data, services)
        data.DatosInforme = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf AplicarMayor, data, services)
        Return data.DatosInforme
    End Function

    ''' <summary>
    ''' Uses the same two-step chain as the comparative version, but with the non-comparative
    ''' transformation.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDtInformeNoComparativo(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataTable

        data.DatosInforme = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf TransformarPresupuestoDetalle_NoComparativo, data, services)
        data.DatosInforme = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, DataTable)(AddressOf AplicarMayor, data, services)

        Return data.DatosInforme
    End Function

    ''' <summary>
    ''' Aggregates the budget lines of data.Presupuestos into a new report table, replacing whatever
    ''' data.DatosInforme held before. If Presupuestos is Nothing or has no rows, the result is just
    ''' the empty table from CrearDTInforme_NoComparativo.
    ''' </summary>
    <Task()> Public Shared Function TransformarPresupuestoDetalle_NoComparativo(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataTable
        Dim Aux As DataView
        'creamos el datatable con las columnas necesarias
        data.DatosInforme = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDTInforme_NoComparativo, Nothing, services)
        'mientras tengamos registros
        If Not IsNothing(data.Presupuestos) AndAlso data.Presupuestos.Rows.Count > 0 Then
            'para cada línea de presupuesto obtenida
            Dim Filter As New Filter
            Dim Row As DataRow
            Dim Periodo As String
            Dim TipoPresup As enumTipoPresup
            For Each Row In data.Presupuestos.Rows
                ' Aux is reset on every row so that a view from the previous line is never reused.
                ' Budget types other than the two handled below leave Aux as Nothing, so each such
                ' line gets its own row and is never merged.
                Aux = Nothing
                '55645
                TipoPresup = CType(Nz(Row("TipoPresup"), enumTipoPresup.PresupSinAgrupacion), enumTipoPresup)
                Select Case TipoPresup
                    Case enumTipoPresup.PresupSinAgrupacion
                        ' The shared Filter is cleared before each reuse. The view is built over
                        ' the table being filled, and CurrentRows includes rows added earlier in
                        ' this loop, so a second line for the same cost centre and account finds
                        ' the row the first line created.
                        Filter.Clear()
                        Filter.Add(New StringFilterItem("IDCentroCoste", Row("IDCentroCoste")))
                        Filter.Add(New StringFilterItem("IDCContable", Row("IDCContable")))
                        Aux = New DataView(data.DatosInforme, Filter.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                    Case enumTipoPresup.SoloAgrupacion
                        Filter.Clear()
                        Filter.Add(New StringFilterItem("IDCentroCoste", Row("IDCentroCoste")))
                        Filter.Add(New StringFilterItem("IDAgrupacion", Row("IDAgrupacion")))
                        Aux = New DataView(data.DatosInforme, Filter.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                End Select
                'Si se ha obtenido algún registro 
                If Not IsNothing(Aux) AndAlso Aux.Count > 0 Then
                    ' When a period is selected, every amount goes into Importe1. Otherwise the
                    ' line's own period picks the column, so IDPeriodo 3 goes to Importe3.
                    If data.IDPeriodo >= 0 Then
                        Periodo = "Importe1"
                    Else
                        Periodo = "Importe" & Row("IDPeriodo")
                    End If
                    ' Only the first matching row is updated. A null cell counts as 0 before the
                    ' line's Importe1 is added, so a cell holding 100 plus a line of 50 gives 150.
                    Aux.Item(0)(Periodo) = Nz(Aux.Item(0)(Periodo), 0) + Row("Importe1")
                Else
                    ' When nothing matches, a new row is started with the cost centre and,
                    ' depending on the type, the account or the grouping columns. For
                    ' PresupConAgrupacion neither the account nor the grouping columns are filled.
                    Dim newRow As DataRow = data.DatosInforme.NewRow
                    newRow("IDCentroCoste") = Row("IDCentroCoste")
                    newRow("DescCentroCoste") = Row("DescCentroCoste")
                    '55645
                    newRow("TipoPresup") = TipoPresup
                    Select Case TipoPresup
                        Case enumTipoPresup.PresupSinAgrupacion
                            newRow("IDCContable") = Row("IDCContable")
                            newRow("DescCContable") = Row("DescCContable")
                        Case enumTipoPresup.SoloAgrupacion
                            newRow("IDAgrupacion") = Row("IDAgrupacion")
                            newRow("DescAgrupacion") = Row("DescAgrupacion")
                    End Select
                    If data.IDPeriodo >= 0 Then
                        Periodo = "Importe1"
                    Else
                        Periodo = "Importe" & Row("IDPeriodo")
                    End If
                    ' The new row's period column receives the line's Importe1, and its other
                    ' period columns are left unset.
                    newRow(Periodo) = Row("Importe1")
                    data.DatosInforme.Rows.Add(newRow)
                End If
            Next
        End If
        Return data.DatosInforme
    End Function


#End Region

End Class
