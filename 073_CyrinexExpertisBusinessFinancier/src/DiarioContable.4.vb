' Builds and posts two year-end journal entries: a stock regularisation entry and a closing entry
' proposal. The regularisation method turns each regularisation row into up to four debit and
' credit lines, with their analytic cost-centre splits. It fills an in-memory apuntes table and a
' cost-centre table that share each line's IDApunte, then hands both to the PrcAddApuntes process
' in a single call. The closing entry builds one row per account balance returned by CuentaSaldo,
' skipping accounts whose code starts with 8. AsientoCierre chains GetPropuestaAsientoCierre,
' which only builds those rows, with ActualizarAsientoCierre, which runs only when the proposal
' has at least one row.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class DiarioContable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Metodos"
#Region "Contabilizaciones"
    ''' <summary>
    ''' Returns the state of the first posted entry reported as GeneradoOk. If posting yields no
    ''' states, or the apuntes table cannot be created, the function ends without a Return and gives
    ''' the enum's default value.
    ''' </summary>
    <Task()> Public Shared Function AsientoRegularizacionExistencias(ByVal data As DataAsientoRegularizacionExistencias, ByVal services As ServiceProvider) As ResultadoADDApuntes
        ' These are the step numbers of the inner loop, so they also fix the order in which lines
        ' are added for each row. Steps 1 and 2 carry the opening stock, and steps 3 and 4 carry
        ' the closing stock.
        Const clngRegApertura As Integer = 1 'Registro en la cuenta mayor
        Const clngRegRegularizacion As Integer = 2  'Registro en el Grupo 6 con contrapartida a la cuenta del PGC
        Const clngRegCierre As Integer = 3  'Registro en la cuenta mayor con las existencias actuales
        Const clngRegRegCierre As Integer = 4  'Registro del grupo 6 con contrapartida a la cuenta del PGC contra 7

        ' Reset to True at every step; a zero stock amount for that step's pair turns it off, so
        ' no line is created.
        Dim lboEstado As Boolean

        ' A missing or empty regularisation table never reaches posting and raises the error
        ' message in the Else branch instead.
        If Not IsNothing(data.Regularizacion) AndAlso data.Regularizacion.Rows.Count > 0 Then
            Dim monedaCache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim lMonedaA As MonedaInfo = monedaCache.MonedaA
            Dim lMonedaB As MonedaInfo = monedaCache.MonedaB
            ' Both tables start empty with the journal and cost-centre schemas; rows from every
            ' regularisation row accumulate here before the single posting call.
            Dim lDiarioApuntes As DataTable = New DiarioContable().AddNew

            Dim lDiarioApuntesCentro As DataTable = New DiarioContableCentro().AddNew

            ' When AddNew returns Nothing, nothing is posted and no error is raised.
            If Not IsNothing(lDiarioApuntes) Then


                ' A FechaAsiento left at DateTime.MinValue falls back to today's date for every
                ' line; the analytic calls below still receive data.FechaAsiento as given.
                Dim dFecApunte As Date = IIf(data.FechaAsiento <> DateTime.MinValue, data.FechaAsiento, Today)
                Dim ar As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
                ' Only the rows with an opening or a closing stock are posted: those with both at 0
                ' are left out, as the regularisation screen warns.
                Dim lfil As Filter = New Filter(FilterUnionOperator.Or)
                ' Only the A-currency amounts are tested, both here and in the step checks; the B
                ' amounts are posted whatever their value.
                lfil.Add(New NumberFilterItem("ExistenciasInicialesA", FilterOperator.NotEqual, 0))
                lfil.Add(New NumberFilterItem("ExistenciasFinalesA", FilterOperator.NotEqual, 0))
                Dim filtro As String = Nothing
                ' The OR filter becomes an ADO.NET expression string, so DataTable.Select can use
                ' it.
                filtro = lfil.Compose(New AdoFilterComposer)
                For Each registroregularizacion As DataRow In data.Regularizacion.Select(filtro)
                    For i As Integer = clngRegApertura To clngRegRegCierre
                        lboEstado = True
                        Select Case i
                            Case clngRegApertura, clngRegRegularizacion
                                ' Nz maps a null opening stock to 0, so a null skips steps 1 and 2
                                ' just as a zero does.
                                If Nz(registroregularizacion("ExistenciasInicialesA"), 0) = 0 Then

                                    lboEstado = False
                                End If
                            Case clngRegCierre, clngRegRegCierre
                                If Nz(registroregularizacion("ExistenciasFinalesA"), 0) = 0 Then
                                    lboEstado = False
                                End If
                        End Select
                        If lboEstado Then

                            ' Each accepted step creates one journal line with its own IDApunte;
                            ' the analytic rows added for that step are tied to this same ID.
                            Dim dRowApunte As DataRow = lDiarioApuntes.NewRow
                            dRowApunte("IDApunte") = AdminData.GetAutoNumeric
                            dRowApunte("IDEjercicio") = registroregularizacion("IDEjercicio")
                            dRowApunte("FechaApunte") = dFecApunte
                            dRowApunte("NAsiento") = data.NAsiento
                            dRowApunte("IdTipoApunte") = data.IDTipoApunte
                            ' Mes is derived from the resolved date, so a MinValue FechaAsiento
                            ' gives today's month.
                            dRowApunte("Mes") = Month(dRowApunte("FechaApunte"))
                            dRowApunte("FechaIntroduccion") = Today


                            Select Case i
                                Case clngRegApertura
                                    '-- Registro en la cuenta mayor
                                    dRowApunte("IDCContable") = registroregularizacion("IDCCDestino")
                                    dRowApunte("DescApunte") = registroregularizacion("TituloDestino")
                                    ' Debit line for the opening stock on the destination account:
                                    ' ImpApunte and ImpDebe both hold the positive rounded amount,
                                    ' each currency using its own decimals.
                                    dRowApunte("DH") = "D"
                                    dRowApunte("ImpApunteA") = xRound(CDbl(registroregularizacion("ExistenciasInicialesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpApunteB") = xRound(CDbl(registroregularizacion("ExistenciasInicialesB")), lMonedaB.NDecimalesImporte)
                                    dRowApunte("ImpDebeA") = xRound(CDbl(registroregularizacion("ExistenciasInicialesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpDebeB") = xRound(CDbl(registroregularizacion("ExistenciasInicialesB")), lMonedaB.NDecimalesImporte)
                                    ' The Then branch is empty, so analytics are split only when
                                    ' all three conditions hold: analytics are enabled, the
                                    ' destination account is analytic, and the destination
                                    ' analytic table exists.
                                    If Not (CBool(ar.AplicarAnalitica) AndAlso CBool(registroregularizacion("CCDestinoEsAnalitica")) AndAlso Not data.AnaliticaDestino Is Nothing) Then
                                    Else
                                        ' Destination analytic rows are matched through their
                                        ' IDApunte column against the regularisation row's ID,
                                        ' inserted into the expression by string concatenation.
                                        Dim analiticas() As DataRow = data.AnaliticaDestino.Select("IDApunte=" & registroregularizacion("ID"))
                                        ' lo siguiente para obtener el descuadre en caso de analitica en los importes
                                        If Not analiticas Is Nothing AndAlso analiticas.Length > 0 Then
                                            ' The copies go into a table with the origin analytic
                                            ' schema, so the destination rows must fit the columns
                                            ' of AnaliticaOrigen.
                                            Dim lAnalAux As DataTable = data.AnaliticaOrigen.Clone
                                            For Each analitica As DataRow In analiticas
                                                Dim dr As DataRow = lAnalAux.NewRow
                                                dr.ItemArray = analitica.ItemArray
                                                lAnalAux.Rows.Add(dr)
                                            Next
                                            ' -- Segun el diario van en positivo, en el PRN esto es en negativo
                                            ' lo siguiente para obtener el descuadre en caso de analitica en los importes
                                            Dim pAct As New DataActualizarAnalitica(registroregularizacion("ID"), CDbl(dRowApunte("ImpApunteA")), lAnalAux.Copy, data.FechaAsiento)
                                            ' ActualizarAnalitica receives the line's A amount
                                            ' together with the copied split rows. Its returned
                                            ' rows, not the input ones, become the cost-centre
                                            ' rows of this line.
                                            Dim dt As DataTable = ProcessServer.ExecuteTask(Of DataActualizarAnalitica, DataTable)(AddressOf ActualizarAnalitica, pAct, services)
                                            For Each dr As DataRow In dt.Rows
                                                Dim row As DataRow = lDiarioApuntesCentro.NewRow
                                                row.ItemArray = dr.ItemArray
                                                ' The returned rows keep their other values, but are
                                                ' re-pointed to the new journal line's ID.
                                                row("IDApunte") = dRowApunte("IDApunte")
                                                lDiarioApuntesCentro.Rows.Add(row)
                                            Next
                                            ' lo anterior para obtener el descuadre en caso de analitica en los importes
                                        End If
                                    End If

                                Case clngRegRegularizacion
                                    '-- Registro en el Grupo 6 con contrapartida a la cuenta del PGC
                                    dRowApunte("IDCContable") = registroregularizacion("IDCCOrigen")
                                    dRowApunte("DescApunte") = registroregularizacion("TituloOrigen")
                                    ' Credit line for the opening stock on the origin account:
                                    ' ImpApunte is negated and ImpHaber stays positive. For
                                    ' example, an opening stock of 500 gives ImpApunteA -500 and
                                    ' ImpHaberA 500.
                                    dRowApunte("DH") = "H"
                                    dRowApunte("ImpApunteA") = -xRound(CDbl(registroregularizacion("ExistenciasInicialesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpApunteB") = -xRound(CDbl(registroregularizacion("ExistenciasInicialesB")), lMonedaB.NDecimalesImporte)
                                    dRowApunte("ImpHaberA") = xRound(CDbl(registroregularizacion("ExistenciasInicialesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpHaberB") = xRound(CDbl(registroregularizacion("ExistenciasInicialesB")), lMonedaB.NDecimalesImporte)
                                    ' Same three-part test as the debit step, but with the origin
                                    ' account's analytic flag and the origin analytic table.
                                    If Not (CBool(ar.AplicarAnalitica) AndAlso CBool(registroregularizacion("CCOrigenEsAnalitica")) AndAlso Not data.AnaliticaOrigen Is Nothing) Then
                                    Else
                                        Dim analiticas() As DataRow = data.AnaliticaOrigen.Select("IDApunte=" & registroregularizacion("ID"))
                                        If Not analiticas Is Nothing AndAlso analiticas.Length > 0 Then
                                            For Each analitica As DataRow In analiticas
                                                Dim dr As DataRow = lDiarioApuntesCentro.NewRow
                                                dr.ItemArray = analitica.ItemArray
                                                dr("IDApunte") = dRowApunte("IDApunte")
                                                ' Credit lines copy the analytic rows directly and
                                                ' negate both amounts, so the split follows the
                                                ' negative sign of ImpApunte; ActualizarAnalitica is
                                                ' not called here.
                                                dr("ImporteA") = -analitica("ImporteA")
                                                dr("ImporteB") = -analitica("ImporteB")
                                                lDiarioApuntesCentro.Rows.Add(dr)
                                            Next
                                        End If
                                    End If
                                Case clngRegCierre
                                    '-- Registro en la cuenta mayor
                                    dRowApunte("IDCContable") = registroregularizacion("IDCCOrigen")
                                    dRowApunte("DescApunte") = registroregularizacion("TituloOrigen")
                                    ' Debit line for the closing stock on the origin account,
                                    ' built like step 1 but from ExistenciasFinales.
                                    dRowApunte("DH") = "D"
                                    dRowApunte("ImpApunteA") = xRound(CDbl(registroregularizacion("ExistenciasFinalesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpApunteB") = xRound(CDbl(registroregularizacion("ExistenciasFinalesB")), lMonedaB.NDecimalesImporte)
                                    dRowApunte("ImpDebeA") = xRound(CDbl(registroregularizacion("ExistenciasFinalesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpDebeB") = xRound(CDbl(registroregularizacion("ExistenciasFinalesB")), lMonedaB.NDecimalesImporte)

                                    ' Uses the origin analytic flag and table, unlike step 1,
                                    ' because this debit goes to the origin account.
                                    If Not (CBool(ar.AplicarAnalitica) AndAlso CBool(registroregularizacion("CCOrigenEsAnalitica")) AndAlso Not data.AnaliticaOrigen Is Nothing) Then
                                    Else
                                        Dim analiticas() As DataRow = data.AnaliticaOrigen.Select("IDApunte=" & registroregularizacion("ID"))
                                        If Not analiticas Is Nothing AndAlso analiticas.Length > 0 Then

                                            Dim lAnalAux As DataTable = data.AnaliticaOrigen.Clone
                                            For Each analitica As DataRow In analiticas
                                                Dim dr As DataRow = lAnalAux.NewRow
                                                dr.ItemArray = analitica.ItemArray
                                                lAnalAux.Rows.Add(dr)
                                            Next
                                            ' lo siguiente para obtener el descuadre en caso de analitica en los importes
                                            Dim pAct As New DataActualizarAnalitica(registroregularizacion("ID"), CDbl(dRowApunte("ImpApunteA")), lAnalAux.Copy, data.FechaAsiento)
                                            ' As in step 1, the split returned by
                                            ' ActualizarAnalitica for the closing amount becomes
                                            ' this line's cost-centre rows.
                                            Dim dt As DataTable = ProcessServer.ExecuteTask(Of DataActualizarAnalitica, DataTable)(AddressOf ActualizarAnalitica, pAct, services)
                                            For Each dr As DataRow In dt.Rows
                                                Dim row As DataRow = lDiarioApuntesCentro.NewRow
                                                row.ItemArray = dr.ItemArray
                                                row("IDApunte") = dRowApunte("IDApunte")
                                                lDiarioApuntesCentro.Rows.Add(row)
                                            Next
                                        End If
                                    End If
                                Case clngRegRegCierre
                                    '-- Registro en el Grupo 6 con contrapartida a la cuenta del PGC
                                    dRowApunte("IDCContable") = registroregularizacion("IDCCDestino")
                                    dRowApunte("DescApunte") = registroregularizacion("TituloDestino")
                                    ' Credit line for the closing stock on the destination
                                    ' account, with the same sign convention as step 2.
                                    dRowApunte("DH") = "H"
                                    dRowApunte("ImpApunteA") = -xRound(CDbl(registroregularizacion("ExistenciasFinalesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpApunteB") = -xRound(CDbl(registroregularizacion("ExistenciasFinalesB")), lMonedaB.NDecimalesImporte)
                                    dRowApunte("ImpHaberA") = xRound(CDbl(registroregularizacion("ExistenciasFinalesA")), lMonedaA.NDecimalesImporte)
                                    dRowApunte("ImpHaberB") = xRound(CDbl(registroregularizacion("ExistenciasFinalesB")), lMonedaB.NDecimalesImporte)

                                    If Not (CBool(ar.AplicarAnalitica) AndAlso CBool(registroregularizacion("CCDestinoEsAnalitica")) AndAlso Not data.AnaliticaDestino Is Nothing) Then
                                    Else
                                        Dim analiticas() As DataRow = data.AnaliticaDestino.Select("IDApunte=" & registroregularizacion("ID"))
                                        If Not analiticas Is Nothing AndAlso analiticas.Length > 0 Then
                                            For Each analitica As DataRow In analiticas
                                                Dim dr As DataRow = lDiarioApuntesCentro.NewRow
                                                dr.ItemArray = analitica.ItemArray
                                                dr("IDApunte") = dRowApunte("IDApunte")
                                                ' The amounts are negated to match the negative
                                                ' ImpApunte of this credit line.
                                                dr("ImporteA") = -analitica("ImporteA")
                                                dr("ImporteB") = -analitica("ImporteB")
                                                lDiarioApuntesCentro.Rows.Add(dr)
                                            Next
                                        End If
                                    End If
                            End Select

                            '-- Se rellenan las demás columnas mayor
                            For iCont As Integer = 1 To 6
                                ' Mayor1 to Mayor6 hold the account code's prefixes of length 1 to
                                ' 6. For account "4300001", Mayor1 is "4", Mayor2 is "43" and
                                ' Mayor6 is "430000"; codes shorter than six characters repeat the
                                ' whole code in the higher columns.
                                dRowApunte("Mayor" & iCont) = Left(dRowApunte("IDCContable"), iCont)
                            Next

                            ' A line is added only after all its columns are set; its analytic
                            ' rows were already added above.
                            lDiarioApuntes.Rows.Add(dRowApunte)
                        End If
                    Next
                Next

                ' Lines and cost-centre rows from all regularisation rows are posted together in
                ' one call.
                Dim dataContabilizacion As New DataPrcAddApuntes(lDiarioApuntes, lDiarioApuntesCentro, False)
                Dim result As DataResultadoAddApuntes = ProcessServer.RunProcess(GetType(PrcAddApuntes), dataContabilizacion)

                ' Each reported state is checked in dictionary key order. A failing state raises
                ' its error message through GenerateError, and the first GeneradoOk state is
                ' returned.
                If Not result.Estados Is Nothing AndAlso result.Estados.Items().Count > 0 Then
                    For Each clave As String In result.Estados.Items().Keys
                        Dim estado As DataAsientoEstado = result.Estados.Items()(clave)
                        If estado.Estado <> ResultadoADDApuntes.GeneradoOk Then
                            Dim strError As String = ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, estado, services)
                            ApplicationService.GenerateError(strError)
                        Else
                            Return estado.Estado
                        End If
                    Next
                End If
            End If
        Else
            ' Deben de existir datos para contabilizar si no habria q sacar un aviso por pantalla
            ApplicationService.GenerateError("No hay datos a contabilizar. Revise sus datos.")
        End If
    End Function

    ''' <summary>
    ''' Returns the integer from ActualizarAsientoCierre. When the proposal is Nothing or has no
    ''' rows, it returns the Integer default of 0.
    ''' </summary>
    <Task()> Public Shared Function AsientoCierre(ByVal data As DataAsiento, ByVal services As ServiceProvider) As Integer
        Dim resultado As ResultContabilizacion = ProcessServer.ExecuteTask(Of DataAsiento, ResultContabilizacion) _
                           (AddressOf GetPropuestaAsientoCierre, data, services)
        ' GetPropuestaAsientoCierre returns Nothing when there are no balances to close, so the
        ' Nothing check comes before Asientos is read.
        If Not resultado Is Nothing AndAlso Not resultado.Asientos Is Nothing AndAlso _
           resultado.Asientos.Rows.Count > 0 Then
            Return ProcessServer.ExecuteTask(Of ResultContabilizacion, Integer) _
                           (AddressOf ActualizarAsientoCierre, resultado, services)
        Else
        End If
    End Function
    ''' <summary>
    ''' Builds the closing entry rows in memory, without saving them, so that each listed account
    ''' balance is cancelled. It returns Nothing when CuentaSaldo gives no rows, or when every
    ''' account code starts with 8.
    ''' </summary>
    <Task()> Public Shared Function GetPropuestaAsientoCierre(ByVal data As DataAsiento, ByVal services As ServiceProvider) As ResultContabilizacion
        Dim dt As DataTable
        Dim lDiarioApuntes As New DiarioContable()
        Dim dtAsientos As DataTable

        ' The NoRowsFilterItem query returns no rows and only gives an empty table with the
        ' journal schema to fill.
        dtAsientos = lDiarioApuntes.Filter(New NoRowsFilterItem)
        ' obtengo los saldos de las subcuentas
        Dim lFiltro As New Filter

        ' An empty filter is passed, so balances come for the whole exercise without narrowing by
        ' account.
        Dim saldos As New DataCuentaSaldo(data.IDEjercicio, lFiltro, Nothing)
        dt = ProcessServer.ExecuteTask(Of DataCuentaSaldo, DataTable)(AddressOf CuentaSaldo, saldos, services)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Accounts whose code starts with "8" are left out of the closing entry.
            Dim query As List(Of DataRow) = (From c In dt _
                                     Where Not CStr(c.Item("Cuenta")).StartsWith("8") _
                                     Select c).ToList
            Dim dr, drNew As DataRow
            If Not query Is Nothing AndAlso query.Count > 0 Then
                For Each dr In query
                    With dtAsientos
                        drNew = .NewRow

                        drNew("IDEjercicio") = data.IDEjercicio
                        drNew("IDCContable") = dr.Item("Cuenta")
                        drNew("FechaApunte") = data.FechaAsiento
                        drNew("NAsiento") = data.NAsiento

                        drNew("DescApunte") = AdminData.GetMessageText("Asiento de Cierre")

                        drNew("IdTipoApunte") = enumDiarioTipoApunte.Cierre

                        ' The balance is negated so that the line brings the account to zero. For
                        ' example, SaldoA 1500 gives ImpApunteA -1500, which is posted as a credit
                        ' of 1500.
                        drNew("ImpApunteA") = -(dr.Item("SaldoA"))
                        drNew("ImpApunteB") = -(dr.Item("SaldoB"))

                        ' Only a positive ImpApunteA becomes a debit. Zero and negative amounts
                        ' take the Else branch: a balance of -200 gives a debit of 200, while a
                        ' zero balance gives a credit line of 0.
                        If drNew("ImpApunteA") > 0 Then
                            drNew("ImpDebeA") = drNew("ImpApunteA")
                            drNew("ImpDebeB") = drNew("ImpApunteB")

                            drNew("ImpHaberA") = 0
                            drNew("ImpHaberB") = 0
                            drNew("DH") = "D"
                        Else
                            drNew("ImpDebeA") = 0
                            drNew("ImpDebeB") = 0

                            ' ImpHaber is stored positive, so the negative ImpApunte is negated
                            ' back.
                            drNew("ImpHaberA") = -drNew("ImpApunteA")
                            drNew("ImpHaberB") = -drNew("ImpApunteB")

                            drNew("DH") = "H"
                        End If

                        ' The foreign-currency amount is negated like the balances, with a null
                        ' becoming 0.
                        drNew("ImpMoneda") = -Nz(dr.Item("ImpMoneda"), 0)
                        ' IDMoneda is copied only when the balance row has a non-empty currency;
                        ' otherwise the column keeps its default.
                        If Length(dr.Item("IDMoneda")) > 0 Then drNew("IDMoneda") = dr.Item("IDMoneda")
                        .Rows.Add(drNew)
                    End With
                Next

                Dim lResult As New ResultContabilizacion
                lResult.Asientos = dtAsientos

                If dtAsientos.Rows.Count > 0 Then
                    ' ReDim to the current Length grows the array by one, and the exercise is
                    ' written into that new last slot. The array must already exist, because its
                    ' Length is read.
                    ReDim Preserve lResult.VectorEjercicios(lResult.VectorEjercicios.Length)
                    lResult.VectorEjercicios(lResult.VectorEjercicios.Length - 1) = data.IDEjercicio
                End If
                ' The rows are only proposed; AsientoCierre passes them to ActualizarAsientoCierre
                ' for saving.
                Return lResult
            Else
            End If
        Else
        End If

    End Function


#End Region
#End Region


End Class
