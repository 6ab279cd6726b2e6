' Builds the data tables behind two accounting reports and picks the formula setup for several
' others, as members of the partial clsReports class. The NIIF trial balance merges a tax balance
' and a NIIF balance, both passed in the parameter hashtable, into one row per account. The
' difference between the two goes into an AID or PID column. The operating-account report takes
' the general balance rows and gives each group 6 and 7 account its share of its group total. The
' CrearDTReport functions define the column layouts the loaders fill, so a column renamed there
' must be renamed in the loader too. Option Compare Text makes string comparisons here
' case-insensitive, so a Moneda of "a" also selects currency A.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine

#End Region


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class clsReports

#Region "Reports DataTables"

#End Region

#Region "Reporte Balance Sumas y Saldos NIIF"

        ''' <summary>
        ''' Fills dtReport from the two balances in htParameters in two passes. First, every
        ''' tax-balance row with movement becomes a report row, matched to the NIIF balance by
        ''' account. Then NIIF-balance accounts that have no report row yet are appended. Keys read
        ''' are Balance, BalanceTributario, Moneda, BalanceMesChecked, PorCentroCosteChecked and
        ''' AgruparPorEmpresaChecked. Rows of both input balances may have DebeA and HaberA
        ''' rewritten in place.
        ''' </summary>
        Public Overridable Sub CargarDatos_BalSumasSaldosNIIF(ByRef dtReport As DataTable, ByVal htParameters As Hashtable)
            Dim blnIsEuro As Boolean

            Dim dtBalance As DataTable
            Dim dtBalanceTributario As DataTable

            ' A non-empty hashtable sets this to 1, which the If below treats as True.
            Dim intNumParameters As Integer = 0
            If Not (htParameters Is Nothing) AndAlso htParameters.Count > 0 Then
                intNumParameters = 1
            End If

            Dim dImporteA As Double
            Dim dImporteB As Double

            If intNumParameters Then
                dtBalance = htParameters("Balance")
                dtBalanceTributario = htParameters("BalanceTributario")
                ' Moneda "A" makes the report use the A amount columns (DebeA, HaberA); any other
                ' value makes it use the B columns.
                blnIsEuro = (htParameters("Moneda") = "A")
            End If

            ' dtReport is replaced by a fresh table, so any rows the caller passed in are
            ' discarded.
            dtReport = CrearDTReportBalSumasSaldosNIIF()

            Dim dr As DataRow
            Dim drCtaTrib As DataRow()
            Dim drT As DataRow
            Dim drT_Consulta As DataRow()
            Dim drResult As DataRow
            Dim strFilter As String
            Dim strFilterCtaTrib As String
            Dim dDebeA As Double
            Dim dHaberA As Double

            ' Cost-center rows of the NIIF balance get DebeA and HaberA rebuilt from the signed
            ' ImporteA, before the lookups below read them. For example, ImporteA -50 gives DebeA
            ' 0 and HaberA 50, and ImporteA 0 gives both 0.
            If dtBalance.Columns.Contains("IDCentroCoste") Then
                drT_Consulta = dtBalance.Select("NOT IDCentroCoste IS NULL")
                For i As Integer = 0 To drT_Consulta.Length - 1
                    dr = drT_Consulta(i)
                    If dr.Table.Columns.Contains("IDCentroCoste") AndAlso Length(dr("IDCentroCoste")) > 0 Then
                        If dr("ImporteA") > 0 Then
                            dr("DebeA") = Nz(dr("ImporteA"), 0)
                            dr("HaberA") = 0
                        Else
                            dr("DebeA") = 0
                            dr("HaberA") = Math.Abs(Nz(dr("ImporteA"), 0))
                        End If
                    End If
                Next
            End If

            ' Every tax-balance row is visited. Rows with a cost center get the same ImporteA
            ' split before DebeA and HaberA are read; other rows keep their stored values.
            For Each dr In dtBalanceTributario.Select
                If dr.Table.Columns.Contains("IDCentroCoste") AndAlso Length(dr("IDCentroCoste")) > 0 Then
                    If dr("ImporteA") > 0 Then
                        dr("DebeA") = Nz(dr("ImporteA"), 0)
                        dr("HaberA") = 0
                    Else
                        dr("DebeA") = 0
                        dr("HaberA") = Math.Abs(Nz(dr("ImporteA"), 0))
                    End If
                End If

                dDebeA = dr("DebeA")
                dHaberA = dr("HaberA")

                dImporteA = dr("DebeA") - dr("HaberA")
                dImporteB = dr("DebeB") - dr("HaberB")

                ' An account with no currency-A movement is skipped even when the report shows
                ' currency B, because the test uses DebeA and HaberA in both cases.
                If Not (dDebeA = 0) OrElse Not (dHaberA = 0) Then
                    drResult = dtReport.NewRow

                    ' Month, cost center and company are copied only when their option is set.
                    ' Otherwise cost center and company are blank, so rows for different cost
                    ' centers or companies carry no key that tells them apart.
                    If htParameters("BalanceMesChecked") Then
                        drResult("Mes") = dr("Mes")
                        drResult("DescripcionMes") = dr("DescripcionMes")
                    End If
                    ' The two currency branches differ only in whether the A or B Debe, Haber and
                    ' net balance are copied.
                    If blnIsEuro Then
                        If htParameters("PorCentroCosteChecked") Then
                            drResult("IdCentroCoste") = dr("IdCentroCoste")
                        Else
                            drResult("IdCentroCoste") = String.Empty
                        End If
                        If htParameters("AgruparPorEmpresaChecked") Then
                            drResult("IdEmpresaConsolidacion") = dr("IdEmpresaConsolidacion")
                        Else
                            drResult("IdEmpresaConsolidacion") = String.Empty
                        End If
                        drResult("Cuenta") = dr("Cuenta")
                        drResult("DescCuenta") = Nz(dr("DescCuenta"), String.Empty)
                        drResult("Debe") = dr("DebeA")
                        drResult("Haber") = dr("HaberA")
                        ' CantidadTrib is the tax net balance, Debe minus Haber, in the chosen
                        ' currency.
                        drResult("CantidadTrib") = dImporteA
                    Else
                        If htParameters("PorCentroCosteChecked") Then
                            drResult("IdCentroCoste") = dr("IdCentroCoste")
                        Else
                            drResult("IdCentroCoste") = String.Empty
                        End If
                        If htParameters("AgruparPorEmpresaChecked") Then
                            drResult("IdEmpresaConsolidacion") = dr("IdEmpresaConsolidacion")
                        Else
                            drResult("IdEmpresaConsolidacion") = String.Empty
                        End If
                        drResult("Cuenta") = dr("Cuenta")
                        drResult("DescCuenta") = Nz(dr("DescCuenta"), String.Empty)
                        drResult("Debe") = dr("DebeB")
                        drResult("Haber") = dr("HaberB")
                        drResult("CantidadTrib") = dImporteB
                    End If
                    dtReport.Rows.Add(drResult)

                ' Ahora sacamos los saldos en euros y pesetas
                strFilterCtaTrib = "Cuenta = '" & dr("Cuenta") & "'"

                ' Compatibilidad Retros anteriores del balance
                If htParameters("PorCentroCosteChecked") AndAlso Length(dr("IDCentroCoste")) > 0 Then
                    ' The cost-center condition is added only when grouping by cost center and the
                    ' row has one; otherwise the match is on account alone.
                    strFilterCtaTrib = strFilterCtaTrib & " AND IDCentroCoste =" & _
                        Quoted(dr("IDCentroCoste"))
                End If

                ' Only the first matching NIIF row is used. Its net balance goes into the row just
                ' added, which is the last row of dtReport at this point.
                drCtaTrib = dtBalance.Select(strFilterCtaTrib)

                If drCtaTrib.Length > 0 Then
                    If blnIsEuro Then
                        dtReport.Rows(dtReport.Rows.Count - 1)("CantidadNIIF") = drCtaTrib(0)("DebeA") - Nz(drCtaTrib(0)("HaberA"), 0)
                    Else
                        dtReport.Rows(dtReport.Rows.Count - 1)("CantidadNIIF") = drCtaTrib(0)("DebeB") - Nz(drCtaTrib(0)("HaberB"), 0)
                    End If
                End If

                ' A positive NIIF minus tax goes to CantidadAID; otherwise its absolute value goes
                ' to CantidadPID, leaving the other column null. NIIF 120 and tax 100 give AID 20,
                ' and NIIF 90 with tax 100 gives PID 10. With no NIIF match, CantidadNIIF stays
                ' null and Nz reads it as 0, so tax 100 gives PID 100.
                If Nz(dtReport.Rows(dtReport.Rows.Count - 1)("CantidadNIIF"), 0) - Nz(dtReport.Rows(dtReport.Rows.Count - 1)("CantidadTrib"), 0) > 0 Then
                    dtReport.Rows(dtReport.Rows.Count - 1)("CantidadAID") = Math.Abs(Nz(dtReport.Rows(dtReport.Rows.Count - 1)("CantidadNIIF"), 0) - Nz(dtReport.Rows(dtReport.Rows.Count - 1)("CantidadTrib"), 0))
                Else
                    dtReport.Rows(dtReport.Rows.Count - 1)("CantidadPID") = Math.Abs(Nz(dtReport.Rows(dtReport.Rows.Count - 1)("CantidadNIIF"), 0) - Nz(dtReport.Rows(dtReport.Rows.Count - 1)("CantidadTrib"), 0))
                End If
                End If
            Next

            ' Second pass. A NIIF account already in dtReport is skipped, so NIIF accounts whose
            ' tax row had no movement, or had no tax row at all, still reach the report.
            For Each drT In dtBalance.Select
                strFilter = "Cuenta = '" & drT("Cuenta") & "'"
                ' Compatibilidad Retros anteriores del balance
                If htParameters("PorCentroCosteChecked") AndAlso Length(drT("IDCentroCoste")) > 0 Then
                    strFilter = strFilter & " AND IDCentroCoste =" & _
                            Quoted(drT("IDCentroCoste"))
                End If
                ' The lookup runs against the report rows themselves, including those added in
                ' this loop. It matches on account, and optionally cost center, but not on month
                ' or company. So once an account is reported for one month, that account's NIIF
                ' rows for other months are not added.
                drCtaTrib = dtReport.Select(strFilter)
                If drCtaTrib.Length = 0 Then
                    Dim dDebeA_A As Double
                    Dim dHaberA_A As Double
                    dDebeA_A = drT("DebeA")
                    dHaberA_A = drT("HaberA")

                    dImporteA = drT("DebeA") - drT("HaberA")
                    dImporteB = drT("DebeB") - drT("HaberB")


                    ' A NIIF-only row has no CantidadTrib. A positive balance goes to CantidadAID
                    ' and any other to CantidadPID as an absolute value, so Debe 0 and Haber 80
                    ' give CantidadNIIF -80 and CantidadPID 80.
                    If Not (dDebeA_A = 0) OrElse Not (dHaberA_A = 0) Then
                        drResult = dtReport.NewRow

                        If htParameters("BalanceMesChecked") Then
                            drResult("Mes") = drT("Mes")
                            drResult("DescripcionMes") = drT("DescripcionMes")
                        End If
                        If blnIsEuro Then
                            If htParameters("PorCentroCosteChecked") Then
                                drResult("IdCentroCoste") = drT("IdCentroCoste")
                            Else
                                drResult("IdCentroCoste") = String.Empty
                            End If
                            If htParameters("AgruparPorEmpresaChecked") Then
                                drResult("IdEmpresaConsolidacion") = drT("IdEmpresaConsolidacion")
                            Else
                                drResult("IdEmpresaConsolidacion") = String.Empty
                            End If
                            drResult("Cuenta") = drT("Cuenta")
                            drResult("DescCuenta") = Nz(drT("DescCuenta"), String.Empty)
                            drResult("Debe") = drT("DebeA")
                            drResult("Haber") = drT("HaberA")

                            ' Datos NIIF
                            drResult("CantidadNIIF") = dImporteA
                            If dImporteA > 0 Then
                                drResult("CantidadAID") = Math.Abs(dImporteA)
                            Else
                                drResult("CantidadPID") = Math.Abs(dImporteA)
                            End If
                        Else
                            If htParameters("PorCentroCosteChecked") Then
                                drResult("IdCentroCoste") = drT("IdCentroCoste")
                            Else
                                drResult("IdCentroCoste") = String.Empty
                            End If
                            drResult("Cuenta") = drT("Cuenta")
                            If htParameters("AgruparPorEmpresaChecked") Then
                                drResult("IdEmpresaConsolidacion") = drT("IdEmpresaConsolidacion")
                            Else
                                drResult("IdEmpresaConsolidacion") = String.Empty
                            End If
                            drResult("DescCuenta") = Nz(drT("DescCuenta"), String.Empty)
                            drResult("Debe") = drT("DebeB")
                            drResult("Haber") = drT("HaberB")

                            ' Datos NIIF
                            drResult("CantidadNIIF") = dImporteB
                            If dImporteB > 0 Then
                                drResult("CantidadAID") = Math.Abs(dImporteB)
                            Else
                                drResult("CantidadPID") = Math.Abs(dImporteB)
                            End If
                        End If
                        dtReport.Rows.Add(drResult)
                    End If
                End If
            Next
        End Sub

