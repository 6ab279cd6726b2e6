' Evaluates a configurable balance-sheet template. A caller assigns BalanceInfoRequest,
' DataViewEvaluacion and optionally BalanceInfoResult, then calls EvaluarBalance, which loads the
' report titles and branches into either the accumulated/period path or the equity path. The
' accumulated/period path first lays out the result columns. For each column it then loads account
' balances, picks the template field CampoImporte, writes special amounts and calls the
' overridable EvaluarLineasBalance, and it ends with labels and optional variation percentages.
' The equity path loads its tables once and calls the hook once per equity account. Subclasses
' compute template lines through S, SD, P, PPas, I, Porc, SCP, CP and TIG, which read the
' per-column state set here.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.ApplicationService
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE.DatabaseBusinessEngine
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Callers must assign BalanceInfoRequest before EvaluarBalance, because its setter derives the
''' column count, currency flag and special-amounts view that the evaluation reads, and nearly every
''' method dereferences the request. Option Compare Text makes every = and &lt;&gt; between strings
''' in this class case-insensitive, including the account comparisons inside the LINQ queries.
''' </summary>
Public MustInherit Class EvaluadorBalance

    Protected CampoImporte, CampoDetalle, CampoNotas As String
    ''' <summary>
    ''' Distinct NumeroTexto values gathered by S from the notes rows of every account it is asked
    ''' about; entries are only ever added, so the list grows across all calls to S for the life of
    ''' the instance.
    ''' </summary>
    Protected lstNotas As List(Of Object) = New List(Of Object)
    ''' <summary>
    ''' mcolInfo is the column currently being evaluated; GetCampoSaldo, SD, NuevoDetalle,
    ''' ObtenerSaldosDiario, CalcularPorcentajes and SettingsEtiquetaCols all read it, so it must be
    ''' assigned before any of them run. mintNumeroColumnas bounds every scan over the result
    ''' Columnas array, and mblnMonedaA selects SaldoA or SaldoB in GetCampoSaldo.
    ''' </summary>
    Protected mcolInfo As ColumnasInfo, mintNumeroColumnas As Integer, mblnMonedaA As Boolean
    ''' <summary>
    ''' mdtSaldosDiarioContable holds the balances behind the current column and is replaced
    ''' whenever a column reloads; in the equity path it holds the initial equity balances instead.
    ''' mdtNotasMemoria is loaded once, on the first column of a period report with notes, and then
    ''' feeds S.
    ''' </summary>
    Protected mdvImportesEspeciales As DataView, mdtSaldosDiarioContable As DataTable, mdtNotasMemoria As DataTable
    ''' <summary>
    ''' Exercise identifiers: the current one comes from the request, the previous and tax ones from
    ''' links on the current exercise's row, and each stays Nothing when its option is off or its
    ''' link is empty.
    ''' </summary>
    Protected mstrEjercicioActual, mstrEjercicioAnterior, mstrEjercicioTributario As String
    ''' <summary>
    ''' Bounds of the current, tax and previous exercises; any bound not loaded keeps Date's default
    ''' value, which GetPosicionCols and its sibling methods treat as "no date given".
    ''' </summary>
    Protected mdFechaDesdeEjActual, mdFechaHastaEjActual, mdFechaDesdeEjActualTributario, mdFechaHastaEjActualTributario As Date, mdFechaDesdeEjAnterior, mdFechaHastaEjAnterior As Date
    ''' <summary>
    ''' Equity-path tables: change amounts read by CP, income and expense totals read by TIG, the
    ''' equity accounts iterated one by one, and the change types. mdtCambiosPatrimonio is also used
    ''' by period reports split by equity change, where it is fetched only if still Nothing.
    ''' </summary>
    Protected mdtImportesCambiosPatrimonio, mdtSaldosTotIngresoGasto, mdtCuentasPatrimonio, mdtCambiosPatrimonio As DataTable
    ''' <summary>
    ''' mIDCuentaPatrimonio is the equity account being evaluated, set before each hook call in the
    ''' equity path and used as a filter by SCP, CP and TIG; mIDCambioPatrimonio is the equity
    ''' change of the current column, used by S when PorCambioPatrimonio is on.
    ''' </summary>
    Protected mIDCuentaPatrimonio As String, mIDCambioPatrimonio As String
    ''' <summary>
    ''' Exercise IDs at positions 0, 1 and 2 of the exercise list returned for the equity report;
    ''' the latter two stay Nothing when the list is shorter, which SCP tests through Length.
    ''' </summary>
    Protected mEjercicio As String, mEjercicio_Menos_1 As String, mEjercicio_Menos_2 As String
    Protected mobjBalanceInfoRequest As BalancePersonalizadoInfoRequest, mobjBalanceInfoResult As BalancePersonalizadoInfoResult
    ''' <summary>
    ''' mdvPlantillaBalance is the caller's template view, whose RowFilter is rewritten many times
    ''' during evaluation; mdtDetalleSaldos is rebuilt for each accumulated or period evaluation and
    ''' holds one row per sub-account recorded by NuevoDetalle.
    ''' </summary>
    Protected mdvPlantillaBalance As DataView, mdtDetalleSaldos As DataTable

    ''' <summary>
    ''' Hook called once per evaluated column in accumulated and period reports and once per equity
    ''' account in equity reports; the base does nothing. Any exception it throws is caught by the
    ''' caller, which sets CancelarImpresion and MensajeError, returns False and skips the remaining
    ''' columns or accounts.
    ''' </summary>
    Protected Overridable Sub EvaluarLineasBalance()
    End Sub

    ''' <summary>
    ''' Returns the balance table loaded for the most recently evaluated column, or the equity
    ''' initial balances after an equity evaluation; Nothing before any evaluation has loaded data.
    ''' </summary>
    Public ReadOnly Property SaldosDiarioContable() As DataTable
        Get
            Return mdtSaldosDiarioContable
        End Get
    End Property

    Public Property BalanceInfoRequest() As BalancePersonalizadoInfoRequest
        Get
            Return mobjBalanceInfoRequest
        End Get
        Set(ByVal value As BalancePersonalizadoInfoRequest)
            ' Assigning the request recomputes the derived state, so changing properties on the
            ' same request object afterwards leaves mintNumeroColumnas, mblnMonedaA and
            ' mdvImportesEspeciales as they were until the request is assigned again.
            mobjBalanceInfoRequest = value
            ' NColumnas sizes the Columnas array in SettingsPosicionCols and is the upper bound of
            ' every loop that scans it.
            mintNumeroColumnas = mobjBalanceInfoRequest.NColumnas
            mblnMonedaA = (mobjBalanceInfoRequest.TipoMoneda = enumbpTipoMoneda.MonedaA)
            ' A new view over the request's special amounts; EvaluarBalances_Acumulado_o_PorMeses
            ' walks it by index for every column to overwrite template amounts with their
            ' Expresion values.
            mdvImportesEspeciales = New DataView(mobjBalanceInfoRequest.ImportesEspeciales)
        End Set
    End Property

    ''' <summary>
    ''' Optional: EvaluarBalance creates an empty result when this is Nothing and the template has
    ''' rows. The result's Columnas array, titles, CancelarImpresion and MensajeError are filled
    ''' during evaluation, and an existing Columnas array is reused rather than replaced.
    ''' </summary>
    Public Property BalanceInfoResult() As BalancePersonalizadoInfoResult
        Get
            Return mobjBalanceInfoResult
        End Get
        Set(ByVal value As BalancePersonalizadoInfoResult)
            mobjBalanceInfoResult = value
        End Set
    End Property

    ''' <summary>
    ''' The template rows to evaluate. Evaluation rewrites this view's RowFilter several times and
    ''' leaves it filtered on Tipo, so a filter the caller set beforehand does not survive the call.
    ''' </summary>
    Public Property DataViewEvaluacion() As DataView
        Get
            Return mdvPlantillaBalance
        End Get
        Set(ByVal value As DataView)
            mdvPlantillaBalance = value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the balance-table field that S and SD read for the current column. In accumulated
    ''' reports Posicion 1 to 13 maps to month fields 0 to 12 and Posicion 14 to Saldo. When no
    ''' cost, management or analytic bound is set, a D or H suffix picks the debit or credit part:
    ''' Posicion 3 with tbDebe gives 2D, but plain 2 once any bound is set. Other reports use SaldoD
    ''' or SaldoH for debit and credit and otherwise SaldoA or SaldoB by currency.
    ''' </summary>
    Protected Overridable Function GetCampoSaldo(ByVal intTipo As enumtbTipo) As String

        If mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado Then

            ' Posicion minus one names the month field and position 14 the full balance; a
            ' Posicion outside 1 to 14 matches no case and the name starts out as Nothing.
            Select Case mcolInfo.Posicion
                Case 1
                    GetCampoSaldo = "0"
                Case 2
                    GetCampoSaldo = "1"
                Case 3
                    GetCampoSaldo = "2"
                Case 4
                    GetCampoSaldo = "3"
                Case 5
                    GetCampoSaldo = "4"
                Case 6
                    GetCampoSaldo = "5"
                Case 7
                    GetCampoSaldo = "6"
                Case 8
                    GetCampoSaldo = "7"
                Case 9
                    GetCampoSaldo = "8"
                Case 10
                    GetCampoSaldo = "9"
                Case 11
                    GetCampoSaldo = "10"
                Case 12
                    GetCampoSaldo = "11"
                Case 13
                    GetCampoSaldo = "12"
                Case 14
                    GetCampoSaldo = "Saldo"
            End Select

            ' All fourteen range bounds must be empty for the suffix to be added; a single
            ' non-empty bound keeps the plain field name for every type.
            If (Length(mobjBalanceInfoRequest.CCosteDesde) = 0 AndAlso Length(mobjBalanceInfoRequest.CCosteHasta) = 0 AndAlso Length(mobjBalanceInfoRequest.CGestionDesde) = 0 AndAlso Length(mobjBalanceInfoRequest.CGestionHasta) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica1Desde) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica1Hasta) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica2Desde) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica2Hasta) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica3Desde) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica3Hasta) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica4Desde) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica4Hasta) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica5Desde) = 0 AndAlso Length(mobjBalanceInfoRequest.NivelAnalitica5Hasta) = 0) Then
                If (intTipo = enumtbTipo.tbDebe) Then
                    GetCampoSaldo = GetCampoSaldo & "D"
                End If
                If (intTipo = enumtbTipo.tbHaber) Then
                    GetCampoSaldo = GetCampoSaldo & "H"
                End If
            End If
        Else
            ' Debit and credit types ignore the currency option; every other type reads the
            ' currency A or currency B balance according to mblnMonedaA.
            If ((intTipo = enumtbTipo.tbDebe) OrElse (intTipo = enumtbTipo.tbHaber)) Then
                If intTipo = enumtbTipo.tbDebe Then
                    GetCampoSaldo = "SaldoD"
                Else
                    GetCampoSaldo = "SaldoH"
                End If
            ElseIf mblnMonedaA = True Then
                GetCampoSaldo = "SaldoA"
            Else
                GetCampoSaldo = "SaldoB"
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns the summed balance of one account for the current column and, as a side effect,
    ''' records the note numbers of that account in lstNotas. Note rows match by prefix, so account
    ''' 57 picks up notes of 570 and 5700001, while balance rows must equal the account exactly,
    ''' compared case-insensitively. Example: two rows for account 570 holding 100 and -30 in the
    ''' chosen field give 70.
    ''' </summary>
    Protected Overridable Function S(ByVal strCuenta As String, ByVal intTipo As enumtbTipo) As Double

        ' añadido 22-noviembre-2005
        If Not mdtNotasMemoria Is Nothing AndAlso mdtNotasMemoria.Rows.Count > 0 Then
            ' Selects notes whose Cuenta starts with the requested account's characters, taking as
            ' many leading characters as the account has.
            Dim linq = From row In mdtNotasMemoria Where Left(row.Field(Of String)("Cuenta"), Length(strCuenta)) = strCuenta Order By "NumeroTexto" Select row
            Dim dr As DataRow
            For Each dr In linq
                ' Contains keeps each note number once, whichever account first brought it in.
                If Not lstNotas.Contains(dr("NumeroTexto")) Then
                    lstNotas.Add(dr("NumeroTexto"))
                End If
            Next
        End If

        ' With no balances loaded the result is 0, but the notes above have already been collected
        ' for this account.
        If IsNothing(mdtSaldosDiarioContable) OrElse mdtSaldosDiarioContable.Rows.Count = 0 Then Return 0

        Dim strCampoSaldo As String = GetCampoSaldo(intTipo)

        ' *******************************
        ' SALDO DE LA CUENTA
        ' *******************************
        Dim lstSaldo = From row In mdtSaldosDiarioContable Where Not row.IsNull("Cuenta") AndAlso row("Cuenta") = strCuenta Select row
        ' CDbl converts each field value of the matching rows; a DBNull in the chosen field raises
        ' an exception, which surfaces from EvaluarLineasBalance as an evaluation error for the
        ' whole balance.
        S = lstSaldo.Sum(Function(row) CDbl(row(strCampoSaldo)))

        ' When splitting by equity change, the sum is recomputed over only the rows tagged with
        ' the current column's change, replacing the total just computed; rows with a null
        ' IDPatrimonio are excluded from it.
        If mobjBalanceInfoRequest.PorCambioPatrimonio Then
            S = (From row In mdtSaldosDiarioContable Where Not row.IsNull("Cuenta") AndAlso row("Cuenta") = strCuenta AndAlso Not row.IsNull("IDPatrimonio") AndAlso row("IDPatrimonio") = mIDCambioPatrimonio).Sum(Function(row) CDbl(row(strCampoSaldo)))
        End If

        ' For tbPas a negative balance becomes 0, so this type only ever yields 0 or a positive
        ' figure.
        If (intTipo = enumtbTipo.tbPas) AndAlso (S < 0) Then S = 0

    End Function

    ''' <summary>
    ''' Returns the formatted detail text for one account in the current column, or an empty string
    ''' when detail display is off, no balances are loaded or no field name applies. The text lists
    ''' the contributing sub-accounts, one per line, as built by NuevoDetalle for the column's end
    ''' date.
    ''' </summary>
    Protected Overridable Function SD(ByVal strCuenta As String, ByVal intTipo As enumtbTipo) As String
        ' *******************************
        ' DETALLE DE LA CUENTA.
        ' *******************************
        SD = String.Empty

        If (mobjBalanceInfoRequest.MostrarDetalle = True) Then
            If (Not (IsNothing(mdtSaldosDiarioContable) OrElse mdtSaldosDiarioContable.Rows.Count <= 0)) Then
                Dim strCampoSaldo As String = Me.GetCampoSaldo(intTipo)

                If (Length(strCampoSaldo) > 0) Then
                    SD = Me.NuevoDetalle(strCuenta, strCampoSaldo, mcolInfo.FechaHasta)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Keeps only the side of the balance named by strDH: D discards negative results and H
    ''' discards positive ones. With S giving -50, P("D") is 0 and P("H") is -50; any other strDH
    ''' returns S unchanged, and lowercase d or h also match under text comparison.
    ''' </summary>
    Protected Overridable Function P(ByVal strDH As String, ByVal strCuenta As String, ByVal intTipo As enumtbTipo) As Double
        ' *******************************
        ' GASTOS E INGRESOS
        ' *******************************
        P = S(strCuenta, intTipo)
        If ((strDH = "D") AndAlso (P < 0)) Then P = 0
        If ((strDH = "H") AndAlso (P > 0)) Then P = 0

    End Function

    ''' <summary>
    ''' Credit-side balance as a positive figure: an S of -50 gives 50, an S of 40 gives 0.
    ''' </summary>
    Protected Overridable Function PPas(ByVal strCuenta As String, ByVal intTipo As enumtbTipo) As Double
        '*********************************
        ' PERDIDAS Y GANANCIAS (Devuelve el saldo en valor absoluto)
        '*********************************
        PPas = Math.Abs(P("H", strCuenta, intTipo))
    End Function

    ''' <summary>
    ''' Sums CampoImporte over every template row whose ID equals strID. It builds a fresh view on
    ''' the underlying table, so the template view's current RowFilter does not hide any row, and
    ''' null amounts count as 0. The value read is whatever the referenced rows hold at call time,
    ''' so a line must be evaluated before another line invokes it. Example: two rows with ID A1
    ''' holding 100 and -40 give 60.
    ''' </summary>
    Protected Overridable Function I(ByVal strID As String) As Double
        '*******************************
        ' INVOCAR LÍNEA DEL BALANCE.
        '*******************************
        Dim ltfFiltro As New Filter
        ' Several template lines may share one ID; all of them are summed, and the Secuencia,DH
        ' sort only orders the walk.
        ltfFiltro.Add(New StringFilterItem("ID", FilterOperator.Equal, strID))
        Dim strFiltro As String = ltfFiltro.Compose(New AdoFilterComposer)
        Dim dvLineas As New DataView(mdvPlantillaBalance.Table, strFiltro, "Secuencia,DH", DataViewRowState.CurrentRows)
        I = 0
        Dim drwImporte As DataRowView
        For Each drwImporte In dvLineas
            I += Nz(drwImporte(Me.CampoImporte), 0)
        Next
    End Function

    ''' <summary>
    ''' Applies a whole-number percentage to S; the / operator divides as Double, so 15 becomes 0.15
    ''' and an S of 200 yields 30.
    ''' </summary>
    Protected Overridable Function Porc(ByVal intPorcentaje As Integer, ByVal strCuenta As String, ByVal intTipo As enumtbTipo) As Double
        Porc = S(strCuenta, intTipo) * (intPorcentaje / 100)
    End Function

    ''' <summary>
    ''' Equity balance of the current equity account for one exercise; an empty IDEjercicio returns
    ''' 0. The stored balance comes from the first row matching account and exercise, with the sign
    ''' of SaldoA flipped. For tbSaldoCuentaPatrimonio the stored value is kept only for the oldest
    ''' exercise on the report, and the other exercises return SaldoSumaIdentificadores. With
    ''' exercises E, E1 and E2, E2 reads the table while E1 and E return the passed sum. With only E
    ''' and E1, E1 reads the table and E returns the sum.
    ''' </summary>
    Protected Function SCP(ByVal Tipo As enumtbTipo, ByVal IDEjercicio As String, Optional ByVal SaldoSumaIdentificadores As Double = 0) As Double
        SCP = 0
        Dim drSaldosPatrimonio() As DataRow

        ' Comprobar si se ha pasado el IDEjercicio
        If Length(IDEjercicio) = 0 Then Exit Function

        ' Comprobar si existen Saldos del Patrimonio
        If Not (mdtSaldosDiarioContable Is Nothing OrElse mdtSaldosDiarioContable.Rows.Count = 0) Then
            ' Si se ha pasado una Cuenta de Patrimonio
            Dim fltFiltroSaldosPatrimonio As New Filter
            ' Restricted to the equity account set by the equity loop, so SCP is meaningful only
            ' when called from EvaluarLineasBalance during that loop.
            fltFiltroSaldosPatrimonio.Add(New StringFilterItem("IDCuentaPatrimonio", mIDCuentaPatrimonio))
            fltFiltroSaldosPatrimonio.Add(New StringFilterItem("Ejercicio", IDEjercicio))
            Dim strFiltroSaldosPatrimonio As String = fltFiltroSaldosPatrimonio.Compose(New AdoFilterComposer)
            drSaldosPatrimonio = mdtSaldosDiarioContable.Select(strFiltroSaldosPatrimonio)
            Dim strCampoSaldo As String = String.Empty
            If Not (drSaldosPatrimonio Is Nothing OrElse drSaldosPatrimonio.Length = 0) Then
                ' Only the first matching row is read; SaldoA is negated, so a stored -800 is
                ' returned as 800.
                SCP = -1 * drSaldosPatrimonio(0)("SaldoA")
            End If
        End If

        ' The caller-supplied sum replaces the stored value only for this type; every other type
        ' keeps the stored balance computed above.
        If Tipo = enumtbTipo.tbSaldoCuentaPatrimonio Then
            If IDEjercicio = mEjercicio_Menos_1 And Length(mEjercicio_Menos_2) > 0 Then
                SCP = SaldoSumaIdentificadores
            ElseIf IDEjercicio = mEjercicio And Length(mEjercicio_Menos_1) > 0 Then
                SCP = SaldoSumaIdentificadores
            End If
        End If
    End Function

    ''' <summary>
    ''' Amount of one equity change for the current equity account and exercise, taken from the
    ''' first matching change row with the sign of SaldoA flipped; 0 when no row matches.
    ''' </summary>
    Protected Function CP(ByVal IDCambioPatrimonio As String, ByVal IDEjercicio As String) As Double
        ' *****************************************************
        ' ASOCIAR UNA CUENTA CONTABLE CON UN CUENTA DE PATRIMONIO
        ' *****************************************************
        Dim fltFiltroSaldosPatrimonio As New Filter
        fltFiltroSaldosPatrimonio.Add(New StringFilterItem("IDCuentaPatrimonio", mIDCuentaPatrimonio))
        fltFiltroSaldosPatrimonio.Add(New StringFilterItem("Ejercicio", IDEjercicio))
        fltFiltroSaldosPatrimonio.Add(New StringFilterItem("IDCambioPatrimonio", IDCambioPatrimonio))

        Dim strFiltro As String = fltFiltroSaldosPatrimonio.Compose(New AdoFilterComposer)
        ' Reads mdtImportesCambiosPatrimonio, which only EvaluarBalances_Patrimonio loads, so CP
        ' is meant for equity reports.
        Dim drSaldosPatrimonio() As DataRow = mdtImportesCambiosPatrimonio.Select(strFiltro)

        If drSaldosPatrimonio Is Nothing OrElse drSaldosPatrimonio.Length = 0 Then Return 0

        Return -1 * drSaldosPatrimonio(0)("SaldoA")
    End Function

    ''' <summary>
    ''' Total of income and expense for the current equity account and exercise, with the sign of
    ''' the first matching row's SaldoA flipped. It returns 0 for an empty exercise, for a missing
    ''' or empty totals table, or when no row matches.
    ''' </summary>
    Protected Function TIG(ByVal IDEjercicio As String) As Double
        ' *****************************************************
        ' ASOCIAR UNA CUENTA de Pérdidas y Ganancias con una Cuenta de Patrimonio
        ' *****************************************************
        If Length(IDEjercicio) = 0 Then Return 0

        If mdtSaldosTotIngresoGasto Is Nothing OrElse mdtSaldosTotIngresoGasto.Rows.Count = 0 Then Return 0

        Dim fltFiltroSaldosPatrimonio As New Filter
        fltFiltroSaldosPatrimonio.Add(New StringFilterItem("IDCuentaPatrimonio", mIDCuentaPatrimonio))
        fltFiltroSaldosPatrimonio.Add(New StringFilterItem("Ejercicio", IDEjercicio))

        Dim strFiltro As String = fltFiltroSaldosPatrimonio.Compose(New AdoFilterComposer)
        Dim drSaldosPatrimonio() As DataRow = mdtSaldosTotIngresoGasto.Select(strFiltro)
        Dim strCampoSaldo As String = String.Empty
        If drSaldosPatrimonio Is Nothing OrElse drSaldosPatrimonio.Length = 0 Then Return 0

        Return -1 * drSaldosPatrimonio(0)("SaldoA")

    End Function

    ''' <summary>
    ''' Builds the empty detail table that NuevoDetalle fills, with one row per sub-account (and per
    ''' date outside accumulated reports). Accumulated reports get fourteen DetalleN columns, where
    ''' N is the column Posicion minus one, matching the fourteen positions GetCampoSaldo knows.
    ''' Other reports get a single Saldo column.
    ''' </summary>
    Private Function CrearDetalleSaldos() As DataTable
        ' ********************************************************
        ' Crear la Estructura de la Tabla del Detalle de Saldos.
        ' ********************************************************
        Dim dt As New DataTable
        With dt
            .Columns.Add("IDEjercicio", GetType(String))
            .Columns.Add("IDCContable", GetType(String))
            .Columns.Add("Fecha", GetType(Date))

            ' The structure depends on the request's report type when the table is built;
            ' NuevoDetalle writes DetalleN or Saldo according to the same test.
            If mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado Then
                .Columns.Add("Detalle0", GetType(String))
                .Columns.Add("Detalle1", GetType(String))
                .Columns.Add("Detalle2", GetType(String))
                .Columns.Add("Detalle3", GetType(String))
                .Columns.Add("Detalle4", GetType(String))
                .Columns.Add("Detalle5", GetType(String))
                .Columns.Add("Detalle6", GetType(String))
                .Columns.Add("Detalle7", GetType(String))
                .Columns.Add("Detalle8", GetType(String))
                .Columns.Add("Detalle9", GetType(String))
                .Columns.Add("Detalle10", GetType(String))
                .Columns.Add("Detalle11", GetType(String))
                .Columns.Add("Detalle12", GetType(String))
                .Columns.Add("Detalle13", GetType(String))
            Else
                .Columns.Add("Saldo", GetType(String))
            End If
        End With

        Return dt
    End Function

    ''' <summary>
    ''' Builds the multi-line detail text for an account in the current column and records each
    ''' contributing sub-account in mdtDetalleSaldos; only Real columns produce text, other kinds
    ''' return an empty string. The exercise is the current one, switched to the previous or tax
    ''' exercise when the column's start and end years match that exercise. The exercise row
    ''' supplies the sub-account length (DigitosAuxiliar) and the currency whose decimals round the
    ''' amounts.
    ''' </summary>
    Private Function NuevoDetalle(ByVal strCuenta As String, ByVal strCampoSaldo As String, ByVal dFechaSaldo As Date) As String
        ' ********************************************************
        ' Insertar en Detalle
        ' ********************************************************

        Dim objBusinessProcess As New ServiceProvider
        Dim ltfSaldoAntes As New Filter   ' Upgrade 30/06/2005
        Dim strNuevoDetalle As String = String.Empty, strDet As String, strDetalle As String = String.Empty
        Dim intAux As Integer
        Dim drDetalleSaldos() As DataRow

        ' recuperar el valor del campo Moneda
        Dim intDecimalesMonedaA As Integer
        Dim intDigitosAuxiliar As Integer
        Select Case mcolInfo.Columna
            Case enumbpTipoColumna.Real

                Dim strEjercicio As String = mstrEjercicioActual
                ' The test compares years only: a column whose start and end years equal those of
                ' the previous exercise reads the previous exercise. The tax test runs second, so
                ' it wins when both match.
                If mobjBalanceInfoRequest.ColumnaAñoAnterior AndAlso Year(mcolInfo.FechaDesde) = Year(mdFechaDesdeEjAnterior) AndAlso Year(mcolInfo.FechaHasta) = Year(mdFechaHastaEjAnterior) Then
                    strEjercicio = mstrEjercicioAnterior
                End If
                If mobjBalanceInfoRequest.EjercicioTributario AndAlso Year(mcolInfo.FechaDesde) = Year(mdFechaDesdeEjActualTributario) AndAlso Year(mcolInfo.FechaHasta) = Year(mdFechaHastaEjActualTributario) Then
                    strEjercicio = mstrEjercicioTributario
                End If

                Dim dtEjercicioActual As DataTable

                ' When no exercise is resolved or its row is missing, DigitosAuxiliar and the
                ' decimals stay 0, so xRound rounds amounts to whole units and the blank padding
                ' after each account code shrinks to nothing.
                If Length(strEjercicio) > 0 Then
                    Dim objEjercicio As New EjercicioContable
                    dtEjercicioActual = objEjercicio.SelOnPrimaryKey(strEjercicio)
                    If Not IsNothing(dtEjercicioActual) AndAlso dtEjercicioActual.Rows.Count > 0 Then

                        ' DigitosAuxiliar is the full sub-account length, used both to widen short
                        ' accounts into a range and to align account codes in the text.
                        intDigitosAuxiliar = CInt(dtEjercicioActual.Rows(0)("DigitosAuxiliar"))

                        ' obtener los decimales de la moneda "A".
                        Dim datosMoneda As New Moneda.DatosObtenerMoneda()
                        datosMoneda.IDMoneda = dtEjercicioActual.Rows(0)("MonedaA")
                        ' The currency lookup runs through ProcessServer.ExecuteTask with the same
                        ' ServiceProvider that later supplies the account master cache.
                        intDecimalesMonedaA = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, datosMoneda, objBusinessProcess).NDecimalesImporte
                    End If
                End If

                intAux = 1
                If mobjBalanceInfoRequest.ColumnaAñoAnterior Then
                    If (strEjercicio = mstrEjercicioActual) Then
                        intAux = 2
                    Else
                        intAux = 1
                    End If
                End If

                If mobjBalanceInfoRequest.EjercicioTributario Then
                    If (strEjercicio = mstrEjercicioActual) Then
                        intAux = 2
                    Else
                        intAux = 1
                    End If
                End If

                Dim ltfSaldo As New Filter
                ' General balances given an account of six characters or fewer select its whole
                ' range of sub-accounts: with DigitosAuxiliar 8, account 430 becomes 43000000 to
                ' 43099999. Other balance types and longer accounts use an exact match.
                If mobjBalanceInfoRequest.TipoBalance = enumbpTipoBalance.General AndAlso Length(strCuenta) <= 6 Then
                    Dim strCuentaDesde As String = strCuenta & Replace(Space(intDigitosAuxiliar - Length(strCuenta)), Space(1), "0")
                    Dim strCuentaHasta As String = strCuenta & Replace(Space(intDigitosAuxiliar - Length(strCuenta)), Space(1), "9")
                    ltfSaldo.Add(New StringFilterItem("Cuenta", FilterOperator.GreaterThanOrEqual, strCuentaDesde))
                    ltfSaldo.Add(New StringFilterItem("Cuenta", FilterOperator.LessThanOrEqual, strCuentaHasta))
                Else
                    ' Exact account match; with the condition below, non-General balance types
                    ' accept every returned row whose SaldoA is not 0.
                    ltfSaldo.Add(New StringFilterItem("Cuenta", strCuenta))
                End If
                ' ************************************
                ' Cargar la Información en el Detalle.
                ' ************************************
                ' obtener la clase con la que se trabaja para visualizar los datos.
                Dim dciDatosMaestros As EntityInfoCache(Of PlanContableInfo) = objBusinessProcess.GetService(Of EntityInfoCache(Of PlanContableInfo))()

                Dim strSort As String = ltfSaldo.Compose(New AdoFilterComposer)
                ' Rows come back ordered by Cuenta, so the text lists sub-accounts in ascending
                ' code order.
                Dim drwsSaldos As DataRow() = mdtSaldosDiarioContable.Select(strSort, "Cuenta")
                For Each drwSaldo As DataRow In drwsSaldos
                    ' Rows are skipped when SaldoA is 0, whatever field is being reported. For
                    ' General balances only accounts longer than six characters that start with
                    ' the requested account qualify, which leaves out accounts of six characters
                    ' or fewer.
                    If (drwSaldo("SaldoA") <> 0) AndAlso _
                        ( _
                            (mobjBalanceInfoRequest.TipoBalance = enumbpTipoBalance.General AndAlso Left(drwSaldo("Cuenta"), Length(strCuenta)) = strCuenta AndAlso Length(drwSaldo("Cuenta")) > 6) _
                            OrElse (mobjBalanceInfoRequest.TipoBalance <> enumbpTipoBalance.General) _
                        ) Then
                        ' comprobar si ya se ha añadido este registro al Detalle.
                        ltfSaldoAntes.Clear()
                        ' Looks for an existing detail row for this sub-account. Outside
                        ' accumulated reports the date is part of the key, so each column end date
                        ' gets its own row, while accumulated reports keep one row per sub-account
                        ' across all columns.
                        ltfSaldoAntes.Add(New StringFilterItem("IDCContable", drwSaldo("Cuenta")))
                        If Not (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado) Then
                            ltfSaldoAntes.Add(New DateFilterItem("Fecha", dFechaSaldo))
                        End If
                        Dim strFiltro As String = ltfSaldoAntes.Compose(New AdoFilterComposer)
                        drDetalleSaldos = mdtDetalleSaldos.Select(strFiltro)
                        ' First time this sub-account appears for the key: a row is added holding
                        ' the balance in DetalleN (accumulated) or Saldo, plus the column end date
                        ' and the exercise.
                        If IsNothing(drDetalleSaldos) OrElse drDetalleSaldos.Length = 0 Then
                            ' ***********************************************************************
                            ' Insertar el Detalle de los Saldos del Balance.
                            ' ***********************************************************************
                            ' Insertar una línea nueva.
                            Dim drDetalleSaldosNew As DataRow = mdtDetalleSaldos.NewRow()
                            ' IDCContable is the key used by the duplicate check above, and Fecha
                            ' is the current column's end date.
                            drDetalleSaldosNew("IDCContable") = drwSaldo("Cuenta")
                            drDetalleSaldosNew("Fecha") = dFechaSaldo
                            If mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado Then
                                drDetalleSaldosNew("Detalle" & strCampoSaldo) = drwSaldo(strCampoSaldo)
                            Else
                                drDetalleSaldosNew("Saldo") = drwSaldo(strCampoSaldo)
                            End If
                            drDetalleSaldosNew("IDEjercicio") = strEjercicio

                            ' The row is added before formatting, and the amount printed is read
                            ' back from the row just added.
                            mdtDetalleSaldos.Rows.Add(drDetalleSaldosNew)
                            Dim strDescCContable As String = String.Empty
                            ' The account description is fetched only for period reports;
                            ' accumulated reports print the code with an empty description padded
                            ' by underscores.
                            If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Periodos) Then
                                Dim cco As PlanContableInfo = dciDatosMaestros.GetEntity(strEjercicio, drDetalleSaldosNew("IDCContable"))
                                strDescCContable = Trim(cco.DescCContable)
                            End If

                            ' Every line after the first is appended; strDetalle was set when the
                            ' first line was built and names the field the amount is read from.
                            If (Length(strNuevoDetalle) > 0) Then
                                ' The amount is rounded to the currency's decimals, formatted with
                                ' group separators and two decimals, then left-padded with
                                ' underscores to 15 characters: 1234.5 becomes 1,234.50
                                ' (separators follow the current culture) preceded by seven
                                ' underscores.
                                strDet = Format(xRound(Nz(drDetalleSaldosNew(strDetalle), 0), intDecimalesMonedaA), "##,##0.00")

                                If (15 - Length(strDet)) > 0 Then
                                    strDet = Replace(Space(15 - Length(strDet)), Space(1), "_") & strDet
                                End If

                                ' Each line holds the account, blanks up to DigitosAuxiliar, two
                                ' blanks, the description cut to 40 characters and padded with
                                ' underscores to 40, two more underscores, the 15-character amount
                                ' and a line break. With DigitosAuxiliar 8, account 43000001 and
                                ' description ABC, the description is followed by 39 underscores
                                ' before the padded amount.
                                intAux = 40 - Length(strDescCContable)
                                If intAux < 0 Then intAux = 0
                                Dim intNumBlancos As Integer = intDigitosAuxiliar - Length(drDetalleSaldosNew("IDCContable"))
                                If intNumBlancos < 0 Then intNumBlancos = 0
                                strNuevoDetalle = strNuevoDetalle & drDetalleSaldosNew("IDCContable") & Space(intNumBlancos) & Space(2) & Left(strDescCContable, 40) & Replace(Space(intAux), Space(1), "_") & Replace(Space(2), Space(1), "_") & strDet & vbNewLine
                            Else
                                ' The first line replaces the text rather than appending to it,
                                ' and fixes strDetalle for the lines that follow.
                                If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado) Then
                                    strDetalle = "Detalle" & strCampoSaldo
                                Else
                                    strDetalle = "Saldo"
                                End If

                                strDet = Format(xRound(Nz(drDetalleSaldosNew(strDetalle), 0), intDecimalesMonedaA), "##,##0.00")
                                If 15 - Length(strDet) > 0 Then
                                    strDet = Replace(Space(15 - Length(strDet)), Space(1), "_") & strDet
                                End If

                                intAux = 40 - Length(strDescCContable)
                                If intAux < 0 Then intAux = 0
                                Dim intNumBlancos As Integer = intDigitosAuxiliar - Length(drDetalleSaldosNew("IDCContable"))
                                If intNumBlancos < 0 Then intNumBlancos = 0
                                strNuevoDetalle = drDetalleSaldosNew("IDCContable") & Space(intNumBlancos) & Space(2) & Left(strDescCContable, 40) & Replace(Space(intAux), Space(1), "_") & Replace(Space(2), Space(1), "_") & strDet & vbNewLine
                            End If
                        Else
                            ' ***********************************************************************
                            ' Actualizar el Detalle de los Saldos del Balance, Acumulando el Importe
                            ' ***********************************************************************
                            Dim strDescCContable As String = String.Empty
                            ' The sub-account already has a row: it is updated for accumulated
                            ' reports and a line is still emitted from its stored values.
                            If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Periodos) Then
                                Dim cco As PlanContableInfo = dciDatosMaestros.GetEntity(strEjercicio, drDetalleSaldos(0)("IDCContable"))
                                strDescCContable = Trim(cco.DescCContable)
                            End If

                            ' Accumulated reports store this column's value in the slot for its
                            ' position, so Posicion 5 writes Detalle4 from month field 4 and one
                            ' row per sub-account gathers every column. strCampoSaldo is remapped
                            ' without any D or H suffix, and the remapped name stays in effect for
                            ' the following rows of this loop.
                            If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado) Then
                                If mcolInfo.Posicion <= 14 Then
                                    Select Case mcolInfo.Posicion
                                        Case 1
                                            strCampoSaldo = "0"
                                        Case 2
                                            strCampoSaldo = "1"
                                        Case 3
                                            strCampoSaldo = "2"
                                        Case 4
                                            strCampoSaldo = "3"
                                        Case 5
                                            strCampoSaldo = "4"
                                        Case 6
                                            strCampoSaldo = "5"
                                        Case 7
                                            strCampoSaldo = "6"
                                        Case 8
                                            strCampoSaldo = "7"
                                        Case 9
                                            strCampoSaldo = "8"
                                        Case 10
                                            strCampoSaldo = "9"
                                        Case 11
                                            strCampoSaldo = "10"
                                        Case 12
                                            strCampoSaldo = "11"
                                        Case 13
                                            strCampoSaldo = "12"
                                        Case 14
                                            strCampoSaldo = "Saldo"
                                    End Select

                                    ' Posicion minus one selects the slot, so Posicion 14 writes
                                    ' Detalle13 from the full balance field.
                                    drDetalleSaldos(0)("Detalle" & mcolInfo.Posicion - 1) = drwSaldo(strCampoSaldo)
                                End If
                            End If

                            ' Lines are emitted only for positions up to 14, the range covered by
                            ' the fourteen detail columns.
                            If mcolInfo.Posicion <= 14 Then
                                If (Length(strNuevoDetalle) > 0) Then
                                    strDet = Format(xRound(Nz(drDetalleSaldos(0)(strDetalle), 0), intDecimalesMonedaA), "##,##0.00")
                                    If (15 - Length(strDet)) > 0 Then
                                        strDet = Replace(Space(15 - Length(strDet)), Space(1), "_") & strDet
                                    End If

                                    intAux = 40 - Length(strDescCContable)
                                    If intAux < 0 Then intAux = 0
                                    Dim intNumBlancos As Integer = intDigitosAuxiliar - Length(drDetalleSaldos(0)("IDCContable"))
                                    If intNumBlancos < 0 Then intNumBlancos = 0
                                    strNuevoDetalle = strNuevoDetalle & drDetalleSaldos(0)("IDCContable") & Space(intNumBlancos) & Space(2) & Left(strDescCContable, 40) & Replace(Space(intAux), Space(1), "_") & Replace(Space(2), Space(1), "_") & strDet & vbNewLine
                                Else
                                    ' When the first line comes from an existing row, strDetalle
                                    ' is set here: Detalle plus Posicion minus one for accumulated
                                    ' reports, otherwise Saldo.
                                    If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado) Then
                                        strDetalle = "Detalle" & mcolInfo.Posicion - 1
                                    Else
                                        strDetalle = "Saldo"
                                    End If

                                    strDet = Format(xRound(Nz(drDetalleSaldos(0)(strDetalle), 0), intDecimalesMonedaA), "##,##0.00")
                                    If (15 - Length(strDet)) > 0 Then
                                        strDet = Replace(Space(15 - Length(strDet)), Space(1), "_") & strDet
                                    End If

                                    intAux = 40 - Length(strDescCContable)
                                    If intAux < 0 Then intAux = 0

                                    Dim intNumBlancos As Integer = intDigitosAuxiliar - Length(drDetalleSaldos(0)("IDCContable"))
                                    If intNumBlancos < 0 Then intNumBlancos = 0
                                    If (Length(strDetalle) > 0) Then
                                        strNuevoDetalle = drDetalleSaldos(0)("IDCContable") & Space(intNumBlancos) & Space(2) & Left(strDescCContable, 40) & Replace(Space(intAux), Space(1), "_") & Replace(Space(2), Space(1), "_") & strDet & vbNewLine
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
        End Select

        ' Empty when the column is not Real or when no balance row qualifies.
        Return strNuevoDetalle

    End Function

    ''' <summary>
    ''' Entry point. With a non-empty template it loads the report titles from the TipoBalance row
    ''' whose IDInforme equals the request's IDBalance, then delegates by report type. It returns
    ''' False when the template is missing or empty, or when the report type is none of accumulated,
    ''' periods or equity.
    ''' </summary>
    Public Function EvaluarBalance() As Boolean
        Dim strError As String = String.Empty

        If Not IsNothing(mdvPlantillaBalance) AndAlso mdvPlantillaBalance.Count > 0 Then
            ' A result object is created only when the caller supplied none, so a caller-provided
            ' result keeps its existing contents.
            If IsNothing(mobjBalanceInfoResult) Then mobjBalanceInfoResult = New BalancePersonalizadoInfoResult()

            ' obtener el título de las columnas.
            Dim ltfTitulo As New Filter
            ltfTitulo.Add(New StringFilterItem("IDInforme", mobjBalanceInfoRequest.IDBalance))

            Dim objTipoBalance As New TipoBalance
            Dim dtTituloBalance As DataTable = objTipoBalance.Filter(ltfTitulo, , "TituloColDcha,TituloColIzq,TituloInforme,DescInforme")
            If Not IsNothing(dtTituloBalance) AndAlso dtTituloBalance.Rows.Count > 0 Then
                If IsNothing(mobjBalanceInfoResult.TitulosInforme) Then mobjBalanceInfoResult.TitulosInforme = New TitulosInformeInfo()
                ' Concatenating String.Empty turns a DBNull title into an empty string instead of
                ' failing.
                mobjBalanceInfoResult.TitulosInforme.TituloPrincipal = dtTituloBalance.Rows(0)("TituloInforme") & String.Empty
                mobjBalanceInfoResult.TitulosInforme.TituloDcha = dtTituloBalance.Rows(0)("TituloColDcha") & String.Empty
                mobjBalanceInfoResult.TitulosInforme.TituloIzq = dtTituloBalance.Rows(0)("TituloColIzq") & String.Empty
            End If

            Select Case mobjBalanceInfoRequest.TipoInforme
                Case enumbpTipoInforme.Acumulado, enumbpTipoInforme.Periodos
                    Return EvaluarBalances_Acumulado_o_PorMeses()
                Case enumbpTipoInforme.Patrimonial
                    Return EvaluarBalances_Patrimonio()
            End Select
        Else
            strError = "No se ha encontrado el Balance a evaluar."
            mobjBalanceInfoResult.CancelarImpresion = True
        End If

    End Function

    ''' <summary>
    ''' Drives accumulated and period reports. It loads exercise dates, lays out the result columns,
    ''' evaluates each requested column in turn and finally computes variations. For each column it
    ''' reloads balances when needed, writes special amounts, filters the template and calls
    ''' EvaluarLineasBalance. The first exception from the hook cancels printing and returns False;
    ''' otherwise the result is True.
    ''' </summary>
    Private Function EvaluarBalances_Acumulado_o_PorMeses() As Boolean

        Dim objBusinessProcess As New ServiceProvider
        Dim intNumColDetalle As Integer
        Dim dtEjercicio As DataTable
        Dim drcFiltro As Filter

        mstrEjercicioActual = mobjBalanceInfoRequest.EjercicioActual

        Dim objEjercicio As New EjercicioContable
        ' The current exercise's bounds decide, in ObtenerSaldosDiario and the CampoDetalle choice
        ' below, which columns read the current exercise; when its row is missing they keep Date's
        ' default.
        dtEjercicio = objEjercicio.SelOnPrimaryKey(mobjBalanceInfoRequest.EjercicioActual)

        If Not IsNothing(dtEjercicio) AndAlso dtEjercicio.Rows.Count > 0 Then
            mdFechaDesdeEjActual = dtEjercicio.Rows(0)("FechaDesde")
            mdFechaHastaEjActual = dtEjercicio.Rows(0)("FechaHasta")

            ' obtener la fecha del año anterior.
            If mobjBalanceInfoRequest.ColumnaAñoAnterior Then
                ' Previous-exercise data is loaded only when the prior-year column is requested;
                ' an empty IDEjercicioAnterior is reported through GenerateError.
                If Length(dtEjercicio.Rows(0)("IDEjercicioAnterior") & String.Empty) > 0 Then
                    mstrEjercicioAnterior = dtEjercicio.Rows(0)("IDEjercicioAnterior") & String.Empty
                    Dim dtEjercicioAnterior As DataTable = objEjercicio.SelOnPrimaryKey(mstrEjercicioAnterior)
                    If Not IsNothing(dtEjercicioAnterior) AndAlso dtEjercicioAnterior.Rows.Count > 0 Then
                        mdFechaDesdeEjAnterior = dtEjercicioAnterior.Rows(0)("FechaDesde")
                        mdFechaHastaEjAnterior = dtEjercicioAnterior.Rows(0)("FechaHasta")
                    End If
                Else
                    GenerateError("No existe un Ejercicio Anterior del Ejercicio Seleccionado.")
                End If
            End If

            ' obtener la fecha del año tributario.
            If mobjBalanceInfoRequest.EjercicioTributario Then
                ' Same for the tax exercise, whose bounds come from the exercise named in
                ' IDEjercicioTributario; the table variable is reused after its rows are cleared.
                If Length(dtEjercicio.Rows(0)("IDEjercicioTributario") & String.Empty) > 0 Then
                    mstrEjercicioTributario = dtEjercicio.Rows(0)("IDEjercicioTributario") & String.Empty
                    dtEjercicio.Rows.Clear()
                    dtEjercicio = objEjercicio.SelOnPrimaryKey(mstrEjercicioTributario)
                    If Not IsNothing(dtEjercicio) AndAlso dtEjercicio.Rows.Count > 0 Then
                        mdFechaDesdeEjActualTributario = dtEjercicio.Rows(0)("FechaDesde")
                        mdFechaHastaEjActualTributario = dtEjercicio.Rows(0)("FechaHasta")
                    End If
                Else
                    GenerateError("No existe un Ejercicio Tributario del Ejercicio Seleccionado.")
                End If
            End If

        End If


        ' The period count drives SettingsPosicionCols: one period for period reports, or one per
        ' equity change when splitting by change, so that columns line up with the rows of
        ' mdtCambiosPatrimonio.
        If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Periodos) Then
            ' contar el número de columnas de detalle.
            intNumColDetalle = 1
            If mobjBalanceInfoRequest.PorCambioPatrimonio Then
                ' The change types are fetched only when not already loaded, and are kept for the
                ' column loop below.
                If mdtCambiosPatrimonio Is Nothing Then mdtCambiosPatrimonio = New CambioPatrimonio().Filter()
                intNumColDetalle = mdtCambiosPatrimonio.Rows.Count
            End If

            ' establecer la posición de las columnas.
            SettingsPosicionCols(intNumColDetalle)
        ElseIf (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado) Then
            ' Accumulated reports count the closing rows of the current exercise and subtract one;
            ' with no rows the count is 0, which SettingsPosicionCols raises to 1.
            drcFiltro = New Filter
            drcFiltro.Add(New StringFilterItem("IDEjercicio", mstrEjercicioActual))
            Dim dtCierre As DataTable = New Cierre().Filter(drcFiltro)

            If Not (IsNothing(dtCierre) OrElse dtCierre.Rows.Count <= 0) Then
                intNumColDetalle = dtCierre.Rows.Count - 1
            Else
                intNumColDetalle = 0
            End If

            ' establecer la posición de las columnas.
            SettingsPosicionCols(intNumColDetalle)
        End If

        If Not (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Patrimonial) Then
            ' A fresh detail table is built for each evaluation, so detail rows from an earlier
            ' call do not carry over.
            mdtDetalleSaldos = CrearDetalleSaldos()
        End If
        drcFiltro = New Filter

        ' Walks the requested columns. An unfilled slot means the layout produced fewer columns
        ' than requested. When the period count equals NColumnas that is reported through
        ' GenerateError; when it is smaller, evaluation stops successfully and the remaining
        ' columns stay empty.
        For intIndice As Integer = 1 To mobjBalanceInfoRequest.NColumnas
            mcolInfo = New ColumnasInfo

            ' The descriptor comes from the layout built by SettingsPosicionCols; slot i - 1
            ' belongs to requested column i.
            mcolInfo = mobjBalanceInfoResult.Columnas(intIndice - 1)

            If IsNothing(mcolInfo) AndAlso intNumColDetalle = mobjBalanceInfoRequest.NColumnas Then
                ApplicationService.GenerateError("Revisar las Posiciones de la Columnas.")
            ElseIf IsNothing(mcolInfo) AndAlso intNumColDetalle < mobjBalanceInfoRequest.NColumnas Then
                ' This early exit leaves CancelarImpresion False and skips the label of this
                ' column and the variations step.
                mobjBalanceInfoResult.CancelarImpresion = False
                Return True
            End If

            ' establecer en cada columna el campo donde hay que obtener el importe de la 
            ' línea del Balance.
            If mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado AndAlso mcolInfo.Posicion > 13 Then
                ' VB applies - before &, so "Saldo" & Posicion - 1 builds Saldo4 for position 5.
                ' Accumulated positions above 13 all write Saldo1Acu, and period reports use Saldo
                ' plus Posicion, or Posicion minus one when split by equity change.
                Me.CampoImporte = "Saldo1Acu"
                Me.CampoDetalle = "Detalle" & mcolInfo.Posicion - 1
            ElseIf mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado Then
                Me.CampoImporte = "Saldo" & mcolInfo.Posicion - 1
                Me.CampoDetalle = "Detalle" & mcolInfo.Posicion - 1
            Else
                If mobjBalanceInfoRequest.PorCambioPatrimonio Then
                    Me.CampoImporte = "Saldo" & mcolInfo.Posicion - 1
                Else
                    Me.CampoImporte = "Saldo" & mcolInfo.Posicion
                    If mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Periodos AndAlso mobjBalanceInfoRequest.ColumnaNotas Then
                        Me.CampoNotas = "Notas"
                    End If
                End If

                ' Detail slot for period reports: Real and RealConIVA columns use Detalle1 or
                ' Detalle2 depending on which exercise their date range falls inside. The
                ' previous-exercise and tax tests are applied last and override the first choice;
                ' every other column kind uses Detalle0.
                If mcolInfo.Columna = enumbpTipoColumna.Real OrElse mcolInfo.Columna = enumbpTipoColumna.RealConIVA Then
                    If mobjBalanceInfoRequest.ColumnaAñoAnterior AndAlso mcolInfo.FechaDesde >= mdFechaDesdeEjActual AndAlso mcolInfo.FechaHasta <= mdFechaHastaEjActual Then
                        Me.CampoDetalle = "Detalle2"
                    Else
                        Me.CampoDetalle = "Detalle1"
                    End If

                    If mobjBalanceInfoRequest.ColumnaAñoAnterior AndAlso mcolInfo.FechaDesde >= mdFechaDesdeEjAnterior AndAlso mcolInfo.FechaHasta <= mdFechaHastaEjAnterior Then
                        Me.CampoDetalle = "Detalle1"
                    End If

                    If mobjBalanceInfoRequest.EjercicioTributario AndAlso mcolInfo.FechaDesde >= mdFechaDesdeEjActualTributario AndAlso mcolInfo.FechaHasta <= mdFechaHastaEjActualTributario Then
                        Me.CampoDetalle = "Detalle2"
                    End If
                Else
                    Me.CampoDetalle = "Detalle0"
                End If
            End If

            ' Balances are reloaded for every period-report column except percentage and variation
            ' columns, which are derived from other columns. Accumulated reports load only on the
            ' first column, because one table carries all month fields.
            If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Periodos AndAlso mcolInfo.Columna <> enumbpTipoColumna.Porcentaje AndAlso mcolInfo.Columna <> enumbpTipoColumna.VariacionesAcumuladas AndAlso mcolInfo.Columna <> enumbpTipoColumna.VariacionesPorcentaje AndAlso mcolInfo.Columna <> enumbpTipoColumna.VariacionRealConIva AndAlso mcolInfo.Columna <> enumbpTipoColumna.VariacionesPresupuestos) OrElse _
                (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Acumulado AndAlso intIndice = 1) OrElse _
                (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Patrimonial AndAlso intIndice = 1) Then

                ' Notes columns in period reports keep the balances loaded for the preceding
                ' column; each reload replaces the table that S, SD and NuevoDetalle read.
                If (mobjBalanceInfoRequest.TipoInforme <> enumbpTipoInforme.Periodos OrElse mcolInfo.Columna <> enumbpTipoColumna.Notas) Then
                    mdtSaldosDiarioContable = ObtenerSaldosDiario()
                End If

                ' obtener las notas en memoria.
                If mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Periodos AndAlso mobjBalanceInfoRequest.ColumnaNotas AndAlso intIndice = 1 Then
                    ' Notes are loaded once, for the current exercise and the requested month
                    ' range, with the cost-centre bounds passed empty; S matches their Cuenta and
                    ' NumeroTexto values.
                    Dim drNotasMemoria As New DataGetSaldoContable(mstrEjercicioActual, True, 100, True, mobjBalanceInfoRequest.MesDesde, mobjBalanceInfoRequest.MesHasta, _
                        String.Empty, String.Empty, String.Empty, String.Empty, _
                        mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                        mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, _
                        True, False, _
                        Nothing, Nothing, False, _
                        mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                        mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                        mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                        mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                        mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)

                    mdtNotasMemoria = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.GetNotasMemoria, drNotasMemoria, objBusinessProcess)
                End If
            End If

            ' Column i reads equity change row i - 1, so the number of evaluated columns must not
            ' exceed the number of change rows.
            If (mobjBalanceInfoRequest.TipoInforme = enumbpTipoInforme.Periodos AndAlso mobjBalanceInfoRequest.PorCambioPatrimonio) Then
                mIDCambioPatrimonio = mdtCambiosPatrimonio.Rows(intIndice - 1)("IDCambioPatrimonio")
            End If

            ' Calcular los porcentajes.
            If (mobjBalanceInfoRequest.ColumnaPorcentaje AndAlso mcolInfo.Columna = enumbpTipoColumna.Porcentaje) Then
                ' A percentage column is computed from already evaluated Real amounts and does not
                ' call the hook.
                Me.CalcularPorcentajes()
            Else
                If IsNothing(drcFiltro) Then drcFiltro = New Filter
                drcFiltro.Clear()

                ' calcular los Importes Especiales.
                If Not (IsNothing(mdvImportesEspeciales) OrElse mdvImportesEspeciales.Count <= 0) Then
                    ' Special amounts: for each entry the template is filtered to the line with
                    ' the same IDInforme, Secuencia and DH. The entry's Expresion, or 0 when null,
                    ' is written into CampoImporte of the first such line. The Tipo = 4 filter set
                    ' first is replaced by each entry's own filter.
                    drcFiltro.Clear()
                    drcFiltro.Add(New NumberFilterItem("Tipo", FilterOperator.Equal, 4))
                    mdvPlantillaBalance.RowFilter = drcFiltro.Compose(New AdoFilterComposer)
                    Dim dvTotales As DataView
                    For intIndiceFormula As Integer = 0 To mdvImportesEspeciales.Count - 1
                        drcFiltro.Clear()
                        drcFiltro.Add(New StringFilterItem("IDInforme", FilterOperator.Equal, mdvImportesEspeciales(intIndiceFormula).Row("IDInforme")))
                        drcFiltro.Add(New NumberFilterItem("Secuencia", FilterOperator.Equal, mdvImportesEspeciales(intIndiceFormula).Row("Secuencia")))
                        drcFiltro.Add(New StringFilterItem("DH", FilterOperator.Equal, mdvImportesEspeciales(intIndiceFormula).Row("DH")))
                        mdvPlantillaBalance.RowFilter = drcFiltro.Compose(New AdoFilterComposer)
                        dvTotales = mdvPlantillaBalance
                        If Not (IsNothing(dvTotales) OrElse dvTotales.Count <= 0) Then
                            If Not (IsDBNull(mdvImportesEspeciales(intIndiceFormula).Row("Expresion"))) Then
                                ' CDbl converts the stored expression, so it must hold a number or
                                ' numeric text.
                                dvTotales(0)(Me.CampoImporte) = CDbl(mdvImportesEspeciales(intIndiceFormula).Row("Expresion"))
                            Else
                                dvTotales(0)(Me.CampoImporte) = 0
                            End If
                        End If
                        dvTotales = Nothing
                        ' Clearing the RowFilter restores every row before the next entry builds
                        ' its own filter.
                        mdvPlantillaBalance.RowFilter = Nothing
                    Next
                End If

                ' eliminar el filtro.
                drcFiltro.Clear()
                drcFiltro.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 2))
                drcFiltro.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 4))
                mdvPlantillaBalance.RowFilter = drcFiltro.Compose(New AdoFilterComposer)

                ' calcular el resto de las líneas (Cuentas).
                Try
                    Me.EvaluarLineasBalance()
                Catch ex As Exception
                    ' The message carries the exception text; no later column is evaluated and no
                    ' variations are computed.
                    mobjBalanceInfoResult.CancelarImpresion = True
                    mobjBalanceInfoResult.MensajeError = "Error evaluando el Balance." & vbNewLine & ex.Message
                    Return False
                End Try
            End If

            ' Labels are set after each column so the label logic sees that column's dates and
            ' kind in mcolInfo.
            SettingsEtiquetaCols()
        Next

        ' Calcular las Variaciones
        If mobjBalanceInfoRequest.MostrarVariaciones Then
            ' Variations run after all columns because they compare amounts held in several
            ' columns of the same row.
            CalcularVariaciones()
        End If

        Return True

    End Function

    ''' <summary>
    ''' Evaluates equity reports. It loads the equity accounts, the change types and the exercise
    ''' list for the current exercise, then fetches initial balances, income and expense totals and
    ''' change amounts once. It calls EvaluarLineasBalance once per equity account, with
    ''' CampoImporte set to Saldo0, Saldo1 and so on in account order, and then replaces year
    ''' placeholders in the template texts. Without exercise information it cancels printing and
    ''' returns False.
    ''' </summary>
    Private Function EvaluarBalances_Patrimonio() As Boolean
        ' Rellenar la Información de los Ejercicios.
        Dim objBusinessProcess As New ServiceProvider

        mdtCuentasPatrimonio = New CuentasPatrimonio().Filter()
        mdtCambiosPatrimonio = New CambioPatrimonio().Filter()
        Dim objDiarioContable As New DiarioContable

        ' The exercise list comes through ProcessServer; its order defines the current exercise
        ' and the one or two before it.
        Dim aEjerciciosInfo As DiarioContable.EjercicioPatrimonioInfo() = ProcessServer.ExecuteTask(Of String, DiarioContable.EjercicioPatrimonioInfo())(AddressOf DiarioContable.GetEjerciciosPatrimonioInfo, mobjBalanceInfoRequest.EjercicioActual, objBusinessProcess)

        If Not aEjerciciosInfo Is Nothing AndAlso aEjerciciosInfo.Length > 0 Then
            Dim intAño As Integer
            ' Index 0 is the current exercise and supplies the year used for the placeholders;
            ' indexes 1 and 2 fill the earlier exercises when present.
            mEjercicio = aEjerciciosInfo(0).IDEjercicio
            intAño = aEjerciciosInfo(0).Año

            If aEjerciciosInfo.Length > 1 Then
                mEjercicio_Menos_1 = aEjerciciosInfo(1).IDEjercicio
            End If

            If aEjerciciosInfo.Length > 2 Then
                mEjercicio_Menos_2 = aEjerciciosInfo(2).IDEjercicio
            End If

            ' One parameter object built from the exercise list and the equity tables feeds all
            ' three balance queries below.
            Dim diSaldosPatrimonio As New DiarioContable.DataSaldosPatrimonio(aEjerciciosInfo, mdtCuentasPatrimonio, mdtCambiosPatrimonio)

            ' obtener todos los saldos.
            mdtSaldosDiarioContable = ProcessServer.ExecuteTask(Of DiarioContable.DataSaldosPatrimonio, DataTable)(AddressOf DiarioContable.SaldosInicialCuentasPatrimonio, diSaldosPatrimonio, objBusinessProcess)

            ' Obtener los Saldos Totales de Ingresos y Gastos.
            mdtSaldosTotIngresoGasto = ProcessServer.ExecuteTask(Of DiarioContable.DataSaldosPatrimonio, DataTable)(AddressOf DiarioContable.SaldosTotalIngresoGastoCuentasPatrimonio, diSaldosPatrimonio, objBusinessProcess)
            ' Obtener los Saldos por Cambio del Patrimonio.
            mdtImportesCambiosPatrimonio = ProcessServer.ExecuteTask(Of DiarioContable.DataSaldosPatrimonio, DataTable)(AddressOf DiarioContable.SaldosPorCambioPatrimonio, diSaldosPatrimonio, objBusinessProcess)

            ' The counter starts at 0, so the first equity account writes Saldo0 and the k-th
            ' account writes Saldo k-1.
            Dim i As Integer

            For Each drw As DataRow In mdtCuentasPatrimonio.Rows
                Try
                    ' Must be set before the hook runs, because SCP, CP and TIG filter on this
                    ' account.
                    mIDCuentaPatrimonio = drw("IDCuentaPatrimonio")
                    Me.CampoImporte = "Saldo" & i
                    i = i + 1

                    EvaluarLineasBalance()
                Catch ex As Exception
                    mobjBalanceInfoResult.CancelarImpresion = True
                    mobjBalanceInfoResult.MensajeError = "Error evaluando el Balance." & vbNewLine & ex.Message
                    Return False
                End Try
            Next

            ' Actualizar el Año de la Cabecera del Balance.
            Dim ltfNombresColumnas As New Filter
            ' Rows whose Texto is like %{año% are selected; a DataTable compares
            ' case-insensitively unless its CaseSensitive is set, so upper-case placeholders match
            ' too.
            ltfNombresColumnas.Add(New LikeFilterItem("Texto", "%{año%"))
            Dim strWhere As String = ltfNombresColumnas.Compose(New AdoFilterComposer)
            Dim fila As DataRow() = mobjBalanceInfoRequest.PlantillaBalance.Select(strWhere)
            For Each drw As DataRow In fila
                ' String.Replace is case-sensitive, so only the exact upper-case placeholders are
                ' substituted; with a current year N, {AÑO-2}, {AÑO-1} and {AÑO} become N-2, N-1
                ' and N in place in the request's template table.
                drw("Texto") = CStr(drw("Texto")).Replace("{AÑO-2}", intAño - 2)
                drw("Texto") = CStr(drw("Texto")).Replace("{AÑO-1}", intAño - 1)
                drw("Texto") = CStr(drw("Texto")).Replace("{AÑO}", intAño)
            Next
        Else
            ' An empty exercise list stops the equity report before any account is evaluated.
            mobjBalanceInfoResult.CancelarImpresion = True
            mobjBalanceInfoResult.MensajeError = "Error evaluando el Balance." & vbNewLine & "Revise que tiene un Ejercio actual."
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Loads the balances for the current column. Real and RealConIVA columns resolve an exercise
    ''' (current, previous or tax) from the column's dates and, for date-range requests, the date
    ''' bounds. They then query per-month balances for accumulated reports, or per-account,
    ''' per-group or per-management-centre balances for period reports. Other kinds load only for
    ''' the accumulated column or the budget column; every remaining kind returns Nothing.
    ''' </summary>
    Protected Overridable Function ObtenerSaldosDiario() As DataTable
        ' *********************************************************
        ' OBTENER LOS SALDOS DEL DIARIO CONTABLE EN LA FECHA DESEADA.
        ' *********************************************************
        Dim objBusinessProcess As New ServiceProvider
        Dim objDiarioContable As New DiarioContable
        Dim dFechaDesde, dFechaHasta As Date
        Dim dtProcesar As DataTable, strIDEjercicio As String

        If mcolInfo.Columna = enumbpTipoColumna.Real OrElse mcolInfo.Columna = enumbpTipoColumna.RealConIVA Then
            ' obtener el ejercicio que se va a evaluar.
            If mcolInfo.Columna = enumbpTipoColumna.Real AndAlso mcolInfo.FechaDesde >= mdFechaDesdeEjActual AndAlso mcolInfo.FechaDesde <= mdFechaHastaEjActual AndAlso mcolInfo.FechaHasta >= mdFechaDesdeEjActual AndAlso mcolInfo.FechaHasta <= mdFechaHastaEjActual Then
                ' Date-range requests pass the request's own range; month-based requests leave
                ' both dates at Date's default.
                strIDEjercicio = mstrEjercicioActual
                If mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas Then
                    dFechaDesde = mobjBalanceInfoRequest.FechaDesde
                    dFechaHasta = mobjBalanceInfoRequest.FechaHasta
                End If
            ElseIf mcolInfo.Columna = enumbpTipoColumna.Real AndAlso mobjBalanceInfoRequest.ColumnaAñoAnterior AndAlso mcolInfo.FechaDesde >= mdFechaDesdeEjAnterior AndAlso mcolInfo.FechaDesde <= mdFechaHastaEjAnterior AndAlso mcolInfo.FechaHasta >= mdFechaDesdeEjAnterior AndAlso mcolInfo.FechaHasta <= mdFechaHastaEjAnterior Then
                strIDEjercicio = mstrEjercicioAnterior
                If mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas Then
                    ' The previous exercise uses the requested range shifted back one year;
                    ' DateAdd turns 29 February into 28 February.
                    dFechaDesde = DateAdd(DateInterval.Year, -1, mobjBalanceInfoRequest.FechaDesde)
                    dFechaHasta = DateAdd(DateInterval.Year, -1, mobjBalanceInfoRequest.FechaHasta)
                End If
            ElseIf mcolInfo.Columna = enumbpTipoColumna.RealConIVA AndAlso mobjBalanceInfoRequest.EjercicioTributario AndAlso mcolInfo.FechaDesde >= mdFechaDesdeEjActualTributario AndAlso mcolInfo.FechaDesde <= mdFechaHastaEjActualTributario AndAlso mcolInfo.FechaHasta >= mdFechaDesdeEjActualTributario AndAlso mcolInfo.FechaHasta <= mdFechaHastaEjActualTributario Then
                ' The tax exercise keeps the requested range unshifted.
                strIDEjercicio = mstrEjercicioTributario
                If mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas Then
                    dFechaDesde = mobjBalanceInfoRequest.FechaDesde
                    dFechaHasta = mobjBalanceInfoRequest.FechaHasta
                End If
            End If

            Select Case mobjBalanceInfoRequest.TipoInforme
                Case enumbpTipoInforme.Acumulado
                    ' obtener los SALDOS en la fecha DESDE.
                    Dim drCuentaSaldoGeneralPorMeses As New DataGetSaldoContable(strIDEjercicio, mobjBalanceInfoRequest.TipoFecha = enumbpTipoFecha.FechaContable, 100, mobjBalanceInfoRequest.TipoMoneda = enumbpTipoMoneda.MonedaA, -1, -1, _
                                                                                 String.Empty, String.Empty, _
                                                                                 mobjBalanceInfoRequest.CCosteDesde, mobjBalanceInfoRequest.CCosteHasta, _
                                                                                 mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                                 mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, True, False, _
                                                                                 Nothing, Nothing, False, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)

                    ' Accumulated reports fetch every month field in one query, passing -1 for
                    ' both month bounds; the booleans pass the accounting-date choice and the
                    ' currency A choice.
                    dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoGeneralPorMeses, drCuentaSaldoGeneralPorMeses, objBusinessProcess)

                Case enumbpTipoInforme.Periodos
                    Select Case mobjBalanceInfoRequest.TipoBalance
                        ' Per-management-centre balances always use the current exercise and empty
                        ' cost-centre bounds, whatever exercise the column resolved to.
                        Case enumbpTipoBalance.PorCentroGestion
                            ' obtener los SALDOS DEL CENTRO DE COSTE CON CENTRO DE GESTIÓN.
                            Dim drCuentaCentroGestion As New DataGetSaldoContable(mstrEjercicioActual, True, 100, True, mobjBalanceInfoRequest.MesDesde, mobjBalanceInfoRequest.MesHasta, _
                                                                                  String.Empty, String.Empty, _
                                                                                  String.Empty, String.Empty, _
                                                                                  mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                                  mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, True, False, _
                                                                                  Nothing, Nothing, False, _
                                                                                  mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                                  mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                                  mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                                  mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                                  mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)

                            dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoCentroGestion, drCuentaCentroGestion, objBusinessProcess)
                        ' Grouped and general balances use the column's exercise, OmitirNoOficial
                        ' and the date range; only the general query passes PorCambioPatrimonio
                        ' through.
                        Case enumbpTipoBalance.Agrupado
                            ' obtener los SALDOS DE AGRUPACIÓN.
                            Dim drAgrupacionCuentaSaldoGeneral As New DataGetSaldoContable(strIDEjercicio, mobjBalanceInfoRequest.TipoFecha = enumbpTipoFecha.FechaContable, 100, True, mobjBalanceInfoRequest.MesDesde, mobjBalanceInfoRequest.MesHasta, _
                                                                                           String.Empty, String.Empty, _
                                                                                           mobjBalanceInfoRequest.CCosteDesde, mobjBalanceInfoRequest.CCosteHasta, _
                                                                                           mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                                           mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, _
                                                                                           mobjBalanceInfoRequest.OmitirNoOficial, mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas, Nz(dFechaDesde, Nothing), Nz(dFechaHasta, Nothing), False, _
                                                                                           mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                                           mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                                           mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                                           mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                                           mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)
                            dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.AgrupacionCuentaSaldoGeneral, drAgrupacionCuentaSaldoGeneral, objBusinessProcess)
                        Case enumbpTipoBalance.General
                            ' obtener los SALDOS POR CUENTAS.
                            Dim drCuentaSaldoGeneral As New DataGetSaldoContable(strIDEjercicio, mobjBalanceInfoRequest.TipoFecha = enumbpTipoFecha.FechaContable, 100, True, mobjBalanceInfoRequest.MesDesde, mobjBalanceInfoRequest.MesHasta, _
                                                                                 String.Empty, String.Empty, _
                                                                                 mobjBalanceInfoRequest.CCosteDesde, mobjBalanceInfoRequest.CCosteHasta, _
                                                                                 mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                                 mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, _
                                                                                 mobjBalanceInfoRequest.OmitirNoOficial, mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas, Nz(dFechaDesde, Nothing), Nz(dFechaHasta, Nothing), mobjBalanceInfoRequest.PorCambioPatrimonio, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                                 mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)
                            ' A balance type not listed leaves dtProcesar Nothing, which S, SD and
                            ' NuevoDetalle treat as no balances.
                            dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoGeneral, drCuentaSaldoGeneral, objBusinessProcess)
                    End Select

                Case enumbpTipoInforme.Patrimonial
                    Dim drCuentaSaldoGeneral As New DataGetSaldoContable(strIDEjercicio, mobjBalanceInfoRequest.TipoFecha = enumbpTipoFecha.FechaContable, 100, True, mobjBalanceInfoRequest.MesDesde, mobjBalanceInfoRequest.MesHasta, _
                                                                         String.Empty, String.Empty, _
                                                                         mobjBalanceInfoRequest.CCosteDesde, mobjBalanceInfoRequest.CCosteHasta, _
                                                                         mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                         mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, _
                                                                         mobjBalanceInfoRequest.OmitirNoOficial, mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas, Nz(dFechaDesde, Nothing), Nz(dFechaHasta, Nothing), mobjBalanceInfoRequest.PorCambioPatrimonio, _
                                                                         mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                         mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                         mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                         mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                         mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)
                    dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoGeneral, drCuentaSaldoGeneral, objBusinessProcess)
            End Select
        Else
            ' The accumulated column passes MesHasta as both month bounds and always uses the
            ' current exercise.
            If mobjBalanceInfoRequest.ColumnaAcumulado AndAlso mcolInfo.Columna = enumbpTipoColumna.Acumulado Then
                Select Case mobjBalanceInfoRequest.TipoBalance
                    Case enumbpTipoBalance.PorCentroGestion
                        Dim drCuentaCentroGestion As New DataGetSaldoContable(mstrEjercicioActual, True, 100, True, mobjBalanceInfoRequest.MesHasta, mobjBalanceInfoRequest.MesHasta, _
                                                                              String.Empty, String.Empty, _
                                                                              String.Empty, String.Empty, _
                                                                              mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                              mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, True, False, _
                                                                              Nothing, Nothing, False, _
                                                                              mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                              mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                              mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                              mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                              mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)
                        dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoCentroGestion, drCuentaCentroGestion, objBusinessProcess)
                    Case enumbpTipoBalance.Agrupado
                        Dim drAgrupacionCuentaSaldoGeneral As New DataGetSaldoContable(mstrEjercicioActual, mobjBalanceInfoRequest.TipoFecha = enumbpTipoFecha.FechaContable, 100, True, mobjBalanceInfoRequest.MesHasta, mobjBalanceInfoRequest.MesHasta, _
                                                                                       String.Empty, String.Empty, _
                                                                                       mobjBalanceInfoRequest.CCosteDesde, mobjBalanceInfoRequest.CCosteHasta, _
                                                                                       mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                                       mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, _
                                                                                       mobjBalanceInfoRequest.OmitirNoOficial, mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas, Nz(mobjBalanceInfoRequest.FechaDesde, Nothing), Nz(mobjBalanceInfoRequest.FechaHasta, Nothing), False, _
                                                                                       mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                                       mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                                       mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                                       mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                                       mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)
                        dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.AgrupacionCuentaSaldoGeneral, drAgrupacionCuentaSaldoGeneral, objBusinessProcess)
                    Case enumbpTipoBalance.General
                        Dim drCuentaSaldoGeneral As New DataGetSaldoContable(mstrEjercicioActual, mobjBalanceInfoRequest.TipoFecha = enumbpTipoFecha.FechaContable, 100, True, mobjBalanceInfoRequest.MesHasta, mobjBalanceInfoRequest.MesHasta, _
                                                                             String.Empty, String.Empty, _
                                                                             mobjBalanceInfoRequest.CCosteDesde, mobjBalanceInfoRequest.CCosteHasta, _
                                                                             mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                             mobjBalanceInfoRequest.ObraDesde, mobjBalanceInfoRequest.ObraHasta, _
                                                                             mobjBalanceInfoRequest.OmitirNoOficial, mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas, Nz(mobjBalanceInfoRequest.FechaDesde, Nothing), Nz(mobjBalanceInfoRequest.FechaHasta, Nothing), False, _
                                                                             mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                             mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                             mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                             mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                             mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)
                        dtProcesar = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoGeneral, drCuentaSaldoGeneral, objBusinessProcess)
                End Select
            End If

            ' Budget balances use the month, cost, management and analytic bounds of the request,
            ' with the query chosen by balance type.
            If mobjBalanceInfoRequest.ColumnaPresupuesto AndAlso mcolInfo.Columna = enumbpTipoColumna.Presupuesto Then
                ' obtener los SALDOS de Presupuestos.
                Dim drCierre As New PresupuestoAnaliticoCont.DataGetSaldoPresupuesto(mstrEjercicioActual, mobjBalanceInfoRequest.MesDesde, mobjBalanceInfoRequest.MesHasta, _
                                                                                    mobjBalanceInfoRequest.CCosteDesde, mobjBalanceInfoRequest.CCosteHasta, _
                                                                                    mobjBalanceInfoRequest.CGestionDesde, mobjBalanceInfoRequest.CGestionHasta, _
                                                                                    mobjBalanceInfoRequest.NivelAnalitica1Desde, mobjBalanceInfoRequest.NivelAnalitica1Hasta, _
                                                                                    mobjBalanceInfoRequest.NivelAnalitica2Desde, mobjBalanceInfoRequest.NivelAnalitica2Hasta, _
                                                                                    mobjBalanceInfoRequest.NivelAnalitica3Desde, mobjBalanceInfoRequest.NivelAnalitica3Hasta, _
                                                                                    mobjBalanceInfoRequest.NivelAnalitica4Desde, mobjBalanceInfoRequest.NivelAnalitica4Hasta, _
                                                                                    mobjBalanceInfoRequest.NivelAnalitica5Desde, mobjBalanceInfoRequest.NivelAnalitica5Hasta)
                Select Case mobjBalanceInfoRequest.TipoBalance
                    Case enumbpTipoBalance.PorCentroGestion
                        dtProcesar = ProcessServer.ExecuteTask(Of PresupuestoAnaliticoCont.DataGetSaldoPresupuesto, DataTable)(AddressOf PresupuestoAnaliticoCont.CuentaCCosteSaldoPresupuesto, drCierre, objBusinessProcess)
                    Case enumbpTipoBalance.Agrupado
                        dtProcesar = ProcessServer.ExecuteTask(Of PresupuestoAnaliticoCont.DataGetSaldoPresupuesto, DataTable)(AddressOf PresupuestoAnaliticoCont.CuentaAgrupacionSaldoPresupuesto, drCierre, objBusinessProcess)
                    Case enumbpTipoBalance.General
                        dtProcesar = ProcessServer.ExecuteTask(Of PresupuestoAnaliticoCont.DataGetSaldoPresupuesto, DataTable)(AddressOf PresupuestoAnaliticoCont.CuentaSaldoPresupuesto, drCierre, objBusinessProcess)
                End Select
            End If
        End If

        Return dtProcesar

    End Function

    ''' <summary>
    ''' Fills the current percentage column. Every visible template row is first zeroed. Each row
    ''' selected by the DividirPor test then gets its Real amount as a percentage of the summed Real
    ''' amounts of the rows whose ID equals its DividirPor, rounded to the report currency's
    ''' decimals. Example: 250 over a sum of 1000 gives 25, and a divisor that rounds to 0 gives 0.
    ''' Errors set CancelarImpresion and MensajeError, and the column loop carries on.
    ''' </summary>
    Private Sub CalcularPorcentajes()
        ' *******************************************************************************
        ' CALCULAR LOS PORCENTAJES, EN FUNCIÓN DE LO SELECCIONADO EN EL CAMPO DIVIDIR POR.
        ' *******************************************************************************
        Try
            Dim objBusinessProcess As New ServiceProvider
            ' Currency A and B settings come from the MonedaCache service; the request's
            ' TipoMoneda chooses whose decimals apply.
            Dim monM As MonedaCache = objBusinessProcess.GetService(Of MonedaCache)()

            ' obtener la configuración de las monedas.
            Dim monedaInfo As MonedaInfo = monM.MonedaA
            Dim monedaInfoB As MonedaInfo = monM.MonedaB

            If Not (IsNothing(mdvPlantillaBalance) OrElse mdvPlantillaBalance.Count <= 0) Then
                ' The destination field is named from Posicion directly, unlike the accumulated
                ' fields, which use Posicion minus one.
                Dim strCampoDestino As String = "Saldo" & mcolInfo.Posicion
                Dim ltfFiltro As Filter, strFiltro As String
                Dim dvPlantillaDivisor As DataView
                Dim strCampoOrigen As String, dFechaDesde, dFechaHasta As Date, dImporteSuma As Double

                For intIndice As Integer = 0 To mdvPlantillaBalance.Count - 1
                    ' Only rows visible through the template view's current RowFilter are zeroed.
                    mdvPlantillaBalance.Item(intIndice)(strCampoDestino) = 0
                Next

                If IsNothing(ltfFiltro) Then ltfFiltro = New Filter
                ltfFiltro.Clear()
                ltfFiltro.Add(New IsNullFilterItem("DividirPor", False))
                strFiltro = ltfFiltro.Compose(New AdoFilterComposer)
                ' Divisor rows are read from the underlying table, so the template view's filter
                ' does not limit them.
                dvPlantillaDivisor = New DataView(mdvPlantillaBalance.Table, strFiltro, "Secuencia,DH", DataViewRowState.CurrentRows)

                If Not (IsNothing(dvPlantillaDivisor) OrElse dvPlantillaDivisor.Count <= 0) Then
                    For intIndiceDivisor As Integer = 0 To dvPlantillaDivisor.Count - 1
                        If IsNothing(ltfFiltro) Then ltfFiltro = New Filter
                        ltfFiltro.Clear()
                        ltfFiltro.Add(New StringFilterItem("ID", FilterOperator.Equal, dvPlantillaDivisor(intIndiceDivisor)("DividirPor")))
                        strFiltro = ltfFiltro.Compose(New AdoFilterComposer)

                        ' aquí se debe filtrar por los importes desde y hasta.
                        If strFiltro.Length > 0 Then
                            ' The divisor set is every line whose ID equals this row's DividirPor
                            ' value, also read from the whole table.
                            Dim dvPlantillaOrigen As New DataView(mdvPlantillaBalance.Table, strFiltro, "Secuencia,DH", DataViewRowState.CurrentRows)

                            ' The source field is the Real column whose start and end years equal
                            ' the current exercise's. If several match, the last one wins; if none
                            ' ever does, the unassigned dates make GetPosicionCols return the
                            ' first Real column.
                            For i As Integer = 0 To mintNumeroColumnas - 1
                                If (mobjBalanceInfoResult.Columnas(i).Columna = enumbpTipoColumna.Real) Then
                                    If Year(mobjBalanceInfoResult.Columnas(i).FechaDesde) = Year(mdFechaDesdeEjActual) AndAlso Year(mobjBalanceInfoResult.Columnas(i).FechaHasta) = Year(mdFechaHastaEjActual) Then
                                        dFechaDesde = mobjBalanceInfoResult.Columnas(i).FechaDesde
                                        dFechaHasta = mobjBalanceInfoResult.Columnas(i).FechaHasta
                                    End If
                                End If
                            Next

                            strCampoOrigen = "Saldo" & Me.GetPosicionCols(enumbpTipoColumna.Real, dFechaDesde, dFechaHasta)
                            dImporteSuma = 0

                            For intIndice As Integer = 0 To dvPlantillaOrigen.Count - 1
                                dImporteSuma = dImporteSuma + dvPlantillaOrigen.Item(intIndice)(strCampoOrigen)
                            Next

                            If Not (IsNothing(dvPlantillaOrigen)) Then
                                dvPlantillaOrigen.Dispose()
                            End If

                            Dim dec As String = CStr(IIf(mobjBalanceInfoRequest.TipoMoneda = enumbpTipoMoneda.MonedaA, monedaInfo.NDecimalesImporte, monedaInfoB.NDecimalesImporte))
                            If (xRound(dImporteSuma, dec) = 0) Then
                                dvPlantillaDivisor.Item(intIndiceDivisor)(strCampoDestino) = 0
                            Else
                                ' Percentage is the row's own Real amount divided by the divisor
                                ' sum, times 100 and rounded; the row itself may be among the
                                ' divisor lines.
                                dvPlantillaDivisor.Item(intIndiceDivisor)(strCampoDestino) = xRound(CDbl((dvPlantillaDivisor.Item(intIndiceDivisor)(strCampoOrigen) / dImporteSuma) * 100), dec)
                            End If

                        End If
                    Next

                    ' liberar los recursos.
                    If Not (IsNothing(dvPlantillaDivisor)) Then
                        dvPlantillaDivisor.Dispose()
                    End If
                End If
            End If
        Catch exc As Exception
            mobjBalanceInfoResult.CancelarImpresion = True
            mobjBalanceInfoResult.MensajeError = "Error calculando la columna de Porcentajes."
        End Try
    End Sub

    ''' <summary>
    ''' Computes percentage variations between the current-exercise Real amount and each enabled
    ''' comparison (previous year, tax exercise, accumulated, budget) as (current - other) / other *
    ''' 100, rounded to the report currency's decimals. A comparison amount of 0 gives 0, and
    ''' current 120 against previous 100 gives 20. CampoImporte is reused as the destination, so it
    ''' ends up holding the last variation column name.
    ''' </summary>
    Private Sub CalcularVariaciones()
        Dim drcFiltro As Filter

        Try
            Dim objBusinessProcess As New ServiceProvider
            drcFiltro = New Filter

            ' Replaces the filter left by the column loop with one that hides only Tipo 2, so Tipo
            ' 4 lines also receive variations.
            mdvPlantillaBalance.RowFilter = Nothing
            drcFiltro.Add(New NumberFilterItem("Tipo", FilterOperator.NotEqual, 2))
            mdvPlantillaBalance.RowFilter = drcFiltro.Compose(New AdoFilterComposer)
            drcFiltro = Nothing

            If Not (IsNothing(mdvPlantillaBalance) OrElse mdvPlantillaBalance.Count <= 0) Then
                Dim dFechaDesde, dFechaHasta As Date, dFechaDesdeAno, dFechaHastaAno As Date, dFechaDesdeAnoActualTributario, dFechaHastaAnoActualTributario As Date

                ' obtener la configuración de decimales de las monedas.
                Dim objMoneda As New Moneda
                ' Currency A and B decimals are fetched through tasks called with Date.MinValue;
                ' only the one matching TipoMoneda is used for rounding.
                Dim intDecimalesA As Integer = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue, objBusinessProcess).NDecimalesImporte
                Dim intDecimalesB As Integer = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue, objBusinessProcess).NDecimalesImporte
                objMoneda = Nothing
                Dim strNDecimales As String = CStr(IIf(mobjBalanceInfoRequest.TipoMoneda = enumbpTipoMoneda.MonedaA, intDecimalesA, intDecimalesB))
                ' Locates date ranges: the current-exercise Real column, the Real column one year
                ' earlier, and the RealConIVA column in the tax exercise's years. Ranges not found
                ' stay at Date's default and make GetPosicionCols fall back to the first column of
                ' the kind.
                For intIndice As Integer = 0 To mintNumeroColumnas - 1
                    If (mobjBalanceInfoResult.Columnas(intIndice).Columna = enumbpTipoColumna.Real) Then
                        If Year(mobjBalanceInfoResult.Columnas(intIndice).FechaDesde) = Year(mdFechaDesdeEjActual) AndAlso Year(mobjBalanceInfoResult.Columnas(intIndice).FechaHasta) = Year(mdFechaHastaEjActual) Then
                            dFechaDesde = mobjBalanceInfoResult.Columnas(intIndice).FechaDesde
                            dFechaHasta = mobjBalanceInfoResult.Columnas(intIndice).FechaHasta
                        ElseIf ((Year(mobjBalanceInfoResult.Columnas(intIndice).FechaDesde) = CInt(Year(mdFechaDesdeEjActual)) - 1) AndAlso (Year(mobjBalanceInfoResult.Columnas(intIndice).FechaHasta) = CInt(Year(mdFechaHastaEjActual)) - 1)) Then
                            dFechaDesdeAno = mobjBalanceInfoResult.Columnas(intIndice).FechaDesde
                            dFechaHastaAno = mobjBalanceInfoResult.Columnas(intIndice).FechaHasta
                        End If
                    ElseIf (mobjBalanceInfoResult.Columnas(intIndice).Columna = enumbpTipoColumna.RealConIVA) Then
                        If ((Year(mobjBalanceInfoResult.Columnas(intIndice).FechaDesde) = Year(mdFechaDesdeEjActualTributario)) AndAlso (Year(mobjBalanceInfoResult.Columnas(intIndice).FechaHasta) = Year(mdFechaHastaEjActualTributario))) Then
                            dFechaDesdeAnoActualTributario = mobjBalanceInfoResult.Columnas(intIndice).FechaDesde
                            dFechaHastaAnoActualTributario = mobjBalanceInfoResult.Columnas(intIndice).FechaHasta
                        End If
                    End If
                Next

                ' Every comparison uses the current-exercise Real column as the source amount.
                Dim strCampoOrigen As String = "Saldo" & GetPosicionCols(enumbpTipoColumna.Real, dFechaDesde, dFechaHasta)
                Dim strCampoDestino As String

                For intIndice As Integer = 0 To mdvPlantillaBalance.Count - 1
                    ' Comparar el Ejercicio contra: Año Anterior, Ejercicio Tributario, Acumulado, Presupuestos.
                    If mobjBalanceInfoRequest.ColumnaAñoAnterior Then
                        ' The compared field is located by the previous-year range, while the
                        ' variation field is located by the current range.
                        strCampoDestino = "Saldo" & GetPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAno, dFechaHastaAno)
                        CampoImporte = "Saldo" & GetPosicionCols(enumbpTipoColumna.VariacionesPorcentaje, dFechaDesde, dFechaHasta)
                        If mdvPlantillaBalance.Item(intIndice)(strCampoDestino) <> 0 Then
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = xRound(CDbl(((mdvPlantillaBalance.Item(intIndice)(strCampoOrigen) - mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) / mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) * 100), strNDecimales)
                        Else
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = 0
                        End If
                    End If

                    If mobjBalanceInfoRequest.EjercicioTributario Then
                        strCampoDestino = "Saldo" & GetPosicionCols(enumbpTipoColumna.RealConIVA, dFechaDesdeAnoActualTributario, dFechaHastaAnoActualTributario)
                        CampoImporte = "Saldo" & GetPosicionCols(enumbpTipoColumna.VariacionRealConIva, dFechaDesde, dFechaHasta)
                        If mdvPlantillaBalance.Item(intIndice)(strCampoDestino) <> 0 Then
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = xRound(CDbl(((mdvPlantillaBalance.Item(intIndice)(strCampoOrigen) - mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) / mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) * 100), strNDecimales)
                        Else
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = 0
                        End If
                    End If

                    If mobjBalanceInfoRequest.ColumnaAcumulado Then
                        strCampoDestino = "Saldo" & GetPosicionCols(enumbpTipoColumna.Acumulado, dFechaDesde, dFechaHasta)
                        CampoImporte = "Saldo" & GetPosicionCols(enumbpTipoColumna.VariacionesAcumuladas, dFechaDesde, dFechaHasta)
                        If mdvPlantillaBalance.Item(intIndice)(strCampoDestino) <> 0 Then
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = xRound(CDbl(((mdvPlantillaBalance.Item(intIndice)(strCampoOrigen) - mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) / mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) * 100), strNDecimales)
                        Else
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = 0
                        End If
                    End If

                    ' Si estaba la columna de PRESUPUESTOS 
                    If mobjBalanceInfoRequest.ColumnaPresupuesto Then
                        strCampoDestino = "Saldo" & GetPosicionCols(enumbpTipoColumna.Presupuesto, dFechaDesde, dFechaHasta)
                        CampoImporte = "Saldo" & GetPosicionCols(enumbpTipoColumna.VariacionesPresupuestos, dFechaDesde, dFechaHasta)
                        If mdvPlantillaBalance.Item(intIndice)(strCampoDestino) <> 0 Then
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = xRound(CDbl(((mdvPlantillaBalance.Item(intIndice)(strCampoOrigen) - mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) / mdvPlantillaBalance.Item(intIndice)(strCampoDestino)) * 100), strNDecimales)
                        Else
                            mdvPlantillaBalance.Item(intIndice)(CampoImporte) = 0
                        End If
                    End If
                Next
            End If
        Catch exc As Exception
            ' Failures are recorded in the result and the method returns normally, so
            ' EvaluarBalances_Acumulado_o_PorMeses still returns True.
            mobjBalanceInfoResult.CancelarImpresion = True
            mobjBalanceInfoResult.MensajeError = "Error calculando las Variaciones."
        End Try
    End Sub

    ' ###########################################################
    ' ###########################################################

    Private Sub ObtenerFechasLimitePeriodo(ByVal intNumPeriodos As Integer, ByVal intPeriodo As Integer, ByVal blnPeriodosCierre As Boolean, ByVal strIDEjercicio As String, ByRef dFechaDesdePeriodo As Date, ByRef dFechaHastaPeriodo As Date)
        '***************************************************************
        ' OBTENER LAS FECHAS LÍMITE DE UN PERIODO DADO.
        '***************************************************************

        If intNumPeriodos = 1 Then
            ' Returns the bounds of one period through the ByRef arguments. A single period uses
            ' the request's month range or date range. With several periods and blnPeriodosCierre,
            ' the bounds come from the closing whose IDMesCierre equals intPeriodo, and with
            ' blnPeriodosCierre False the arguments are left untouched. A missing closing yields
            ' midnight of Date's default day, which equals Nothing and so acts as "no date" in
            ' GetPosicionCols.
            If mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorMeses Then
                ' obtener las fechas en base a lo seleccionado.
                Dim drwFiltroCierre As Filter = New Filter(FilterUnionOperator.Or), drcFiltro As Filter = New Filter
                Dim dtMeses As DataView
                Dim dvHasta As DataView
                drcFiltro.Clear()
                drcFiltro.Add(New StringFilterItem("IDEjercicio", strIDEjercicio))
                ' Each month bound is added only when it is not Nothing.
                If Not (IsNothing(mobjBalanceInfoRequest.MesDesde)) Then
                    drwFiltroCierre.Add(New NumberFilterItem("IDMesCierre", mobjBalanceInfoRequest.MesDesde))
                End If

                If Not (IsNothing(mobjBalanceInfoRequest.MesHasta)) Then drwFiltroCierre.Add(New NumberFilterItem("IDMesCierre", mobjBalanceInfoRequest.MesHasta))
                drcFiltro.Add(drwFiltroCierre)
                Dim drCierre As Cierre = New Cierre
                Dim dtCierre As DataTable = drCierre.Filter(drcFiltro)
                drCierre = Nothing

                drcFiltro.Clear()
                ' VISUALIZAR LAS FECHAS DESDE...
                If Not (IsNothing(mobjBalanceInfoRequest.MesDesde)) Then
                    drcFiltro.Add(New NumberFilterItem("IDMesCierre", mobjBalanceInfoRequest.MesDesde))
                End If
                ' From the fetched closings, the MesDesde row supplies the start; without a month
                ' filter the first closing row is used.
                dtMeses = New DataView(dtCierre, drcFiltro.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                If Not (IsNothing(dtMeses)) AndAlso dtMeses.Count > 0 Then
                    ' A null start date falls back to the current exercise's start.
                    dFechaDesdePeriodo = Nz(dtMeses(0)("FechaDesde"), mdFechaDesdeEjActual)
                Else
                    dFechaDesdePeriodo = #12:00:00 AM#
                End If

                drcFiltro.Clear()
                If Not (IsNothing(mobjBalanceInfoRequest.MesHasta)) Then
                    drcFiltro.Add(New NumberFilterItem("IDMesCierre", mobjBalanceInfoRequest.MesHasta))
                End If
                dvHasta = New DataView(dtCierre, drcFiltro.Compose(New AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)
                If Not (IsNothing(dvHasta)) AndAlso dvHasta.Count > 0 Then
                    ' The MesHasta row supplies the end, falling back to the current exercise's
                    ' end when null.
                    dFechaHastaPeriodo = Nz(dvHasta(0)("FechaHasta"), mdFechaHastaEjActual)
                Else
                    dFechaHastaPeriodo = #12:00:00 AM#
                End If
            ElseIf mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas Then
                ' Date-range requests take the request's dates directly.
                dFechaDesdePeriodo = mobjBalanceInfoRequest.FechaDesde
                dFechaHastaPeriodo = mobjBalanceInfoRequest.FechaHasta
            End If
        ElseIf blnPeriodosCierre Then
            ' pasar la FECHA desde y la FECHA hasta del periodo especificado.
            If (mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorMeses) Then
                Dim drcFiltro As Filter = New Filter
                drcFiltro.Clear()
                drcFiltro.Add(New StringFilterItem("IDEjercicio", strIDEjercicio))
                drcFiltro.Add(New NumberFilterItem("IDMesCierre", intPeriodo))
                Dim drCierre As Cierre = New Cierre
                Dim dtCierre As DataTable = drCierre.Filter(drcFiltro)
                drCierre = Nothing
                If Not (IsNothing(dtCierre) OrElse dtCierre.Rows.Count <= 0) Then
                    ' Null closing dates fall back to the current exercise's bounds.
                    dFechaDesdePeriodo = Nz(dtCierre.Rows(0)("FechaDesde"), mdFechaDesdeEjActual)
                    dFechaHastaPeriodo = Nz(dtCierre.Rows(0)("FechaHasta"), mdFechaHastaEjActual)
                Else
                    dFechaDesdePeriodo = #12:00:00 AM#
                    dFechaHastaPeriodo = #12:00:00 AM#
                End If
            ElseIf (mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorRangoFechas) Then
                dFechaDesdePeriodo = mobjBalanceInfoRequest.FechaDesde
                dFechaHastaPeriodo = mobjBalanceInfoRequest.FechaHasta
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assigns each result slot its column kind, dates and Posicion. Posicion is the output
    ''' position and differs from the slot. Prior-year, percentage and variation columns push
    ''' earlier columns to higher positions with IncPosicionCols and take the freed number. Example
    ''' with only the prior-year option and one period: the current Real slot gets Posicion 2 and
    ''' the prior-year slot Posicion 1. Errors set CancelarImpresion and MensajeError.
    ''' </summary>
    Private Sub SettingsPosicionCols(ByVal intNumPeriodos As Integer)
        ' *********************************************
        ' ESTABLECER LA POSICIÓN DE LAS COLUMNAS.
        ' *********************************************
        Try
            Dim intNumColumna As Integer
            Dim dFechaDesdeAñoActual, dFechaHastaAñoActual As Date, dFechaDesdeAñoActualTributario, dFechaHastaAñoActualTributario As Date
            Dim dFechaDesdeAñoAnterior, dFechaHastaAñoAnterior As Date
            Dim intAño As Integer
            Dim dt As Date

            ' A count of 0, an accumulated report with no closings, still lays out one period.
            If intNumPeriodos = 0 Then intNumPeriodos = 1

            ' The array is sized from the request's NColumnas; a layout needing more slots raises
            ' an exception, which the Catch turns into CancelarImpresion.
            If IsNothing(mobjBalanceInfoResult.Columnas) Then
                ' A fresh array is created only when none exists; with a reused result, existing
                ' descriptors are kept and only the fields set below are overwritten.
                mobjBalanceInfoResult.Columnas = CType(Array.CreateInstance(GetType(ColumnasInfo), mintNumeroColumnas), ColumnasInfo())
            End If

            ' The slot index starts at -1 and each enabled kind first increments it. Before the
            ' kinds are visited, each period's bounds are fetched, from the request's range when
            ' there is one period or from the closing row of period intFila otherwise.
            Dim intNColumna As Integer = -1

            ' establecer en cada columna el numero de la posicion y su fecha al final del periodo.
            For intFila As Integer = 1 To intNumPeriodos
                ' obtener la fecha hasta del periodo en concreto.
                ObtenerFechasLimitePeriodo(intNumPeriodos, intFila, True, mstrEjercicioActual, dFechaDesdeAñoActual, dFechaHastaAñoActual)

                ' Column kinds are visited in the order Enum.GetValues returns them (ascending
                ' value), and each enabled kind takes the next slot.
                For Each en As enumbpTipoColumna In [Enum].GetValues(GetType(enumbpTipoColumna))
                    Select Case en
                        Case enumbpTipoColumna.Notas
                            If mobjBalanceInfoRequest.ColumnaNotas Then
                                intNColumna = intNColumna + 1
                                ' The notes column, when requested, takes the next slot and
                                ' Posicion slot + 1.
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = intNColumna + 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual
                            End If
                        Case enumbpTipoColumna.Real
                            intNColumna = intNColumna + 1
                            If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo

                            ' Real takes Posicion slot + 1, or slot + 2 when the prior-year column
                            ' follows, leaving the lower number for the prior year.
                            intNumColumna = intNColumna + 1
                            If (mobjBalanceInfoRequest.ColumnaAñoAnterior = True) Then
                                intNumColumna = intNumColumna + 1
                            End If

                            If intNumPeriodos > 1 Then
                                dFechaDesdeAñoActual = dFechaDesdeAñoActual
                                dFechaHastaAñoActual = dFechaHastaAñoActual
                            End If

                            mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                            mobjBalanceInfoResult.Columnas(intNColumna).Posicion = intNumColumna
                            mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                            mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual

                            ' The prior-year column copies the current range one year back,
                            ' mapping 29 February to 28 February of the year before. It is created
                            ' with ColumnasInfo(True), and its Posicion is one less than the
                            ' current Real column's.
                            If (mobjBalanceInfoRequest.ColumnaAñoAnterior = True) Then
                                intAño = Year(dFechaDesdeAñoActual)
                                If Date.IsLeapYear(intAño) Then dt = New Date(intAño, 2, 29)
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo(True)
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = Me.GetPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAñoActual, dFechaHastaAñoActual) - 1
                                If Date.IsLeapYear(Year(dFechaDesdeAñoActual)) AndAlso dFechaDesdeAñoActual = dt Then
                                    dFechaDesdeAñoAnterior = DateAdd(DateInterval.Year, -1, DateAdd(DateInterval.Day, -1, dFechaDesdeAñoActual))
                                Else
                                    dFechaDesdeAñoAnterior = DateAdd(DateInterval.Year, -1, dFechaDesdeAñoActual)
                                End If

                                intAño = Year(dFechaHastaAñoActual)

                                If Date.IsLeapYear(intAño) Then dt = New Date(intAño, 2, 29)
                                If Date.IsLeapYear(Year(dFechaHastaAñoActual)) AndAlso dFechaHastaAñoActual = dt Then
                                    dFechaHastaAñoAnterior = DateAdd(DateInterval.Year, -1, DateAdd(DateInterval.Day, -1, dFechaHastaAñoActual))
                                Else
                                    dFechaHastaAñoAnterior = DateAdd(DateInterval.Year, -1, dFechaHastaAñoActual)
                                End If

                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoAnterior
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoAnterior
                            End If
                        Case enumbpTipoColumna.RealConIVA
                            If (mobjBalanceInfoRequest.EjercicioTributario = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                ' The tax column sits right after the current Real column and
                                ' reuses its date range.
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = Me.GetPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAñoActual, dFechaHastaAñoActual) + 1

                                ' obtener la fecha del año del Ejercicio Tributario.
                                dFechaDesdeAñoActualTributario = dFechaDesdeAñoActual
                                dFechaHastaAñoActualTributario = dFechaHastaAñoActual

                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActualTributario
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActualTributario
                            End If
                        Case enumbpTipoColumna.Porcentaje
                            If (mobjBalanceInfoRequest.ColumnaPorcentaje = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                ' The percentage column bumps the current Real column, and the tax
                                ' column when present, up by one and takes the position just below
                                ' the bumped Real column.
                                Me.IncPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAñoActual, dFechaHastaAñoActual)
                                If (mobjBalanceInfoRequest.EjercicioTributario = True) Then Me.IncPosicionCols(enumbpTipoColumna.RealConIVA, dFechaDesdeAñoActualTributario, dFechaHastaAñoActualTributario)
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = Me.GetPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAñoActual, dFechaHastaAñoActual) - 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual
                            End If
                        Case enumbpTipoColumna.VariacionesPorcentaje
                            If (mobjBalanceInfoRequest.MostrarVariaciones = True AndAlso mobjBalanceInfoRequest.ColumnaAñoAnterior = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                ' The prior-year variation bumps the current Real column, the
                                ' percentage column when enabled and the prior-year Real column,
                                ' then takes the position one below the prior-year Real column.
                                Me.IncPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAñoActual, dFechaHastaAñoActual)
                                If (mobjBalanceInfoRequest.ColumnaPorcentaje = True) Then Me.IncPosicionCols(enumbpTipoColumna.Porcentaje, dFechaDesdeAñoActual, dFechaHastaAñoActual)
                                Me.IncPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAñoAnterior, dFechaHastaAñoAnterior)
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = Me.GetPosicionCols(enumbpTipoColumna.Real, dFechaDesdeAñoAnterior, dFechaHastaAñoAnterior) - 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual
                            End If
                        Case enumbpTipoColumna.VariacionRealConIva
                            If (mobjBalanceInfoRequest.MostrarVariaciones = True AndAlso mobjBalanceInfoRequest.EjercicioTributario = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                ' Same pattern: the tax Real column moves up one and the variation
                                ' takes the position below it.
                                Me.IncPosicionCols(enumbpTipoColumna.RealConIVA, dFechaDesdeAñoActualTributario, dFechaHastaAñoActualTributario)
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = Me.GetPosicionCols(enumbpTipoColumna.RealConIVA, dFechaDesdeAñoActualTributario, dFechaHastaAñoActualTributario) - 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActualTributario
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActualTributario
                            End If
                        Case enumbpTipoColumna.Acumulado
                            If (mobjBalanceInfoRequest.ColumnaAcumulado = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                ' The accumulated column takes Posicion slot + 1 directly.
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = intNColumna + 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual
                            End If
                        Case enumbpTipoColumna.VariacionesAcumuladas
                            If (mobjBalanceInfoRequest.MostrarVariaciones = True AndAlso mobjBalanceInfoRequest.ColumnaAcumulado = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                ' The accumulated column moves up one and its variation takes the
                                ' position below it.
                                Me.IncPosicionCols(enumbpTipoColumna.Acumulado, dFechaDesdeAñoActual, dFechaHastaAñoActual)
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = Me.GetPosicionCols(enumbpTipoColumna.Acumulado, dFechaDesdeAñoActual, dFechaHastaAñoActual) - 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual
                            End If
                        Case enumbpTipoColumna.Presupuesto
                            If (mobjBalanceInfoRequest.ColumnaPresupuesto = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                ' The budget column takes Posicion slot + 1 directly.
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = intNColumna + 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual
                            End If
                        Case enumbpTipoColumna.VariacionesPresupuestos
                            If (mobjBalanceInfoRequest.MostrarVariaciones = True AndAlso mobjBalanceInfoRequest.ColumnaPresupuesto = True) Then
                                intNColumna = intNColumna + 1
                                If IsNothing(mobjBalanceInfoResult.Columnas(intNColumna)) Then mobjBalanceInfoResult.Columnas(intNColumna) = New ColumnasInfo
                                ' The budget column moves up one and its variation takes the
                                ' position below it.
                                Me.IncPosicionCols(enumbpTipoColumna.Presupuesto, dFechaDesdeAñoActual, dFechaHastaAñoActual)
                                mobjBalanceInfoResult.Columnas(intNColumna).Columna = en
                                mobjBalanceInfoResult.Columnas(intNColumna).Posicion = Me.GetPosicionCols(enumbpTipoColumna.Presupuesto, dFechaDesdeAñoActual, dFechaHastaAñoActual) - 1
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaDesde = dFechaDesdeAñoActual
                                mobjBalanceInfoResult.Columnas(intNColumna).FechaHasta = dFechaHastaAñoActual
                            End If
                    End Select
                Next
            Next
        Catch exc As Exception
            mobjBalanceInfoResult.CancelarImpresion = True
            mobjBalanceInfoResult.MensajeError = "Error configurando la posiciones de las columnas."
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Posicion of the first column of the given kind whose start and end dates both
    ''' equal the arguments. When either argument is Date's default (Nothing), the first column of
    ''' that kind is returned regardless of dates. If no column matches, the loop ends without a
    ''' Return and the function yields 0, so a caller's "Saldo" &amp; result becomes Saldo0.
    ''' </summary>
    Private Function GetPosicionCols(ByVal intTipoColumna As enumbpTipoColumna, Optional ByVal dFechaDesde As Date = Nothing, Optional ByVal dFechaHasta As Date = Nothing) As Integer
        ' *********************************************
        ' OBTENER LA POSICIÓN DE UNA COLUMNA.
        ' *********************************************
        Dim intPosicion As Integer = -1

        ' Only the first mintNumeroColumnas slots are scanned.
        If Not IsNothing(mobjBalanceInfoResult.Columnas) Then
            For intIndice As Integer = 0 To mintNumeroColumnas - 1
                If (mobjBalanceInfoResult.Columnas(intIndice).Columna = intTipoColumna) Then
                    ' Buscar el campo donde se van a comparar las Fechas.
                    If ((dFechaDesde <> Nothing) AndAlso (dFechaHasta <> Nothing) AndAlso _
                        (dFechaDesde = mobjBalanceInfoResult.Columnas(intIndice).FechaDesde) AndAlso (dFechaHasta = mobjBalanceInfoResult.Columnas(intIndice).FechaHasta)) Then
                        intPosicion = mobjBalanceInfoResult.Columnas(intIndice).Posicion
                        Return intPosicion
                    End If

                    ' Si estos parámetros estan vacios.
                    If ((dFechaDesde = Nothing) OrElse (dFechaHasta = Nothing)) Then
                        intPosicion = mobjBalanceInfoResult.Columnas(intIndice).Posicion
                        Return intPosicion
                    End If
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Adds one to the Posicion of the first column found by the same matching rules as
    ''' GetPosicionCols; nothing changes when no column matches.
    ''' </summary>
    Private Function IncPosicionCols(ByVal intTipoColumna As enumbpTipoColumna, Optional ByVal dFechaDesde As Date = Nothing, Optional ByVal dFechaHasta As Date = Nothing) As Integer
        ' *******************************************************
        ' INCREMENTAR LA POSICIÓN DE LAS COLUMNAS QUE SE INDIQUEN.
        ' *******************************************************
        If Not IsNothing(mobjBalanceInfoResult.Columnas) Then
            For intIndice As Integer = 0 To mintNumeroColumnas - 1
                If (mobjBalanceInfoResult.Columnas(intIndice).Columna = intTipoColumna) Then
                    ' Buscar el campo donde se van a comparar las Fechas.
                    If ((dFechaDesde <> Nothing) AndAlso (dFechaHasta <> Nothing) AndAlso _
                        (dFechaDesde = mobjBalanceInfoResult.Columnas(intIndice).FechaDesde) AndAlso (dFechaHasta = mobjBalanceInfoResult.Columnas(intIndice).FechaHasta)) Then
                        mobjBalanceInfoResult.Columnas(intIndice).Posicion = mobjBalanceInfoResult.Columnas(intIndice).Posicion + 1
                        Exit Function
                    End If
                    ' Si estos parámetros estan vacios.
                    If ((dFechaDesde = Nothing) OrElse (dFechaHasta = Nothing)) Then
                        mobjBalanceInfoResult.Columnas(intIndice).Posicion = mobjBalanceInfoResult.Columnas(intIndice).Posicion + 1
                        Exit Function
                    End If
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Mirror of IncPosicionCols that subtracts one from the first matched column's Posicion.
    ''' </summary>
    Private Function DecPosicionCols(ByVal intTipoColumna As enumbpTipoColumna, Optional ByVal dFechaDesde As Date = Nothing, Optional ByVal dFechaHasta As Date = Nothing) As Integer
        ' *******************************************************
        ' DECREMENTAR LA POSICIÓN DE LAS COLUMNAS QUE SE INDIQUEN.
        ' *******************************************************
        If Not IsNothing(mobjBalanceInfoResult.Columnas) Then
            For intIndice As Integer = 0 To mintNumeroColumnas - 1
                If (mobjBalanceInfoResult.Columnas(intIndice).Columna = intTipoColumna) Then
                    ' Buscar el campo donde se van a comparar las Fechas.
                    If ((dFechaDesde <> Nothing) AndAlso (dFechaHasta <> Nothing) AndAlso _
                        (dFechaDesde = mobjBalanceInfoResult.Columnas(intIndice).FechaDesde) AndAlso (dFechaHasta = mobjBalanceInfoResult.Columnas(intIndice).FechaHasta)) Then
                        mobjBalanceInfoResult.Columnas(intIndice).Posicion = mobjBalanceInfoResult.Columnas(intIndice).Posicion - 1
                        Exit Function
                    End If
                    ' Si estos parámetros estan vacios.
                    If ((dFechaDesde = Nothing) OrElse (dFechaHasta = Nothing)) Then
                        mobjBalanceInfoResult.Columnas(intIndice).Posicion = mobjBalanceInfoResult.Columnas(intIndice).Posicion - 1
                        Exit Function
                    End If
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Sets the Etiqueta of the first column found by the same matching rules as GetPosicionCols;
    ''' no column changes when none matches.
    ''' </summary>
    Private Sub SetEtiqueta(ByVal intTipoColumna As enumbpTipoColumna, ByVal strEtiqueta As String, Optional ByVal dFechaDesde As Date = Nothing, Optional ByVal dFechaHasta As Date = Nothing)
        ' *****************************
        ' ESTABLECER EL TÍTULO DE UNA COLUMNA.
        ' *****************************
        Dim intPosicion As Integer = -1
        If Not IsNothing(mobjBalanceInfoResult.Columnas) Then
            For intIndice As Integer = 0 To mintNumeroColumnas - 1
                If (mobjBalanceInfoResult.Columnas(intIndice).Columna = intTipoColumna) Then
                    ' Buscar el campo donde se van a comparar las Fechas.
                    If ((dFechaDesde <> Nothing) AndAlso (dFechaHasta <> Nothing) AndAlso _
                        (dFechaDesde = mobjBalanceInfoResult.Columnas(intIndice).FechaDesde) AndAlso _
                        (dFechaHasta = mobjBalanceInfoResult.Columnas(intIndice).FechaHasta)) Then
                        mobjBalanceInfoResult.Columnas(intIndice).Etiqueta = strEtiqueta
                        Return
                    End If
                    ' Si estos parámetros estan vacios.
                    If ((dFechaDesde = Nothing) OrElse (dFechaHasta = Nothing)) Then
                        mobjBalanceInfoResult.Columnas(intIndice).Etiqueta = strEtiqueta
                        Return
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Labels the column held in mcolInfo according to its kind, finding the target through
    ''' mcolInfo's dates. Real columns show the exercise ID, with the previous exercise's ID for a
    ''' prior-year column, and variation columns show Var. (%). The accumulated column labels itself
    ''' with the period and relabels the matching Real column as a sum up to that period.
    ''' </summary>
    Private Sub SettingsEtiquetaCols()
        ' *****************************
        ' ESTABLECER EL TÍTULO DE LAS COLUMNAS.
        ' *****************************

        ' Obtener la fecha del Periodo.
        Dim strEtiquetaPeriodo As String
        ' For the accumulated column the period label is the closing description of MesHasta in
        ' the current exercise for month-based requests, or the request's end date as text
        ' otherwise.
        If (mobjBalanceInfoRequest.ColumnaAcumulado AndAlso Length(strEtiquetaPeriodo) = 0) Then
            If mobjBalanceInfoRequest.TipoPeriodo = enumbpTipoPeriodo.PorMeses Then
                Dim drLimiteTotalesPeriodo As Filter = New Filter
                Dim dtPeriodo As DataTable

                drLimiteTotalesPeriodo.Clear()
                drLimiteTotalesPeriodo.Add(New StringFilterItem("IDEjercicio", mobjBalanceInfoRequest.EjercicioActual))
                ' The closing row of MesHasta in the current exercise supplies DescMesCierre;
                ' without such a row the label stays empty.
                drLimiteTotalesPeriodo.Add(New StringFilterItem("IDMesCierre", mobjBalanceInfoRequest.MesHasta))
                Dim drCierre As Cierre = New Cierre
                dtPeriodo = drCierre.Filter(drLimiteTotalesPeriodo)
                If Not (IsNothing(dtPeriodo) OrElse dtPeriodo.Rows.Count <= 0) Then
                    strEtiquetaPeriodo = dtPeriodo.Rows(0)("DescMesCierre")
                End If
                drCierre = Nothing
                drLimiteTotalesPeriodo = Nothing
            Else
                ' CStr formats the end date with the current culture.
                strEtiquetaPeriodo = CStr(mobjBalanceInfoRequest.FechaHasta)
            End If
        End If

        Select Case mcolInfo.Columna
            Case enumbpTipoColumna.Notas
                Me.SetEtiqueta(enumbpTipoColumna.Notas, "Notas", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
            Case enumbpTipoColumna.Real
                Me.SetEtiqueta(enumbpTipoColumna.Real, mstrEjercicioActual, mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                ' For the prior-year column both calls match that same column by its dates, so the
                ' second call leaves the previous exercise's ID as its label.
                If (mobjBalanceInfoRequest.ColumnaAñoAnterior = True AndAlso mcolInfo.ColumnaAñoAnterior = True) Then
                    Me.SetEtiqueta(enumbpTipoColumna.Real, mstrEjercicioAnterior, mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
            Case enumbpTipoColumna.RealConIVA
                ' The tax label is set only when the column's start and end years equal the tax
                ' exercise's.
                If (mobjBalanceInfoRequest.EjercicioTributario AndAlso Year(mcolInfo.FechaDesde) = Year(mdFechaDesdeEjActualTributario) AndAlso Year(mcolInfo.FechaHasta) = Year(mdFechaHastaEjActualTributario)) Then
                    Me.SetEtiqueta(enumbpTipoColumna.RealConIVA, mstrEjercicioTributario, mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
            Case enumbpTipoColumna.VariacionRealConIva
                If (mobjBalanceInfoRequest.EjercicioTributario AndAlso mobjBalanceInfoRequest.MostrarVariaciones) Then
                    Me.SetEtiqueta(enumbpTipoColumna.VariacionRealConIva, "Var. (%)", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
            Case enumbpTipoColumna.Porcentaje
                Me.SetEtiqueta(enumbpTipoColumna.Porcentaje, "%", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
            Case enumbpTipoColumna.VariacionesPorcentaje
                If (mobjBalanceInfoRequest.ColumnaAñoAnterior AndAlso mobjBalanceInfoRequest.MostrarVariaciones) Then
                    Me.SetEtiqueta(enumbpTipoColumna.VariacionesPorcentaje, "Var. (%)", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
            Case enumbpTipoColumna.Acumulado
                If mobjBalanceInfoRequest.ColumnaAcumulado Then
                    ' The Real column sharing the accumulated column's dates is relabelled as Sum
                    ' hasta followed by the period and the current exercise in parentheses.
                    Me.SetEtiqueta(enumbpTipoColumna.Real, "Sum hasta " & strEtiquetaPeriodo & " (" & mstrEjercicioActual & ")", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                    Me.SetEtiqueta(enumbpTipoColumna.Acumulado, strEtiquetaPeriodo, mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
            Case enumbpTipoColumna.VariacionesAcumuladas
                If (mobjBalanceInfoRequest.ColumnaAcumulado AndAlso mobjBalanceInfoRequest.MostrarVariaciones) Then
                    Me.SetEtiqueta(enumbpTipoColumna.VariacionesAcumuladas, "Var. (%)", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
            Case enumbpTipoColumna.Presupuesto
                If (mobjBalanceInfoRequest.ColumnaPresupuesto) Then
                    Me.SetEtiqueta(enumbpTipoColumna.Presupuesto, "Presupuestos", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
            Case enumbpTipoColumna.VariacionesPresupuestos
                If (mobjBalanceInfoRequest.ColumnaPresupuesto AndAlso mobjBalanceInfoRequest.MostrarVariaciones) Then
                    Me.SetEtiqueta(enumbpTipoColumna.VariacionesPresupuestos, "Var. (%)", mcolInfo.FechaDesde, mcolInfo.FechaHasta)
                End If
        End Select
    End Sub

End Class
