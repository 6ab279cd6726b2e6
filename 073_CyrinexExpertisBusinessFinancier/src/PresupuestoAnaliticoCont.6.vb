' Adds actual-balance rows to a budget report table for accounts, or account/cost-centre pairs,
' that have balances in data.Saldos but no row in data.DatosInforme, and computes running
' accumulated balances and differences per period. AñadirSaldosCuentasNoPresupuestadas filters and
' orders the candidate balances, builds the missing rows in a clone of DatosInforme, and then
' appends copies of them to DatosInforme. ActualizarAcumulados walks the DatosInforme columns to
' chain SaldoAcum and DiferenciaAcum from one period to the next. A negative data.IDPeriodo means
' a multi-period presupuesto with one set of columns per period, while zero or more means a
' single-period budget written to the "1" columns; ActualizarAcumulados only acts in the first
' case. Option Compare Text makes every string comparison here case-insensitive, including the
' account codes and the column-name prefixes.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.Proxy
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Data
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero.PresupuestoAnaliticoCont.DataGetPresupuestosReports
Partial Public Class PresupuestoAnaliticoCont
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Tareas"
    <Task()> Public Shared Sub AñadirSaldosCuentasNoPresupuestadas(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider)
        Dim drNewWithSaldos As DataRow
        Dim dblSaldo As Double
        Dim strCContableImputacion As String
        Dim strCCosteAnalitica As String
        Dim strCampoSaldoAcum, strCampoSaldoInicial, strCampoSaldo, strCampoPresupAcum, strCampoPresup, strCampoDifAcum, strCampoDif As String
        Dim strDescCContableImputacion As String
        Dim strDescCCosteAnalitica As String
        Dim saldoAcumAnterior As Double
        Dim strFiltroComposer As String
        Dim intEjercicio As Integer

        ' Clone copies only the schema, so new rows are built here and kept apart from
        ' DatosInforme until the final loop, which stops the budget lookup at 159 from matching
        ' rows this method adds.
        Dim dtResultado As DataTable = data.DatosInforme.Clone

        Dim bAddSaldosCuentasNoPTO As Boolean

        Dim strCContableDesde As String
        Dim strCContableHasta As String
        ' Non-auxiliary bounds are padded to the year's auxiliary digit count so that a prefix
        ' covers its whole range. For example, with DigitosAuxiliar = 8, a Desde of "43" becomes
        ' "43000000" and a Hasta of "43" becomes "43999999".
        If data.Auxiliar Then
            strCContableDesde = data.CContableDesde
            strCContableHasta = data.CContableHasta
        ElseIf Not data.Auxiliar Then
            Dim objEjercicioCache As EntityInfoCache(Of EjercicioContableInfo)
            Dim objEjercicio As EjercicioContableInfo

            objEjercicioCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            objEjercicio = objEjercicioCache.GetEntity(data.IDEjercicio)

            If Length(data.CContableDesde) > 0 Then
                strCContableDesde = data.CContableDesde & Replace(Space(objEjercicio.DigitosAuxiliar - Length(data.CContableDesde)), Space(1), "0")
            End If

            If Length(data.CContableHasta) > 0 Then
                strCContableHasta = data.CContableHasta & Replace(Space(objEjercicio.DigitosAuxiliar - Length(data.CContableHasta)), Space(1), "9")
            End If

        End If

        ' Every bound is optional, and an empty one adds no condition, so an empty filter selects
        ' every Saldos row.
        Dim objFilter As New Filter
        If Length(strCContableDesde) > 0 Then
            objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.GreaterThanOrEqual, strCContableDesde))
        End If
        If Length(strCContableHasta) > 0 Then
            objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.LessThanOrEqual, strCContableHasta))
        End If
        If Length(data.CCosteDesde) > 0 Then
            objFilter.Add(New StringFilterItem("IDCentroCoste", FilterOperator.GreaterThanOrEqual, data.CCosteDesde))
        End If
        If Length(data.CCosteHasta) > 0 Then
            objFilter.Add(New StringFilterItem("IDCentroCoste", FilterOperator.LessThanOrEqual, data.CCosteHasta))
        End If
        ' Grouping by cost centre keeps only balances that carry a cost centre.
        If data.AgruparPorCCoste Then
            objFilter.Add(New IsNullFilterItem("IDCentroCoste", False))
        End If
        'Filtro previo: si IDPeriodo=-1 se trata de un presupuesto, en caso contrario, budget
        If data.IDPeriodo >= 0 Then
            ' In budget mode, all periods up to and including the requested one are read, so the
            ' accumulated balance can be built from them.
            objFilter.Add(New NumberFilterItem("IDPeriodo", FilterOperator.LessThanOrEqual, data.IDPeriodo))
        End If

        Dim objParametroAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        Dim strOrdenDatasetPresup As String
        ' The sort order matters because the loop detects a change of account or cost centre by
        ' comparing each row with the previous one. Periods come last, so they are visited in
        ' ascending order within each key.
        If objParametroAnalitica.AplicarAnalitica Then
            strOrdenDatasetPresup = "Cuenta,IDCentroCoste,IDPeriodo"

        Else
            strOrdenDatasetPresup = "Cuenta,IDPeriodo"

        End If


        Dim objFilterCContable As New Filter
        Dim objCContableCache As EntityInfoCache(Of PlanContableInfo)
        objCContableCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()

        Dim strFiltroCandidatos As String = objFilter.Compose(New AdoFilterComposer())
        Dim drCandidatos() As DataRow = data.Saldos.Select(strFiltroCandidatos, strOrdenDatasetPresup)

        For Each drCContable As DataRow In drCandidatos

            ' When analytics applies, balances with no cost centre are skipped entirely.
            If  objParametroAnalitica.AplicarAnalitica AndAlso  _
                (objParametroAnalitica.AplicarAnalitica AndAlso Length(drCContable("IDCentroCoste")) <= 0) Then
                Continue For
            End If
            bAddSaldosCuentasNoPTO = False

            ' Descriptions are looked up only when the account, or the grouped cost centre,
            ' differs from the previous row. With the sort order, this means one cache lookup per
            ' key rather than one per period.
            If strCContableImputacion <> drCContable("Cuenta") OrElse _
                    (objParametroAnalitica.AplicarAnalitica AndAlso data.AgruparPorCCoste AndAlso _
                     strCCosteAnalitica <> drCContable("IDCentroCoste")) Then

                If objParametroAnalitica.AplicarAnalitica Then
                    If data.AgruparPorCCoste AndAlso strCCosteAnalitica <> drCContable("IDCentroCoste") Then
                        Dim objCCosteFinal As CentroCosteAnaliticaInfo
                        Dim objCCosteAnaliticaCache As EntityInfoCache(Of CentroCosteAnaliticaInfo)

                        objCCosteAnaliticaCache = services.GetService(Of EntityInfoCache(Of CentroCosteAnaliticaInfo))()

                        objCCosteFinal = objCCosteAnaliticaCache.GetEntity(drCContable("IDCentroCoste"))
                        strDescCCosteAnalitica = objCCosteFinal.DescCentroCoste

                    End If

                End If

                If strCContableImputacion <> drCContable("Cuenta") Then

                    Dim objCContableObject As PlanContableInfo

                    objCContableObject = objCContableCache.GetEntity(data.IDEjercicio, _
                                                                     drCContable("Cuenta") & String.Empty)
                    ' The description is taken only when the cached entity has both its year and
                    ' account ids. Otherwise strDescCContableImputacion keeps its last value.
                    If Length(objCContableObject.IDEjercicio) > 0 AndAlso _
                       Length(objCContableObject.IDCContable) > 0 Then
                        strDescCContableImputacion = objCContableObject.DescCContable
                    End If
                End If

            End If

            ' Budget mode always writes to the suffix-1 columns, whatever the row's period.
            ' Presupuesto mode writes to the columns whose suffix is the row's IDPeriodo, for
            ' example Saldo3 for period 3.
            If data.IDPeriodo >= 0 Then
                'En caso de tratarse de una consulta de Budgets, los nombres de campos saldo seguirán el patrón previsto
                strCampoSaldoInicial = "Importe1"
                strCampoPresup = "Presup1"
                strCampoPresupAcum = "PresupAcum1"
                strCampoSaldo = "Saldo1"
                strCampoSaldoAcum = "SaldoAcum1"
                strCampoDif = "Diferencia1"
                strCampoDifAcum = "DiferenciaAcum1"
            Else
                strCampoSaldoInicial = "Importe1"
                strCampoPresup = "Presup" & drCContable("IDPeriodo")
                strCampoPresupAcum = "PresupAcum" & drCContable("IDPeriodo")
                strCampoSaldo = "Saldo" & drCContable("IDPeriodo")
                strCampoSaldoAcum = "SaldoAcum" & drCContable("IDPeriodo")
                strCampoDif = "Diferencia" & drCContable("IDPeriodo")
                strCampoDifAcum = "DiferenciaAcum" & drCContable("IDPeriodo")
            End If

            ' The key is the account, plus the cost centre when analytics applies, and the same
            ' composed filter is used against both DatosInforme and dtResultado.
            objFilterCContable.Clear()
            objFilterCContable.Add(New StringFilterItem("IDCContable", drCContable("Cuenta")))
            If objParametroAnalitica.AplicarAnalitica Then
                objFilterCContable.Add(New StringFilterItem("IDCentroCoste", drCContable("IDCentroCoste")))
            End If

            strFiltroComposer = objFilterCContable.Compose(New AdoFilterComposer())

            ' A matching row in DatosInforme means the key is already budgeted, so balances are
            ' added only for keys with no budget row.
            Dim drPresup() As DataRow = data.DatosInforme.Select(strFiltroComposer)
            If IsNothing(drPresup) OrElse drPresup.Length = 0 Then

                'CREA UN DR POR CC
                Dim drSaldosExistentes() As DataRow = dtResultado.Select(strFiltroComposer, Nothing, DataViewRowState.CurrentRows)
                ' One result row is kept per key. The first period creates it, and later periods
                ' of the same key update the row already in dtResultado.
                If IsNothing(drSaldosExistentes) OrElse drSaldosExistentes.Length = 0 Then
                    drNewWithSaldos = dtResultado.NewRow
                    bAddSaldosCuentasNoPTO = True
                    saldoAcumAnterior = 0
                Else
                    ' The existing row's values are copied into drNewWithSaldos as a working copy,
                    ' and they are written back through ItemArray at 202.
                    drNewWithSaldos.ItemArray = drSaldosExistentes(0).ItemArray
                    saldoAcumAnterior = Nz(drNewWithSaldos(strCampoSaldoAcum), 0)
                End If


                If objParametroAnalitica.AplicarAnalitica Then
                    drNewWithSaldos("IDCentroCoste") = drCContable("IDCentroCoste")
                    drNewWithSaldos("DescCentroCoste") = strDescCCosteAnalitica
                End If
                drNewWithSaldos("TipoPresup") = data.TipoPresupuesto
                drNewWithSaldos("IDCContable") = drCContable("Cuenta")
                drNewWithSaldos("DescCContable") = strDescCContableImputacion

                If data.IDPeriodo >= 0 Then
                    ' Periods arrive in ascending order, so the last row read is the requested
                    ' period, and only that row sets Saldo1. Earlier periods contribute only to
                    ' SaldoAcum1.
                    If data.IDPeriodo = drCContable("IDPeriodo") Then
                        drNewWithSaldos(strCampoSaldo) = drCContable("SaldoA")
                    Else
                        drNewWithSaldos(strCampoSaldo) = 0
                    End If
                Else
                    ' In presupuesto mode, this adds to the period's column, so several Saldos
                    ' rows for the same period are summed.
                    drNewWithSaldos(strCampoSaldo) = Nz(drNewWithSaldos(strCampoSaldo), 0) + drCContable("SaldoA")
                End If

                ' Unbudgeted keys have zero budget, so both differences equal the balances.
                drNewWithSaldos(strCampoPresup) = 0
                drNewWithSaldos(strCampoPresupAcum) = 0

                ' In budget mode, this gives SaldoAcum1 as the sum of all periods read. For
                ' example, SaldoA values of 100, 50 and 30 for periods 1 to 3, with IDPeriodo = 3,
                ' give Saldo1 = 30, SaldoAcum1 = 180, Diferencia1 = 30 and DiferenciaAcum1 = 180.
                saldoAcumAnterior += (Nz(drCContable("SaldoA"), 0))
                drNewWithSaldos(strCampoSaldoAcum) = saldoAcumAnterior
                drNewWithSaldos(strCampoDif) = Nz(drNewWithSaldos(strCampoSaldo), 0) - Nz(drNewWithSaldos(strCampoPresup), 0)
                drNewWithSaldos(strCampoDifAcum) = Nz(drNewWithSaldos(strCampoSaldoAcum), 0) - Nz(drNewWithSaldos(strCampoPresupAcum), 0)
                If bAddSaldosCuentasNoPTO Then
                    dtResultado.Rows.Add(drNewWithSaldos)
                Else
                    drSaldosExistentes(0).ItemArray = drNewWithSaldos.ItemArray
                End If
            End If

            ' The current key is remembered for the change checks at 100 and 118.
            strCContableImputacion = drCContable("Cuenta")
            If objParametroAnalitica.AplicarAnalitica AndAlso data.AgruparPorCCoste Then
                strCCosteAnalitica = drCContable("IDCentroCoste")
            End If
        Next

        ' The accumulated columns are recomputed here for presupuesto mode, because the values
        ' written in the loop above only hold the current period's balance.
        If Not IsNothing(dtResultado) AndAlso dtResultado.Rows.Count > 0 Then
            strCContableImputacion = String.Empty
            strCCosteAnalitica = String.Empty
            For Each dr As DataRow In dtResultado.Rows
                If data.IDPeriodo < 0 Then
                    'CÓDIGO TOTALMENTE ADAPTADO A PRESUPUESTOS. NO ESTABA ADAPTADO A BUDGETS. 
                    'Los calculos aquí necesarios para cada cuenta o cuenta/centroAnalitica están en la funcion del servidor 'ActualizarAcumulados'
                    If strCContableImputacion <> dr("IDCContable") OrElse _
                        (objParametroAnalitica.AplicarAnalitica AndAlso _
                         strCCosteAnalitica <> dr("IDCentroCoste")) Then
                        ' The running balance restarts whenever the account, or the cost centre
                        ' under analytics, differs from the previous result row.
                        dblSaldo = 0
                    End If

                    ' The accumulation follows the column order of the table. For example, Saldo1
                    ' = 100 and Saldo2 = 50 give SaldoAcum1 = 100 and SaldoAcum2 = 150.
                    ' DiferenciaAcum receives the same value, because the budget is zero.
                    For Each col As DataColumn In dtResultado.Columns
                        If Left(col.ColumnName, Length("SaldoAcum")) = "SaldoAcum" Then
                            ' The text after "SaldoAcum" must convert to an integer period number.
                            intEjercicio = CType(Right(col.ColumnName, Length(col.ColumnName) - Length("SaldoAcum")), Integer)
                            dblSaldo = dblSaldo + Nz(dr("Saldo" & intEjercicio), 0)
                            dr("SaldoAcum" & intEjercicio) = dblSaldo
                            dr("DiferenciaAcum" & intEjercicio) = dblSaldo
                        End If
                    Next

                    strCContableImputacion = dr("IDCContable")
                    If objParametroAnalitica.AplicarAnalitica Then
                        strCCosteAnalitica = dr("IDCentroCoste")
                    End If

                End If
                ' A DataRow cannot belong to two tables, so its values are added to DatosInforme
                ' as a new row.
                data.DatosInforme.Rows.Add(dr.ItemArray)
            Next

        End If

    End Sub

    ''' <summary>
    ''' Recomputes SaldoAcum and DiferenciaAcum for every DatosInforme row in presupuesto mode,
    ''' chaining each period onto the one before it. Values are rounded with xRound to the default
    ''' currency's NDecimalesImporte. The method relies on a fixed column layout: data columns start
    ''' at index 6, there are six columns per period, and each period's Saldo column comes before
    ''' its SaldoAcum and DiferenciaAcum columns.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarAcumulados(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider)
        Dim intPos As Integer
        Dim intIDPeriodo As Integer
        Dim strCampoActual As String
        Dim strCampoAnterior As String
        Dim drDatosInforme As DataRow
        Dim i, intNumCols As Integer

        Dim objMonedaCache As MonedaCache = services.GetService(Of MonedaCache)
        Dim objMoneda As MonedaInfo = objMonedaCache.MonedaA
        ' Columns 6 to 11 form the first period's block. From index 12 onward, each accumulated
        ' value adds to the previous period's accumulated value.
        intNumCols = 6
        intPos = 6

        'Saldo Acumulado y diferencia acumulada existente de ejercicios anteriores
        If data.IDPeriodo < 0 Then
            If Not IsNothing(data.DatosInforme) AndAlso data.DatosInforme.Rows.Count > 0 Then
                For Each drDatosInforme In data.DatosInforme.Select()

                    ' The loop reads column captions, not column names, so the captions must
                    ' follow the Saldo/SaldoAcum/DiferenciaAcum naming.
                    For i = intPos To data.DatosInforme.Columns.Count - 1
                        strCampoActual = data.DatosInforme.Columns(i).Caption
                        ' A plain Saldo column sets the period number that is used by the
                        ' accumulated columns after it. SaldoAcum is excluded because it also
                        ' starts with "Saldo".
                        If Left(strCampoActual, 5) = "Saldo" AndAlso Not Left(strCampoActual, 9) = "SaldoAcum" Then
                            intIDPeriodo = CType(Right(strCampoActual, Length(strCampoActual) - 5), Integer)
                            'campo anterior: el campo actual menos 1
                            strCampoAnterior = Left(strCampoActual, 5) & CStr(CInt(CType(Right(strCampoActual, Length(strCampoActual) - 5), Double) - 1))
                        End If

                        If i >= intNumCols * 2 Then
                            If Left(strCampoActual, 9) = "SaldoAcum" Then
                                ' For example, SaldoAcum1 = 100 and Saldo2 = 50 give SaldoAcum2 =
                                ' 150. This relies on SaldoAcum of the previous period having been
                                ' updated earlier in the same row pass.
                                drDatosInforme(strCampoActual) = xRound(Nz(drDatosInforme("SaldoAcum" & intIDPeriodo - 1), 0) + Nz(drDatosInforme("Saldo" & intIDPeriodo), 0), objMoneda.NDecimalesImporte)
                            End If
                            ' The freshly written SaldoAcum of the same period is used, so
                            ' SaldoAcum must come before DiferenciaAcum in the column order. For
                            ' example, SaldoAcum2 = 150 and PresupAcum2 = 120 give DiferenciaAcum2
                            ' = 30.
                            If Left(strCampoActual, 14) = "DiferenciaAcum" Then
                                drDatosInforme(strCampoActual) = xRound(Nz(drDatosInforme("SaldoAcum" & intIDPeriodo), 0) - Nz(drDatosInforme("PresupAcum" & intIDPeriodo), 0), objMoneda.NDecimalesImporte)
                            End If
                        Else
                            ' The first period has no predecessor, so its accumulated balance is
                            ' just its own balance.
                            If Left(strCampoActual, 9) = "SaldoAcum" Then
                                drDatosInforme(strCampoActual) = xRound(Nz(drDatosInforme("Saldo" & intIDPeriodo), 0), objMoneda.NDecimalesImporte)
                            End If
                            If Left(strCampoActual, 14) = "DiferenciaAcum" Then
                                drDatosInforme(strCampoActual) = xRound(Nz(drDatosInforme("SaldoAcum" & intIDPeriodo), 0) - Nz(drDatosInforme("PresupAcum" & intIDPeriodo), 0), objMoneda.NDecimalesImporte)
                            End If
                        End If

                    Next
                Next
            End If
        End If

    End Sub
#End Region

End Class