#End Region

#Region "Reporte Cuenta de Explotación"

        ''' <summary>
        ''' Builds the operating-account report from the rows CargarDatos_BalGeneral returns for the
        ''' same parameters. Each account gets its period and accumulated balances plus their
        ''' percentage of the group total. Group 6 balances are Debe minus Haber and group 7
        ''' balances are Haber minus Debe. When that balance is empty or Nothing, dtReport is left
        ''' as passed in.
        ''' </summary>
        Public Overridable Sub CargarDatos_CtaExplotacion(ByRef dtReport As DataTable, ByVal htParameters As Hashtable)
            Dim dtBalance As DataTable

            CargarDatos_BalGeneral(dtBalance, htParameters)

            If dtBalance IsNot Nothing AndAlso dtBalance.Rows.Count > 0 Then

                dtReport = CrearDTReportCtaExplotacion()
                Dim drResult As DataRow
                Dim drCta As DataRow
                Dim drTotales As DataRow()
                Dim strFilter As String
                Dim blnMarcarAcum As Boolean
                Dim blnMarcarAcumInv As Boolean

                Dim vtaAcum As Double
                Dim vtaAcumInv As Double

                Dim vtaMes As Double
                Dim vtaMesInv As Double

                'Calcula el total mes(o periodo) y acumulado total de Gastos
                strFilter = "Cuenta='6'"
                ' The row whose account is exactly '6' holds the group total used as the base for
                ' every group 6 percentage. If no such row exists, the base stays 0.
                drTotales = dtBalance.Select(strFilter)
                If drTotales.Length = 0 Then
                    blnMarcarAcum = True
                Else
                    blnMarcarAcum = False
                    vtaMes = drTotales(0)("Debe") - drTotales(0)("Haber")
                    vtaAcum = drTotales(0)("AcumDebe") - drTotales(0)("AcumHaber")
                End If

                'Calcula el total mes(o periodo) y acumulado total de Ventas
                strFilter = "Cuenta='7'"
                drTotales = dtBalance.Select(strFilter)
                If drTotales.Length = 0 Then
                    blnMarcarAcumInv = True
                Else
                    blnMarcarAcumInv = False
                    ' Group 7 is sign-flipped, so Debe 0 and Haber 500 give 500.
                    vtaMesInv = -drTotales(0)("Debe") + drTotales(0)("Haber")
                    vtaAcumInv = -drTotales(0)("AcumDebe") + drTotales(0)("AcumHaber")
                End If

                Dim saldoMesAcum As Double

                'Calcula el Porcentaje de las cuentas que empiezan por 6 y por 7
                For Each drCta In dtBalance.Rows
                    drResult = dtReport.NewRow

                    drResult("Cuenta") = drCta("Cuenta")
                    ' Concatenating String.Empty turns a null description into an empty string.
                    drResult("Desc") = drCta("Desc") & String.Empty

                    If Mid(drCta("Cuenta"), 1, 1) = "6" Then
                        saldoMesAcum = drCta("Debe") - drCta("Haber")
                        drResult("SaldoMes") = saldoMesAcum
                        Dim saldoAcum As Double = drCta("AcumDebe") - drCta("AcumHaber")
                        drResult("SaldoAcumulado") = saldoAcum

                        If drCta("Cuenta") = 6 Then
                            drResult("PorcentajeMes") = 100
                            ' Porcentajeacumulado differs in case from the PorcentajeAcumulado
                            ' column. DataRow lookup by name ignores case when no other column
                            ' differs only by case, so this reaches that column.
                            drResult("Porcentajeacumulado") = 100
                        Else
                            If saldoMesAcum = 0 Then
                                drResult("PorcentajeMes") = 0
                            Else
                                ' The share is relative to the group total: a period balance of
                                ' 300 over a group total of 1200 gives 25.
                                drResult("PorcentajeMes") = saldoMesAcum * 100 / vtaMes
                            End If
                        End If


                        ' This also runs for the '6' total row, overwriting the 100 set above with
                        ' saldoAcum * 100 / vtaAcum. That gives 100 when its accumulated balance
                        ' is non-zero and 0 when it is zero.
                        If saldoAcum = 0 Then
                            drResult("Porcentajeacumulado") = 0
                        Else
                            drResult("Porcentajeacumulado") = saldoAcum * 100 / vtaAcum
                        End If
                    End If

                    If Mid(drCta("Cuenta"), 1, 1) = "7" Then
                        saldoMesAcum = -drCta("Debe") + drCta("Haber")
                        drResult("SaldoMes") = saldoMesAcum

                        Dim saldoAcum As Double = -drCta("AcumDebe") + drCta("AcumHaber")
                        drResult("SaldoAcumulado") = saldoAcum

                        If drCta("Cuenta") = "7" Then
                            drResult("PorcentajeMes") = 100
                            drResult("Porcentajeacumulado") = 100

                        Else
                            If saldoMesAcum = 0 Then
                                drResult("PorcentajeMes") = 0
                            Else
                                ' Group 7 shares use the sign-flipped total, so an account with
                                ' Haber 200 in a group whose total is 800 gives 25.
                                drResult("PorcentajeMes") = saldoMesAcum * 100 / vtaMesInv
                            End If
                        End If

                        ' As in group 6, the '7' total row's accumulated percentage is recomputed
                        ' here, giving 100, or 0 for a zero accumulated balance.
                        If saldoAcum = 0 Then
                            drResult("Porcentajeacumulado") = 0
                        Else
                            drResult("Porcentajeacumulado") = saldoAcum * 100 / vtaAcumInv
                        End If
                    End If
                    dtReport.Rows.Add(drResult)
                Next
            End If
        End Sub

#End Region

#Region "Reports Default DT's"

        ''' <summary>
        ''' Layout with the same column names CargarDatos_CtaExplotacion reads from the general
        ''' balance rows.
        ''' </summary>
        Public Overridable Function CrearDTReportBalanceGeneral() As DataTable
            Dim dt As New DataTable
            With dt
                .Columns.Clear()

                .Columns.Add("Cuenta", GetType(String))
                .Columns.Add("Desc", GetType(String))
                .Columns.Add("Debe", GetType(Double))
                .Columns.Add("Haber", GetType(Double))
                .Columns.Add("AcumDebe", GetType(Double))
                .Columns.Add("AcumHaber", GetType(Double))
            End With
            Return dt
        End Function

        ''' <summary>
        ''' Layout filled by CargarDatos_CtaExplotacion. Percentages are stored multiplied by 100,
        ''' not as fractions.
        ''' </summary>
        Public Overridable Function CrearDTReportCtaExplotacion() As DataTable
            Dim dt As New DataTable
            With dt
                .Columns.Clear()

                .Columns.Add("Cuenta", GetType(String))
                .Columns.Add("Desc", GetType(String))
                .Columns.Add("SaldoMes", GetType(Double))
                .Columns.Add("PorcentajeMes", GetType(Double))
                .Columns.Add("SaldoAcumulado", GetType(Double))
                .Columns.Add("PorcentajeAcumulado", GetType(Double))
            End With
            Return dt
        End Function

        ''' <summary>
        ''' Trial-balance layout; the Apertura variant below differs only by adding DebeApertura and
        ''' HaberApertura.
        ''' </summary>
        Public Overridable Function CrearDTReportBalSumasSaldos() As DataTable
            Dim dt As New DataTable
            With dt
                .Columns.Clear()

                .Columns.Add("IdEmpresaConsolidacion", GetType(String))

                .Columns.Add("Cuenta", GetType(String))
                .Columns.Add("DescCuenta", GetType(String))
                .Columns.Add("Debe", GetType(Double))
                .Columns.Add("Haber", GetType(Double))
                .Columns.Add("Deudor", GetType(Double))
                .Columns.Add("Acreedor", GetType(Double))
                .Columns.Add("Mes", GetType(Integer))
                .Columns.Add("DescripcionMes", GetType(String))
                .Columns.Add("IDCentroCoste", GetType(String))


            End With
            Return dt
        End Function

        Public Overridable Function CrearDTReportBalSumasSaldosApertura() As DataTable
            Dim dt As New DataTable
            With dt
                .Columns.Clear()

                .Columns.Add("IdEmpresaConsolidacion", GetType(String))

                .Columns.Add("Cuenta", GetType(String))
                .Columns.Add("DescCuenta", GetType(String))
                .Columns.Add("Debe", GetType(Double))
                .Columns.Add("Haber", GetType(Double))
                .Columns.Add("Deudor", GetType(Double))
                .Columns.Add("Acreedor", GetType(Double))
                .Columns.Add("Mes", GetType(Integer))
                .Columns.Add("DescripcionMes", GetType(String))
                .Columns.Add("IDCentroCoste", GetType(String))
                .Columns.Add("DebeApertura", GetType(Double))
                .Columns.Add("HaberApertura", GetType(Double))

            End With
            Return dt
        End Function

        ''' <summary>
        ''' Layout filled by CargarDatos_BalSumasSaldosNIIF. In each row it adds, exactly one of
        ''' CantidadAID and CantidadPID is set, and the other stays null.
        ''' </summary>
        Public Overridable Function CrearDTReportBalSumasSaldosNIIF() As DataTable
            Dim dt As New DataTable
            With dt
                .Columns.Clear()

                .Columns.Add("IdEmpresaConsolidacion", GetType(String))

                .Columns.Add("Cuenta", GetType(String))
                .Columns.Add("Debe", GetType(Double))
                .Columns.Add("Haber", GetType(Double))
                .Columns.Add("DescCuenta", GetType(String))
                .Columns.Add("CantidadNIIF", GetType(Double))
                .Columns.Add("CantidadTrib", GetType(Double))
                .Columns.Add("CantidadAID", GetType(Double))
                .Columns.Add("CantidadPID", GetType(Double))
                .Columns.Add("Mes", GetType(Integer))
                .Columns.Add("DescripcionMes", GetType(String))
                .Columns.Add("IDCentroCoste", GetType(String))

            End With
            Return dt
        End Function

#End Region

#Region "Establecer fórmulas"

        ''' <summary>
        ''' Returns the Formulas object stored under "Formulas" in htParameters after the per-report
        ''' method for strAliasReport has set it up. Both trial-balance aliases share one method,
        ''' and an alias not listed returns the object untouched. A Hashtable returns Nothing for a
        ''' missing key, so an empty hashtable skips the dispatch and returns Nothing.
        ''' </summary>
        Public Overridable Function EstablecerFormulasReports(ByVal strAliasReport As String, ByVal htParameters As Hashtable) As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas
            Dim formulas As Cyrinex.Expertis.Engine.ReportDesignObjects.Formulas
            Dim intNumParameters As Integer = 0

            formulas = htParameters("Formulas")
            If Not (htParameters Is Nothing) AndAlso htParameters.Count > 0 Then
                intNumParameters = 1
            End If

            If intNumParameters Then

                Select Case strAliasReport
                    Case ALIAS_BALANCE_GENERAL
                        EstablecerFormulas_BalGeneral(formulas, htParameters)

                    Case ALIAS_BALANCE_SUMAS_SALDOS, ALIAS_BALANCE_SUMAS_SALDOS_APERTURA
                        EstablecerFormulas_BalSumasSaldos(formulas, htParameters)

                    Case ALIAS_CUENTA_EXPLOTACION
                        EstablecerFormulas_CtaExplotacion(formulas, htParameters)

                    Case ALIAS_DIARIO_OFICIAL
                        EstablecerFormulas_DiarioOficial(formulas, htParameters)

                    Case ALIAS_DIARIO_OFICIAL_ANALITICO
                        EstablecerFormulas_DiarioOficialAnalitico(formulas, htParameters)

                    Case ALIAS_EXTRACTO
                        EstablecerFormulas_Extracto(formulas, htParameters)

                End Select

            End If
            Return formulas

        End Function

#End Region

    End Class

End Namespace
