' Builds the in-memory tables of a budget-versus-balance report and totals budget and balance
' amounts up to a period. Two tasks create an empty report schema: one has twelve sets of budget,
' balance and difference columns, the other has twelve plain amount columns.
' AñadirSaldosSinAnalitica fills the report table with balances that carry no cost centre, one
' report row per account. ObtenerPresupuestos and ObtenerSaldos sum rows into a period amount and
' a running amount, and ObtenerSaldosAgrupacion repeats the balance sum for every account of a
' grouping. With text compare, string comparisons such as the account-change check ignore letter
' case.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Partial Public Class PresupuestoAnaliticoCont
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper


#Region " Tareas "

    ''' <summary>
    ''' Walks the balance rows that have no cost centre and writes them into data.DatosInforme,
    ''' keeping at most one null-centre row per account that it creates or updates. A negative
    ''' data.IDPeriodo spreads the balances over per-period columns. A non-negative one puts the
    ''' selected period's balance and the running total into column set 1. Budget columns are only
    ''' set to zero on rows created here, never read from data.Presupuestos.
    ''' </summary>
    <Task()> Public Shared Sub AñadirSaldosSinAnalitica(ByVal data As PresupuestoAnaliticoCont.DataGetPresupuestosReports, ByVal services As ServiceProvider)
        Dim parAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

        ' With analytics turned off, the report is left exactly as it came in.
        If Not parAnalitica.AplicarAnalitica Then
            Exit Sub
        End If

        ' Añadimos los datos de los saldos de las cuentas que no tienen analítica.
        Dim f_anal As New Filter
        f_anal.Add(New IsNullFilterItem("IDCentroCoste"))

        ' In single-period mode, later periods are excluded so they cannot enter the running
        ' total.
        If data.IDPeriodo >= 0 Then
            f_anal.Add(New NumberFilterItem("IDPeriodo", FilterOperator.LessThanOrEqual, data.IDPeriodo))
        End If

        Dim PlanContInfoC As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))
        Dim f1 As New Filter
        Dim f2 As New Filter

        ' The filter does not depend on the row, so it is composed once before the loop.
        Dim strFilter As String = f_anal.Compose(New AdoFilterComposer)
        Dim dr As DataRow
        Dim strCuenta As String

        Dim drPresup() As DataRow
        Dim dvPresup As DataView
        Dim bPresupuestado As Boolean

        ' Sólo necesitamos el nombre de los campos.
        Dim importeAcum1 As Double

        Dim NombreImporte As String
        Dim NombrePresup As String
        Dim NombrePresupAcum As String
        Dim NombreSaldo As String
        Dim NombreSaldoAcum As String
        Dim NombreDiferencia As String
        Dim NombreDifAcum As String

        Dim dvInforme As DataView
        Dim drInforme As DataRow
        Dim PlanContInfo As PlanContableInfo

        ' Recorremos los saldos de las cuentas sin analitica.
        drPresup = data.Saldos.Select(strFilter, "Cuenta,IDPeriodo")
        Dim iPres As Integer
        ' The Cuenta,IDPeriodo sort keeps each account's rows together and in period order, which
        ' the running total importeAcum1 relies on.
        For iPres = 0 To drPresup.Length - 1
            dr = drPresup(iPres)
            bPresupuestado = False
            ' Acumulamos el importe de dos periodos. Hay que sumar también el período final.
            If strCuenta <> dr("Cuenta") Then
                ' Restarts the running total on each new account; strCuenta starts unset, so the
                ' first row always lands here.
                importeAcum1 = 0
                strCuenta = dr("Cuenta")
            End If

            ' Filtro para las cuentas.
            f1.Clear()
            ' f1 matches this row's account and is reused both for the budget lookup and inside
            ' f2.
            f1.Add(New StringFilterItem("IDCContable", dr("Cuenta")))

            ' An account counts as budgeted when any budget row exists for it, whatever its centre
            ' or period.
            If data.SoloPresupuestados Then
                ' Hay que buscarlas en el DataView del presupuesto.
                dvPresup = New DataView(data.Presupuestos, f1.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

                If Not IsNothing(dvPresup) AndAlso dvPresup.Count > 0 Then
                    bPresupuestado = True
                End If

            Else
                bPresupuestado = True
            End If

            If bPresupuestado Then
                ' Buscamos si la cuenta ya aparece en el Dataview con los datos de Informe.
                f2.Clear()
                ' f2 finds the report row for this account with no cost centre, the only kind of
                ' row this task creates.
                f2.Add(f1)
                f2.Add(New IsNullFilterItem("IDCentroCoste"))

                ' Si el análisis es por periodos habrá que sumar también el contenido de los dos periodos. Todavía no lo hacemos.
                If data.IDPeriodo >= 0 Then
                    ' Single-period mode writes every row into column set 1, whichever period the
                    ' row is for.
                    NombreImporte = "Importe1"
                    NombrePresup = "Presup1"
                    NombrePresupAcum = "PresupAcum1"

                    NombreSaldo = "Saldo1"
                    NombreSaldoAcum = "SaldoAcum1"

                    NombreDiferencia = "Diferencia1"
                    NombreDifAcum = "DiferenciaAcum1"

                    ' Serán sólo 2 columnas. Al final sumarlas.
                Else
                    NombreImporte = "Importe1"
                    ' All-period mode targets the columns of the row's own period. For example,
                    ' IDPeriodo 5 writes Saldo5, SaldoAcum5, Diferencia5 and so on. The period
                    ' must lie between 1 and 12 for those columns to exist.
                    NombrePresup = "Presup" & dr("IDPeriodo")
                    NombrePresupAcum = "PresupAcum" & dr("IDPeriodo")

                    NombreSaldo = "Saldo" & dr("IDPeriodo")
                    NombreSaldoAcum = "SaldoAcum" & dr("IDPeriodo")

                    NombreDiferencia = "Diferencia" & dr("IDPeriodo")
                    NombreDifAcum = "DiferenciaAcum" & dr("IDPeriodo")

                End If


                dvInforme = New DataView(data.DatosInforme, f2.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

                If IsNothing(dvInforme) OrElse dvInforme.Count = 0 Then
                    ' No existe la cuenta. Añadimos una línea al DataTable.
                    drInforme = data.DatosInforme.NewRow()

                    drInforme("IDCContable") = dr("Cuenta")
                    ' Buscamos la Descripción.
                    PlanContInfo = PlanContInfoC.GetEntity(data.IDEjercicio, dr("Cuenta") & String.Empty)

                    If Length(PlanContInfo.IDEjercicio) > 0 AndAlso Length(PlanContInfo.IDCContable) > 0 Then
                        drInforme("DescCContable") = PlanContInfo.DescCContable
                    End If

                    drInforme("IDCentroCoste") = DBNull.Value
                    drInforme("DescCentroCoste") = String.Empty
                    drInforme("TipoPresup") = data.TipoPresupuesto

                    ' Budgets start at zero here, so the differences on a new row equal its
                    ' balances.
                    drInforme(NombrePresup) = 0
                    drInforme(NombrePresupAcum) = 0

                    ' Si el análisis es por periodos habrá que sumar también el contenido de los dos periodos. Todavía no lo hacemos.
                    If data.IDPeriodo >= 0 Then
                        ' Example with IDPeriodo 3 and rows for periods 1, 2 and 3 with balances
                        ' 10, 20 and 30. Period 1 creates the row with Saldo1 = 0 and SaldoAcum1 =
                        ' 10. The update branch then brings SaldoAcum1 to 30 and finally 60, with
                        ' Saldo1 = 30.
                        importeAcum1 = 0
                        If data.IDPeriodo = dr("IDPeriodo") Then
                            drInforme(NombreSaldo) = Nz(dr("SaldoA"), 0)
                        Else
                            drInforme(NombreSaldo) = 0
                        End If

                    Else
                        drInforme(NombreSaldo) = Nz(dr("SaldoA"), 0)
                    End If

                    ' In all-period mode the total carries over from earlier periods of the same
                    ' account. For example, balances 10 and 20 give SaldoAcum1 = 10 and SaldoAcum2
                    ' = 30.
                    importeAcum1 += Nz(dr("SaldoA"), 0)
                    drInforme(NombreSaldoAcum) = importeAcum1
                    drInforme(NombreDiferencia) = Nz(drInforme(NombreSaldo), 0) - Nz(drInforme(NombrePresup), 0)
                    drInforme(NombreDifAcum) = Nz(drInforme(NombreSaldoAcum), 0) - Nz(drInforme(NombrePresupAcum), 0)


                    ' Once the row is added, later rows of the same account find it through
                    ' dvInforme and take the update branch.
                    data.DatosInforme.Rows.Add(drInforme)
                Else
                    ' Si el análisis es por periodos habrá que sumar también el contenido de los dos periodos. Todavía no lo hacemos.
                    If data.IDPeriodo >= 0 Then
                        importeAcum1 = 0
                        If data.IDPeriodo = dr("IDPeriodo") Then
                            ' Earlier periods leave Saldo1 untouched and only feed the accumulated
                            ' column.
                            dvInforme(0)(NombreSaldo) = Nz(dr("SaldoA"), 0)
                        End If
                    Else
                        ' Adds to any balance already stored for this period, so several
                        ' centre-less rows for one account and period add up.
                        dvInforme(0)(NombreSaldo) = Nz(dvInforme(0)(NombreSaldo), 0) + Nz(dr("SaldoA"), 0)
                    End If
                    If data.IDPeriodo >= 0 Then
                        ' Single-period mode builds on the stored SaldoAcum1, because importeAcum1
                        ' was reset just above.
                        importeAcum1 = Nz(dvInforme(0)(NombreSaldoAcum), 0) + Nz(dr("SaldoA"), 0)
                    Else
                        importeAcum1 += Nz(dr("SaldoA"), 0)
                    End If
                    dvInforme(0)(NombreSaldoAcum) = importeAcum1
                    ' Differences are recomputed after every update, so they use the latest
                    ' balances and whatever budget the row already holds.
                    dvInforme(0)(NombreDiferencia) = Nz(dvInforme(0)(NombreSaldo), 0) - Nz(dvInforme(0)(NombrePresup), 0)
                    dvInforme(0)(NombreDifAcum) = Nz(dvInforme(0)(NombreSaldoAcum), 0) - Nz(dvInforme(0)(NombrePresupAcum), 0)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Creates the empty comparative report table with 7 descriptive columns plus 6 Double columns
    ''' for each of periods 1 to 12, 79 columns in all. These are the Presup/Saldo/Diferencia names
    ''' that AñadirSaldosSinAnalitica builds. DataTable falls back to a case-insensitive name
    ''' lookup, so "IDCContable" used elsewhere still finds "IdCContable".
    ''' </summary>
    <Task()> Public Shared Function CrearDTInforme_Comparativo(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim NumPeriodos As Integer = 12
        Dim dt As New DataTable
        ' Binary remoting format keeps the serialized table compact when it is sent across process
        ' boundaries.
        dt.RemotingFormat = SerializationFormat.Binary
        Dim strColumna As String
        Dim i As Integer

        With dt.Columns
            .Add("IdCContable", GetType(String))
            .Add("DescCContable", GetType(String))
            .Add("IDAgrupacion", GetType(String))
            .Add("DescAgrupacion", GetType(String))
            .Add("IdCentroCoste", GetType(String))
            .Add("DescCentroCoste", GetType(String))
            .Add("TipoPresup", GetType(Integer))

            For i = 1 To NumPeriodos
                strColumna = "Presup" & i
                .Add(strColumna, GetType(Double))
                strColumna = "PresupAcum" & i
                .Add(strColumna, GetType(Double))
                strColumna = "Saldo" & i
                .Add(strColumna, GetType(Double))
                strColumna = "SaldoAcum" & i
                .Add(strColumna, GetType(Double))
                strColumna = "Diferencia" & i
                .Add(strColumna, GetType(Double))
                strColumna = "DiferenciaAcum" & i
                .Add(strColumna, GetType(Double))
            Next
        End With

        Return dt
    End Function

    ''' <summary>
    ''' Creates the empty non-comparative report table: the same 7 descriptive columns plus Importe1
    ''' to Importe12, 19 columns in all.
    ''' </summary>
    <Task()> Public Shared Function CrearDTInforme_NoComparativo(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim NumPeriodos As Integer = 12
        Dim dt As New DataTable
        dt.RemotingFormat = SerializationFormat.Binary
        Dim strColumna As String
        Dim i As Integer

        With dt.Columns
            .Add("IDCContable", GetType(String))
            .Add("DescCContable", GetType(String))
            .Add("IDAgrupacion", GetType(String))
            .Add("DescAgrupacion", GetType(String))
            .Add("IDCentroCoste", GetType(String))
            .Add("DescCentroCoste", GetType(String))
            .Add("TipoPresup", GetType(Integer))

            For i = 1 To NumPeriodos
                strColumna = "Importe" & i
                .Add(strColumna, GetType(Double))
            Next
        End With

        Return dt
    End Function

    ''' <summary>
    ''' Sums the Importe1 column of matching budget rows up to data.IDPeriodo. Rows from earlier
    ''' periods count only toward ImporteAcumulado, and rows of that exact period count toward both
    ''' totals. For example, 100 in each of periods 1 to 3 with IDPeriodo 3 gives Importe 100 and
    ''' ImporteAcumulado 300. The sort order does not change the sums.
    ''' </summary>
    <Task()> Public Shared Function ObtenerPresupuestos(ByVal data As PresupuestoAnaliticoCont.DataObtenerPresupestos, ByVal services As ServiceProvider) As PresupuestoAnaliticoCont.DataImportes
        Dim strOrden As String
        Dim dvPresup As DataView
        Dim Importes As PresupuestoAnaliticoCont.DataImportes
        Dim f As New Filter

        ' With no cost centre given, budget rows of every centre are summed.
        If Length(data.IDCentroCoste) > 0 Then
            f.Add(New StringFilterItem("IDCentroCoste", data.IDCentroCoste))
            strOrden = "IDCentroCoste"
        End If

        ' Grouping budgets are matched by IDAgrupacion, and every other type is matched by
        ' IDCContable.
        Select Case data.TipoPresupuesto
            Case enumTipoPresup.Agrupacion
                f.Add(New StringFilterItem("IDAgrupacion", data.IDAgrupacion))
                If Length(strOrden) > 0 Then
                    strOrden = "IDAgrupacion," & strOrden
                Else
                    strOrden = "IDAgrupacion"
                End If
            Case Else
                f.Add(New StringFilterItem("IDCContable", data.IDCContable))
                If Length(strOrden) > 0 Then
                    strOrden = "IDCContable," & strOrden
                Else
                    strOrden = "IDCContable"
                End If
        End Select

        f.Add(New NumberFilterItem("IDPeriodo", FilterOperator.LessThanOrEqual, data.IDPeriodo))
        dvPresup = New DataView(data.Presupuestos, f.Compose(New AdoFilterComposer), strOrden, DataViewRowState.CurrentRows)

        Importes = New PresupuestoAnaliticoCont.DataImportes
        Dim i As Integer
        For i = 0 To dvPresup.Count - 1
            If dvPresup(i)("IDPeriodo") < data.IDPeriodo Then
                Importes.ImporteAcumulado = Importes.ImporteAcumulado + dvPresup(i)("Importe1")
            Else
                Importes.Importe = Importes.Importe + dvPresup(i)("Importe1")
                Importes.ImporteAcumulado = Importes.ImporteAcumulado + dvPresup(i)("Importe1")
            End If
        Next

        Return Importes
    End Function

    ''' <summary>
    ''' Sums SaldoA for one account by period: a row of IDPeriodoFinal adds to both totals, earlier
    ''' rows add only to the accumulated one, and later rows are skipped. The centre filter applies
    ''' only when analytics is on and a centre is given. Otherwise the balances of all centres of
    ''' the account are summed, including rows with no centre.
    ''' </summary>
    <Task()> Public Shared Function ObtenerSaldos(ByVal data As PresupuestoAnaliticoCont.DataObtenerSaldos, ByVal services As ServiceProvider) As PresupuestoAnaliticoCont.DataImportes
        Dim drSaldos() As DataRow
        Dim parAnalitica As ParametroAnalitica
        Dim f As New Filter
        f.Add(New StringFilterItem("Cuenta", data.IDCContable))

        parAnalitica = services.GetService(Of ParametroAnalitica)()
        If parAnalitica.AplicarAnalitica AndAlso Length(data.IDCentroCoste) > 0 Then
            f.Add(New StringFilterItem("IDCentroCoste", data.IDCentroCoste))
        End If

        Dim Importes As New PresupuestoAnaliticoCont.DataImportes
        Dim strFilter As String = f.Compose(New AdoFilterComposer)
        drSaldos = data.Saldos.Select(strFilter, "IDPeriodo")

        ' When no balance row matches, the DataImportes is returned as it was created.
        If Not IsNothing(drSaldos) AndAlso drSaldos.Length > 0 Then
            Dim i As Integer
            For i = 0 To drSaldos.Length - 1
                If drSaldos(i)("IDPeriodo") = data.IDPeriodoFinal Then
                    Importes.Importe += drSaldos(i)("SaldoA")
                    Importes.ImporteAcumulado += drSaldos(i)("SaldoA")
                ElseIf drSaldos(i)("IDPeriodo") < data.IDPeriodoFinal Then
                    Importes.ImporteAcumulado += drSaldos(i)("SaldoA")
                End If
            Next
        End If

        Return Importes
    End Function

    ''' <summary>
    ''' Runs ObtenerSaldos for every plan-contable account of the given exercise and grouping and
    ''' adds their totals together. This writes each account into data.IDCContable, so the caller's
    ''' object ends up holding the last account processed.
    ''' </summary>
    <Task()> Public Shared Function ObtenerSaldosAgrupacion(ByVal data As PresupuestoAnaliticoCont.DataObtenerSaldos, ByVal services As ServiceProvider) As PresupuestoAnaliticoCont.DataImportes
        Dim Importes As New PresupuestoAnaliticoCont.DataImportes

        ' Without both an exercise and a grouping, no accounts are read and the DataImportes is
        ' returned as created.
        If Length(data.IDEjercicio) > 0 AndAlso Length(data.IDAgrupacion) > 0 Then
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            f.Add(New StringFilterItem("IDAgrupacion", data.IDAgrupacion))

            Dim dtCuentas As DataTable = New PlanContable().Filter(f, Nothing, Nothing)
            For Each drCuenta As DataRow In dtCuentas.Rows
                data.IDCContable = drCuenta("IDCContable")
                Dim ImportesCuenta As PresupuestoAnaliticoCont.DataImportes = ProcessServer.ExecuteTask(Of PresupuestoAnaliticoCont.DataObtenerSaldos, PresupuestoAnaliticoCont.DataImportes)(AddressOf ObtenerSaldos, data, services)
                Importes.Importe += ImportesCuenta.Importe
                Importes.ImporteAcumulado += ImportesCuenta.ImporteAcumulado
            Next
        End If

        Return Importes
    End Function


#End Region


End Class
