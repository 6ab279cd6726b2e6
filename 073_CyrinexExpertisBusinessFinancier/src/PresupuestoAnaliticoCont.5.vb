' Builds the comparative budget-versus-actual report table for one accounting year. It takes the
' period range from the year's closing records, creates an empty report table, loads account
' balances up to that period, then walks the budget rows to fill budget, balance and difference
' columns per cost centre and account or grouping. The report table lives in data.DatosInforme and
' the balances in data.Saldos, so the helper tasks called later read both from the same data
' object. One Filter instance, cf, is reused for the closing query, the balance query and each
' per-row lookup, so it is cleared before each new use. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General


Partial Public Class PresupuestoAnaliticoCont
    Inherits BusinessHelper

#Region "DramBehavior"

    ''' <summary>
    ''' When data.IDPeriodo is 0 or more, every budget row writes into the columns with suffix 1.
    ''' Otherwise each row writes into the columns whose suffix is its own IDPeriodo. The filled
    ''' data.DatosInforme table is returned.
    ''' </summary>
    <Task()>
    Public Shared Function TransformarPresupuestoDetalle_Comparativo(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataTable
#Region "Declarar Variables"
        Dim intPeriodoDesde As Integer
        Dim intPeriodoHasta As Integer
        Dim dr As DataRow
        Dim intMesCierre As Integer
        Dim eTipoPresup As enumTipoPresup
        Dim drDatosInforme As DataRow
        Dim I As Integer
        Dim drPresupuestos() As DataRow
        Dim dvConsultaPresupuesto As DataView
        Dim bNoAgregamos As Boolean
        Dim importeSaldoPeriodo As Double
        Dim importeSaldoPeriodoAcum As Double
        Dim importePresupuestado As Double
        Dim importePresupuestadoAcum As Double

#End Region
        ' Inicio Revision 23-12-2011
        ' Vamos a crear tal y como nos viene del formulario, un filtro para leer
        ' directamente del DataSet Cierre.

        Dim cf As Filter = New Filter()
        ' Selects the closing records of the requested year, restricted with the FechaDesde null
        ' filter.
        cf.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        cf.Add(New IsNullFilterItem("FechaDesde", False))
        Dim oCierre As Cierre = New Cierre
        Dim dtCierre As DataTable

        ' Sorting by IDMesCierre makes row 0 the record with the lowest closing month.
        dtCierre = oCierre.Filter(cf, "IDMesCierre")

        ' Evaluates to 0 when the query returns Nothing or no rows, so the two values below then
        ' stay at their default of 0.
        Dim lExistenSaldos As Integer = IIf(IsNothing(dtCierre) OrElse dtCierre.Rows.Count <= 0, 0, 1)
        ' Final Revision 23-12-2011

        If lExistenSaldos <> 0 Then  ' Revision 23-12-2011
            intMesCierre = dtCierre.Rows(0)("IDMesCierre")
            ' The count of closing rows serves as the last period. For example, 12 closing rows
            ' give 12.
            intPeriodoDesde = dtCierre.Rows.Count
        End If   ' Revision 23-12-2011

        ' An explicit period sets the upper limit directly. A negative one falls back to the
        ' closing-row count: IDPeriodo -1 with 12 closing rows gives intPeriodoHasta 12.
        If data.IDPeriodo >= 0 Then
            intPeriodoDesde = 1
            intPeriodoHasta = data.IDPeriodo
        Else
            intPeriodoHasta = intPeriodoDesde
        End If
#Region "Crear estructrura del DataSet"
        'Creamos una tabla temporal resultado a partir de la tabla de presupuestos.       
        data.DatosInforme = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDTInforme_Comparativo, Nothing, services)
#End Region


        If IsNothing(cf) Then cf = New Filter
        cf.Clear()
        ' The filter now holds the report conditions from ConstruirWhereReportsSaldos, which are
        ' passed to the balance query below.
        cf.Add(ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, Filter)(AddressOf ConstruirWhereReportsSaldos, data, services))

        Dim oParameterCache As EntityInfoCache(Of EjercicioContableInfo)
        oParameterCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim oEjercicio As EjercicioContableInfo

        oEjercicio = oParameterCache.GetEntity(data.IDEjercicio)

        Dim nDecCuenta As Integer

        ' Picks the account digit count that the balance query uses, depending on whether the
        ' report is by accounting account.
        If data.PorCContable Then
            nDecCuenta = oEjercicio.DigitosPresupuestos
        Else
            nDecCuenta = oEjercicio.DigitosAuxiliar
        End If
        Dim dpsc As New DiarioContable.DataSaldosCContablesPorPeriodo(data.IDEjercicio, intMesCierre, intPeriodoHasta, nDecCuenta, cf, data.CGestionDesde, data.CGestionHasta)
        ' data.Saldos is the table that ObtenerSaldos and ObtenerSaldosAgrupacion read for each
        ' budget row further down.
        data.Saldos = ProcessServer.ExecuteTask(Of DiarioContable.DataSaldosCContablesPorPeriodo, DataTable)(AddressOf DiarioContable.SaldosCContablesPorPeriodo, dpsc, services)

        Dim bTieneSaldo As Boolean
        bTieneSaldo = False

        ' The budget loop only runs when data.Presupuestos has rows. With no rows the report stays
        ' empty except for the additions after the loop.
        Dim lExiste As Integer = IIf(IsNothing(data.Presupuestos) OrElse data.Presupuestos.Rows.Count <= 0, 0, 1) ' Revision 23-12-2011
        If lExiste <> 0 Then
            Dim lPorPeriodos As Integer = IIf(intPeriodoDesde = 1, 1, 0)

            'Ordenamos las filas para saber que siempre tendremos primero los conceptos similares
            Dim strOrderBy As String
            ' The sort puts all periods of the same account, or grouping, and cost centre next to
            ' each other.
            strOrderBy = "IDCContable,IDCentroCoste,IDCentroGestion,IDPeriodo"
            If data.PorAgrupacion Then strOrderBy = "IDAgrupacion,IDCentroCoste,IDCentroGestion,IDPeriodo"
            drPresupuestos = data.Presupuestos.Select(Nothing, strOrderBy)
            For I = 0 To drPresupuestos.Length - 1
                dr = drPresupuestos(I)
                importeSaldoPeriodo = 0
                importeSaldoPeriodoAcum = 0
                Dim campoImporte As String
                Dim campoPresup As String
                Dim campoPresupAcum As String
                Dim campoSaldo As String
                Dim campoSaldoAcum As String
                Dim campoDif As String
                Dim campoDifAcum As String

                ' Chooses the target columns. For example, a row with IDPeriodo 3 in multi-period
                ' mode writes Presup3, Saldo3 and Diferencia3. Importe1 is set in both branches.
                If data.IDPeriodo >= 0 Then
                    campoPresup = "Presup1"
                    campoPresupAcum = "PresupAcum1"
                    campoImporte = "Importe1"
                    campoSaldo = "Saldo1"
                    campoSaldoAcum = "SaldoAcum1"
                    campoDif = "Diferencia1"
                    campoDifAcum = "DiferenciaAcum1"
                Else
                    campoImporte = "Importe1" ' revision 15-1-12
                    campoPresup = "Presup" & dr("IDPeriodo")
                    campoPresupAcum = "PresupAcum" & dr("IDPeriodo")
                    campoSaldo = "Saldo" & dr("IDPeriodo")
                    campoSaldoAcum = "SaldoAcum" & dr("IDPeriodo")
                    campoDif = "Diferencia" & dr("IDPeriodo")
                    campoDifAcum = "DiferenciaAcum" & dr("IDPeriodo")
                End If

                If IsNothing(cf) Then cf = New Filter
                ' A null TipoPresup is treated as Analitica.
                eTipoPresup = Nz(dr("TipoPresup"), enumTipoPresup.Analitica)
                Select Case eTipoPresup
                    Case enumTipoPresup.Analitica
                        cf.Clear()
                        cf.Add(New StringFilterItem("IDCentroCoste", dr("IDCentroCoste")))
                        cf.Add(New StringFilterItem("IDCContable", dr("IDCContable")))
                        ' Looks for a report row already created for the same cost centre and
                        ' account, so different periods of one concept share one row.
                        dvConsultaPresupuesto = New DataView(data.DatosInforme, cf.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                    Case enumTipoPresup.AnaliticaAgrupada
                        cf.Clear()
                        cf.Add(New StringFilterItem("IDCentroCoste", dr("IDCentroCoste")))
                        cf.Add(New StringFilterItem("IDAgrupacion", dr("IDAgrupacion")))
                        dvConsultaPresupuesto = New DataView(data.DatosInforme, cf.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                End Select


                Dim lExiste02 As Integer = IIf(IsNothing(dvConsultaPresupuesto) OrElse dvConsultaPresupuesto.Count <= 0, 0, 1) ' Revision 23-12-2011
                ' An existing row is updated in place. Otherwise a detached new row is filled and
                ' added only at the end of the iteration.
                If lExiste02 <> 0 Then      ' revision 23-12-2011
                    'El concepto existe en el result del informe
                    bNoAgregamos = False
                    drDatosInforme = dvConsultaPresupuesto(0).Row
                Else
                    bNoAgregamos = True
                    drDatosInforme = data.DatosInforme.NewRow
                End If

                ' Concatenating String.Empty turns a DBNull field into an empty string.
                drDatosInforme("IDCentroCoste") = dr("IDCentroCoste") & String.Empty
                drDatosInforme("DescCentroCoste") = dr("DescCentroCoste") & String.Empty
                drDatosInforme("TipoPresup") = eTipoPresup
                Dim objImportes As New DataImportes
                Select Case eTipoPresup
                    Case enumTipoPresup.Analitica
                        drDatosInforme("IDCContable") = dr("IDCContable")
                        drDatosInforme("DescCContable") = dr("DescCContable") & String.Empty

                        Dim objPresupuesto As DataObtenerPresupestos
                        ' ObtenerPresupuestos returns the period amount and the accumulated amount
                        ' from data.Presupuestos for this account, cost centre and period.
                        objPresupuesto = New DataObtenerPresupestos(data.Presupuestos, eTipoPresup, dr("IDPeriodo"), drDatosInforme("IDCContable") & String.Empty, , drDatosInforme("IDCentroCoste") & String.Empty)
                        objImportes = ProcessServer.ExecuteTask(Of DataObtenerPresupestos, DataImportes)(AddressOf ObtenerPresupuestos, objPresupuesto, services)
                    Case enumTipoPresup.AnaliticaAgrupada
                        drDatosInforme("IDAgrupacion") = dr("IDAgrupacion")
                        drDatosInforme("DescAgrupacion") = dr("DescAgrupacion")

                        Dim objPresupuesto As DataObtenerPresupestos
                        ' Same lookup for grouped budgets, keyed by grouping and cost centre
                        ' instead of account.
                        objPresupuesto = New DataObtenerPresupestos(data.Presupuestos, eTipoPresup, dr("IDPeriodo"), , drDatosInforme("IDAgrupacion") & String.Empty, drDatosInforme("IDCentroCoste") & String.Empty)
                        objImportes = ProcessServer.ExecuteTask(Of DataObtenerPresupestos, DataImportes)(AddressOf ObtenerPresupuestos, objPresupuesto, services)
                End Select
                drDatosInforme(campoPresup) = objImportes.Importe
                drDatosInforme(campoPresupAcum) = objImportes.ImporteAcumulado

                importePresupuestado = 0
                importePresupuestadoAcum = 0

                Dim strIDCentroCoste As String
                strIDCentroCoste = String.Empty

                ' Without grouping by cost centre, the code checks whether any report row for this
                ' account or grouping already matches the null filter on the current balance
                ' column.
                If Not data.AgruparPorCCoste Then
                    cf.Clear()
                    cf.Add(New IsNullFilterItem(campoSaldo, False))
                    If eTipoPresup <> enumTipoPresup.AnaliticaAgrupada Then
                        cf.Add(New StringFilterItem("IDCContable", dr("IDCContable")))
                    Else
                        cf.Add(New StringFilterItem("IDAgrupacion", dr("IDAgrupacion")))
                    End If

                    Dim dvSaldos As DataView
                    dvSaldos = New DataView(data.DatosInforme, cf.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)


                    ' This flag is inverted: bTieneSaldo becomes True when no such row is found.
                    ' The balance is therefore fetched only then, not for every cost centre of the
                    ' same concept.
                    Dim lExiste03 As Integer = IIf(IsNothing(dvSaldos) OrElse dvSaldos.Count = 0, 1, 0)
                    bTieneSaldo = (lExiste03 <> 0)
                    strIDCentroCoste = dr("IDCentroCoste") & String.Empty
                Else
                    ' When grouping by cost centre, the balance is always fetched for the row's
                    ' own cost centre.
                    bTieneSaldo = True
                    strIDCentroCoste = dr("IDCentroCoste") & String.Empty
                End If


                If bTieneSaldo Then
                    'Recuperamos el saldo del saldo
                    If eTipoPresup <> enumTipoPresup.AnaliticaAgrupada Then
                        ' Gets the period and accumulated balances from data.Saldos for the
                        ' account, cost centre and closing month.
                        Dim objSaldos As New DataObtenerSaldos(data.Saldos, data.IDEjercicio, intMesCierre, dr("IDPeriodo"), dr("IDCContable"), , strIDCentroCoste)
                        Dim objSaldo As DataImportes = ProcessServer.ExecuteTask(Of DataObtenerSaldos, DataImportes)(AddressOf ObtenerSaldos, objSaldos, services)
                        drDatosInforme(campoSaldo) = objSaldo.Importe
                        drDatosInforme(campoSaldoAcum) = objSaldo.ImporteAcumulado

                    Else
                        Dim objSaldos As New DataObtenerSaldos(data.Saldos, data.IDEjercicio, intMesCierre, dr("IDPeriodo"), , dr("IDAgrupacion"), strIDCentroCoste)
                        ' Grouped budgets use ObtenerSaldosAgrupacion with the grouping code
                        ' instead of an account.
                        Dim objSaldo As DataImportes = ProcessServer.ExecuteTask(Of DataObtenerSaldos, DataImportes)(AddressOf ObtenerSaldosAgrupacion, objSaldos, services)

                        drDatosInforme(campoSaldo) = objSaldo.Importe
                        drDatosInforme(campoSaldoAcum) = objSaldo.ImporteAcumulado

                    End If
                End If

                ' Missing values count as 0. A balance of 1200 against a budget of 1000 gives 200.
                ' If no balance was written, the result is -1000.
                drDatosInforme(campoDif) = Nz(drDatosInforme(campoSaldo), 0) - Nz(drDatosInforme(campoPresup), 0)
                drDatosInforme(campoDifAcum) = Nz(drDatosInforme(campoSaldoAcum), 0) - Nz(drDatosInforme(campoPresupAcum), 0)


                ' Only new rows are added, because rows found through the view already belong to
                ' the table.
                If bNoAgregamos Then
                    data.DatosInforme.Rows.Add(drDatosInforme)
                End If

            Next
        End If
        ' eTipoPresup still holds the type of the last budget row processed, so the extra steps
        ' below run only when that type is Analitica.
        Select Case eTipoPresup
            Case enumTipoPresup.Analitica
                'Añadimos los saldos sin analítica que existan
                If Not data.AgruparPorCCoste Then
                    ' Both additions run before ActualizarAcumulados, and each works on the shared
                    ' data.DatosInforme and data.Saldos.
                    ProcessServer.ExecuteTask(Of DataGetPresupuestosReports)(AddressOf AñadirSaldosSinAnalitica, data, services)
                End If

                'Añadimos los saldos que no esten imputados a partidas del presupuesto
                If Not data.SoloPresupuestados Then
                    ' Skipped when the report is limited to budgeted items.
                    ProcessServer.ExecuteTask(Of DataGetPresupuestosReports)(AddressOf AñadirSaldosCuentasNoPresupuestadas, data, services)
                End If

                'Actualizamos los totales
                ProcessServer.ExecuteTask(Of DataGetPresupuestosReports)(AddressOf ActualizarAcumulados, data, services)
        End Select

        ' Returns the same table that is stored in data.DatosInforme.
        Return data.DatosInforme
    End Function

#End Region


End Class
