' Fills a report table with per-account debit, credit and debtor or creditor balances from a
' balance table passed in a parameter hashtable. A first pass takes balance rows whose DebeA and
' HaberA are both zero. It splits their signed ImporteA into DebeA or HaberA, writes the result
' back into the source row, and adds a report row for each row with a nonzero amount. A second
' pass takes rows that already carried DebeA or HaberA. It either puts them in the opening columns
' of the first report row with the same Cuenta, recomputing that row's balance, or adds a new row
' holding only opening amounts. Text comparison mode makes the string equality tests here ignore
' case.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Public Class clsReports

    ''' <summary>
    ''' dtReport is replaced by a new table from CrearDTReportBalSumasSaldosApertura, so any table
    ''' the caller passes in is discarded. The Moneda parameter chooses which column set, A or B,
    ''' feeds the report.
    ''' </summary>
    Public Overridable Sub CargarDatos_BalSumasSaldosApertura(ByRef dtReport As DataTable, ByVal htParameters As Hashtable)

        ' nLen is 1 when the hashtable has entries and 0 otherwise; in the If below, 1 reads as
        ' True.
        Dim nLen As Integer = IIf(htParameters Is Nothing OrElse htParameters.Count <= 0, 0, 1)
        Dim dtBalance As DataTable
        Dim bPorMoneda As Boolean
        If nLen Then
            dtBalance = htParameters("Balance")
            ' Because of Option Compare Text, both "A" and "a" select the A columns (DebeA,
            ' HaberA, ImporteA); any other value selects the B columns.
            bPorMoneda = (htParameters("Moneda") = "A")
        End If

        Dim SaldoD As Double
        Dim SaldoV As Double
        Dim dr As DataRow

        dtReport = CrearDTReportBalSumasSaldosApertura()

        Dim DebeA As Double
        Dim HaberA As Double

        ' The list is materialised now, so the writes to DebeA and HaberA in the loop do not
        ' change its membership, and the second query can exclude exactly these rows.
        Dim lstDebeAperturaA = (From filaDebeApertura As DataRow In dtBalance.AsEnumerable() _
            Where filaDebeApertura.Field(Of Double)("DebeA") = 0.0 AndAlso filaDebeApertura.Field(Of Double)("HaberA") = 0.0 _
            Select filaDebeApertura).ToList()

        Dim DebeB As Double
        Dim HaberB As Double

        If lstDebeAperturaA.Count > 0 Then
            For Each row As DataRow In lstDebeAperturaA
                ' The sign of ImporteA picks the side: 250 gives DebeA 250 and HaberA 0, and -150
                ' gives DebeA 0 and HaberA 150. In this branch an ImporteA of 0 falls to the Else
                ' and leaves both at 0.
                If row.Table.Columns.Contains("IDCentroCoste") AndAlso Length(row("IDCentroCoste")) > 0 Then
                    If row("ImporteA") > 0 Then
                        row("DebeA") = Nz(row("ImporteA"), 0)
                        row("HaberA") = 0
                    Else
                        row("DebeA") = 0
                        row("HaberA") = Math.Abs(Nz(row("ImporteA"), 0))
                    End If
                ElseIf row.Table.Columns.Contains("ImporteA") AndAlso Nz(row("ImporteA"), Nothing) <> 0 Then
                    If row("ImporteA") > 0 Then
                        row("DebeA") = Nz(row("ImporteA"), 0)
                        row("HaberA") = 0
                    Else
                        row("DebeA") = 0
                        row("HaberA") = Math.Abs(Nz(row("ImporteA"), 0))
                    End If
                End If

                DebeA = row("DebeA")
                HaberA = row("HaberA")
                ' SaldoD feeds the A-column report and SaldoV the B-column one; both are computed
                ' whatever bPorMoneda is.
                SaldoD = (row("DebeA") - row("HaberA"))
                SaldoV = (row("DebeB") - row("HaberB"))

                ' This test always uses the A amounts, even when the report row is built from the
                ' B columns.
                If DebeA <> 0 OrElse HaberA <> 0 Then
                    dr = dtReport.NewRow

                    If CBool(htParameters("BalanceMesChecked")) Then
                        dr("Mes") = row("Mes")
                        dr("DescripcionMes") = row("DescripcionMes")
                    End If
                    If bPorMoneda Then
                        If CBool(htParameters("PorCentroCosteChecked")) Then
                            dr("IdCentroCoste") = row("IdCentroCoste")
                        Else : dr("IdCentroCoste") = String.Empty
                        End If
                        If CBool(htParameters("AgruparPorEmpresaChecked")) Then
                            dr("IdEmpresaConsolidacion") = row("IdEmpresaConsolidacion")
                        Else : dr("IdEmpresaConsolidacion") = String.Empty
                        End If
                        dr("Cuenta") = row("Cuenta")
                        dr("DescCuenta") = Nz(row("DescCuenta"), String.Empty)
                        dr("Debe") = row("DebeA")
                        dr("Haber") = row("HaberA")

                        ' Within this block exactly one of DebeA and HaberA is nonzero, so SaldoD
                        ' is nonzero and only one of Deudor and Acreedor is filled; the other
                        ' stays unset.
                        If SaldoD > 0 Then
                            dr("Deudor") = Math.Abs(SaldoD)
                        Else
                            dr("Acreedor") = Math.Abs(SaldoD)
                        End If
                    Else
                        dr("Cuenta") = row("Cuenta")
                        If CBool(htParameters("PorCentroCosteChecked")) Then
                            dr("IdCentroCoste") = row("IdCentroCoste")
                        Else : dr("IdCentroCoste") = String.Empty
                        End If
                        If CBool(htParameters("AgruparPorEmpresaChecked")) Then
                            dr("IdEmpresaConsolidacion") = row("IdEmpresaConsolidacion")
                        Else : dr("IdEmpresaConsolidacion") = String.Empty
                        End If
                        dr("DescCuenta") = Nz(row("DescCuenta"), String.Empty)
                        dr("Debe") = row("DebeB")
                        dr("Haber") = row("HaberB")

                        ' A SaldoV of zero falls to the Else and writes an Acreedor of 0.
                        If SaldoV > 0 Then
                            dr("Deudor") = Math.Abs(SaldoV)
                        Else
                            dr("Acreedor") = Math.Abs(SaldoV)
                        End If
                    End If
                    dtReport.Rows.Add(dr)
                End If
            Next row
        End If

        ' Rows converted in the first pass had DebeA and HaberA written back into dtBalance, so
        ' this query, run afterwards, leaves out the rows of the first pass. Opening amounts of the
        ' remaining rows are copied onto the report row already added for the same Cuenta.
        Dim lstDebeApertura = (From filaDebeApertura As DataRow In dtBalance.AsEnumerable() _
            Where (filaDebeApertura.Field(Of Double)("DebeA") <> 0.0 OrElse filaDebeApertura.Field(Of Double)("HaberA") <> 0.0) _
                AndAlso Not lstDebeAperturaA.Contains(filaDebeApertura) _
            Select filaDebeApertura).ToList()

        Dim lstFilas As List(Of DataRow)

        If lstDebeApertura.Count > 0 Then
            For Each row As DataRow In lstDebeApertura
                ' With Option Compare Text, Cuenta values that differ only in case match.
                lstFilas = (From filaImporteApertura As DataRow In dtReport.AsEnumerable() _
                    Where filaImporteApertura.Field(Of String)("Cuenta") = row("Cuenta") _
                    Select filaImporteApertura).ToList()

                ' Only the first report row with this Cuenta receives the opening amounts, even
                ' when cost-centre or company grouping produced several rows for it.
                If lstFilas.Count > 0 Then
                    If bPorMoneda Then
                        lstFilas(0)("DebeApertura") = row("DebeA")
                        lstFilas(0)("HaberApertura") = row("HaberA")
                    Else
                        lstFilas(0)("DebeApertura") = row("DebeB")
                        lstFilas(0)("HaberApertura") = row("HaberB")
                    End If

                    ' Example: Debe 200, Haber 50, DebeApertura 0 and HaberApertura 300 give
                    ' SaldoD = 200 - 350 = -150, so Deudor becomes 0 and Acreedor 150. Both
                    ' columns are written, so a balance whose side changes overwrites the value
                    ' set in the first pass.
                    SaldoD = (Nz(lstFilas(0)("Debe"), 0) + Nz(lstFilas(0)("DebeApertura"), 0)) _
                        - (Nz(lstFilas(0)("Haber"), 0) + Nz(lstFilas(0)("HaberApertura"), 0))

                    If SaldoD > 0 Then
                        lstFilas(0)("Deudor") = Math.Abs(SaldoD)
                        lstFilas(0)("Acreedor") = 0
                    ElseIf SaldoD < 0 Then
                        lstFilas(0)("Deudor") = 0
                        lstFilas(0)("Acreedor") = Math.Abs(SaldoD)
                    Else
                        lstFilas(0)("Deudor") = 0
                        lstFilas(0)("Acreedor") = 0
                    End If
                Else
                    ' No report row exists for this Cuenta. Unlike the first pass, an ImporteA of
                    ' 0 leaves the row's existing DebeA and HaberA untouched, while a nonzero
                    ' ImporteA overwrites them.
                    If row.Table.Columns.Contains("IDCentroCoste") AndAlso Length(row("IDCentroCoste")) > 0 Then
                        If row("ImporteA") > 0 Then
                            row("DebeA") = Nz(row("ImporteA"), 0)
                            row("HaberA") = 0
                        ElseIf row("ImporteA") < 0 Then
                            row("DebeA") = 0
                            row("HaberA") = Math.Abs(Nz(row("ImporteA"), 0))
                        End If
                    ElseIf row.Table.Columns.Contains("ImporteA") AndAlso Nz(row("ImporteA"), Nothing) <> 0 Then
                        If row("ImporteA") > 0 Then
                            row("DebeA") = Nz(row("ImporteA"), 0)
                            row("HaberA") = 0
                        ElseIf row("ImporteA") < 0 Then
                            row("DebeA") = 0
                            row("HaberA") = Math.Abs(Nz(row("ImporteA"), 0))
                        End If
                    End If

                    ' DebeB and HaberB hold the A amounts here and serve only for the test below.
                    DebeB = row("DebeA")
                    HaberB = row("HaberA")

                    SaldoD = (row("DebeA") - row("HaberA"))
                    SaldoV = (row("DebeB") - row("HaberB"))

                    ' As in the first pass, the test uses the A amounts whichever column set
                    ' builds the row.
                    If DebeB <> 0 OrElse HaberB <> 0 Then
                        dr = dtReport.NewRow

                        If CBool(htParameters("BalanceMesChecked")) Then
                            dr("Mes") = row("Mes")
                            dr("DescripcionMes") = row("DescripcionMes")
                        End If
                        If bPorMoneda Then
                            If CBool(htParameters("PorCentroCosteChecked")) Then
                                dr("IdCentroCoste") = row("IdCentroCoste")
                            Else : dr("IdCentroCoste") = String.Empty
                            End If
                            If CBool(htParameters("AgruparPorEmpresaChecked")) Then
                                dr("IdEmpresaConsolidacion") = row("IdEmpresaConsolidacion")
                            Else : dr("IdEmpresaConsolidacion") = String.Empty
                            End If
                            dr("Cuenta") = row("Cuenta")
                            dr("DescCuenta") = Nz(row("DescCuenta"), String.Empty)
                            ' The new row carries only the opening columns; Debe and Haber stay
                            ' unset.
                            dr("DebeApertura") = row("DebeA")
                            dr("HaberApertura") = row("HaberA")

                            ' A zero SaldoD leaves both Deudor and Acreedor unset.
                            If SaldoD > 0 Then
                                dr("Deudor") = Math.Abs(SaldoD)
                            ElseIf SaldoD < 0 Then
                                dr("Acreedor") = Math.Abs(SaldoD)
                            End If
                        Else
                            dr("Cuenta") = row("Cuenta")
                            If CBool(htParameters("PorCentroCosteChecked")) Then
                                dr("IdCentroCoste") = row("IdCentroCoste")
                            Else : dr("IdCentroCoste") = String.Empty
                            End If
                            If CBool(htParameters("AgruparPorEmpresaChecked")) Then
                                dr("IdEmpresaConsolidacion") = row("IdEmpresaConsolidacion")
                            Else : dr("IdEmpresaConsolidacion") = String.Empty
                            End If
                            dr("DescCuenta") = Nz(row("DescCuenta"), String.Empty)
                            dr("DebeApertura") = row("DebeB")
                            dr("HaberApertura") = row("HaberB")

                            ' A zero SaldoV likewise leaves both balance columns unset, unlike the
                            ' first pass.
                            If SaldoV > 0 Then
                                dr("Deudor") = Math.Abs(SaldoV)
                            ElseIf SaldoV < 0 Then
                                dr("Acreedor") = Math.Abs(SaldoV)
                            End If
                        End If
                        dtReport.Rows.Add(dr)
                    End If
                End If
            Next row
        End If

        End Sub

    End Class

End Namespace
