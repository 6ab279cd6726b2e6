' Rolls budget report data for analytic cost accounting up to summary rows, and builds the join
' and range filters for the matching query. AplicarMayor takes a DataGetPresupuestosReports whose
' DatosInforme already holds detail rows and returns a new table with the same columns. It reads
' the fiscal-year, chart-of-accounts and currency caches from the ServiceProvider.
' ConfigurarConsultaAnalitica only assembles SQL text with @...@ tokens and runs no query. Option
' Compare Text makes every string = and <> in this file ignore case, including the account-prefix
' and column-name tests.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class PresupuestoAnaliticoCont
    Inherits BusinessHelper

#Region "Informes"

    ''' <summary>
    ''' Groups detail rows into one total per account prefix (TipoPresup 0) or per grouping
    ''' (TipoPresup 2), optionally split by cost center. Each group's row is added to dt when the
    ''' group starts, and later rows in that group add their amounts into the same DataRow object.
    ''' </summary>
    <Task()> Public Shared Function AplicarMayor(ByVal data As DataGetPresupuestosReports, ByVal services As ServiceProvider) As DataTable

        ' The number of leading account digits kept when grouping. The checks run in ascending
        ' order, so the highest checked level wins: with Mayor2 and Mayor4 both checked, the value
        ' is 4.
        Dim nNumMayor As Integer

        ' Chequeos grupo mayor
        If data.Mayor1Checked Then nNumMayor = 1
        If data.Mayor2Checked Then nNumMayor = 2
        If data.Mayor3Checked Then nNumMayor = 3
        If data.Mayor4Checked Then nNumMayor = 4
        If data.Mayor5Checked Then nNumMayor = 5
        If data.Mayor6Checked Then nNumMayor = 6

        ' chequeo auxiliar
        Dim oEjercicioCacheTmp As EjercicioContableInfo
        Dim oEjercicioCache As General.EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        oEjercicioCacheTmp = oEjercicioCache.GetEntity(data.IDEjercicio)
        ' The auxiliary option overrides any Mayor choice with the fiscal year's DigitosAuxiliar,
        ' which can exceed 6.
        If data.Auxiliar Then
            nNumMayor = oEjercicioCacheTmp.DigitosAuxiliar
        End If

        Dim tp As enumTipoPresup = ProcessServer.ExecuteTask(Of DataGetPresupuestosReports, enumTipoPresup) _
         (AddressOf GetTipoPresupuesto, data, services) 'obtenemos tipo de presup
        ' Clone copies only the columns, so the result starts empty with the same schema. Without
        ' DatosInforme, the result is a bare DataTable.
        Dim dt As DataTable = If(IsNothing(data.DatosInforme), New DataTable, data.DatosInforme.Clone)
        Dim bXCentroCoste As Boolean = Not data.AgruparPorCCoste

        ' obtenemos cache moneda
        Dim oMonCache As Cyrinex.Expertis.Business.General.MonedaCache = services.GetService(Of Cyrinex.Expertis.Business.General.MonedaCache)()
        Dim oRegMon As Cyrinex.Expertis.Business.General.MonedaInfo = oMonCache.MonedaA

        Dim oPlanCache As General.EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()

        If Not IsNothing(data.DatosInforme) AndAlso data.DatosInforme.Rows.Count > 0 Then

            ' Every column after TipoPresup is treated as a numeric amount. Columns are addressed
            ' by Caption, so each Caption must equal its column name.
            Dim nColumnIniInf As Integer = data.DatosInforme.Columns("TipoPresup").Ordinal + 1 'columna del primer ejercicio
            Dim drNew As DataRow
            Dim dvTmp As DataView
            Dim strColumna As String
            Dim strCContableAct As String = String.Empty
            Dim strCContableSig As String = String.Empty
            Dim strCCosteAct As String = String.Empty
            Dim strCCosteSig As String = String.Empty
            Dim strOrden As String
            Dim Fc As New Filter
            Dim oPlanCtaInfo As PlanContableInfo

            ' presupuesto contable
            strOrden = If(data.AgruparPorCCoste, "IDCentroCoste, IDCContable", "IDCContable")
            Fc.Clear()
            Fc.Add(New NumberFilterItem("TipoPresup", 0))
            ' Sorting by the full account code keeps accounts that share a prefix next to each
            ' other. So a change in the prefix, or in the cost center, marks the start of a new
            ' group.
            dvTmp = New DataView(data.DatosInforme, Fc.Compose(New AdoFilterComposer), strOrden, DataViewRowState.CurrentRows)

            For i As Integer = 0 To dvTmp.Count - 1
                ' Example: with nNumMayor = 3, accounts 6000001 and 6000002 both give "600" and
                ' add into one row.
                strCContableSig = Left(dvTmp(i).Item("IDCContable"), nNumMayor)
                If data.AgruparPorCCoste Then strCCosteSig = dvTmp(i).Item("IDCentroCoste")
                ' A new group starts when the prefix changes, or when splitting by cost center and
                ' the cost center changes.
                If strCContableAct <> strCContableSig OrElse (data.AgruparPorCCoste AndAlso strCCosteAct <> strCCosteSig) Then
                    drNew = dt.NewRow
                    drNew("TipoPresup") = enumTipoPresup.Contable
                    drNew("IDCContable") = strCContableSig
                    If data.AgruparPorCCoste Then
                        drNew("IDCentroCoste") = strCCosteSig
                    End If
                    If data.AgruparPorCCoste Then drNew("DescCentroCoste") = dvTmp(i).Item("DescCentroCoste")
                    ' When the prefix is shorter than the account, the row stands for a
                    ' higher-level account. Its description is looked up in the chart of accounts
                    ' for the fiscal year, e.g. "600" rather than "6000001".
                    If dvTmp(i).Item("IDCContable") <> strCContableSig Then
                        oPlanCtaInfo = oPlanCache.GetEntity(data.IDEjercicio, strCContableSig)
                        drNew("DescCContable") = oPlanCtaInfo.DescCContable
                    Else
                        drNew("DescCContable") = dvTmp(i).Item("DescCContable") & String.Empty
                    End If
                    For j As Integer = nColumnIniInf To data.DatosInforme.Columns.Count - 1
                        strColumna = data.DatosInforme.Columns(j).Caption
                        ' The group's first row copies its amounts, rounded to the decimals of
                        ' currency MonedaA, with nulls counted as 0.
                        drNew(strColumna) = xRound(Nz(dvTmp(i).Item(strColumna), 0), oRegMon.NDecimalesImporte)
                    Next
                Else
                    For j As Integer = nColumnIniInf To data.DatosInforme.Columns.Count - 1
                        strColumna = data.DatosInforme.Columns(j).Caption
                        ' For levels up to 6, or when not split by cost center, every column is
                        ' summed. Above 6 with a cost-center split, only Presup* and Importe*
                        ' columns are summed.
                        If nNumMayor <= 6 OrElse (nNumMayor > 6 AndAlso bXCentroCoste = True) OrElse Left(strColumna, 6) = "Presup" OrElse Left(strColumna, 7) = "Importe" Then
                            drNew(strColumna) = xRound(Nz(drNew(strColumna), 0) + Nz(dvTmp(i).Item(strColumna), 0), oRegMon.NDecimalesImporte)
                        End If
                        If Left(strColumna, 10) = "Diferencia" Then
                            drNew(strColumna) = xRound(Nz(drNew("Saldo" & Right(strColumna, Length(strColumna) - 10)), 0) - Nz(drNew("Presup" & Right(strColumna, Length(strColumna) - 10)), 0), oRegMon.NDecimalesImporte)
                        End If
                        If Left(strColumna, 14) = "DiferenciaAcum" Then
                            drNew(strColumna) = xRound(Nz(drNew("SaldoAcum" & Right(strColumna, Length(strColumna) - 14)), 0) - Nz(drNew("PresupAcum" & Right(strColumna, Length(strColumna) - 14)), 0), oRegMon.NDecimalesImporte)
                        End If
                    Next
                End If
                ' The row is added only once, when its group begins. Later rows in the group
                ' change the row already held in dt.
                If strCContableAct <> strCContableSig OrElse (data.AgruparPorCCoste AndAlso strCCosteAct <> strCCosteSig) Then
                    dt.Rows.Add(drNew)
                End If
                ' Stores the current prefix and cost center so the next row can tell whether its
                ' group continues.
                strCContableAct = Left(dvTmp(i).Item("IDCContable"), nNumMayor)
                If data.AgruparPorCCoste Then strCCosteAct = dvTmp(i).Item("IDCentroCoste")
            Next

            ' presupuesto comercial
            If Not IsNothing(dvTmp) Then dvTmp.Dispose()
            strOrden = If(data.AgruparPorCCoste, "IDCentroCoste, IDAgrupacion", "IDAgrupacion")
            Fc.Clear()
            Fc.Add(New NumberFilterItem("TipoPresup", 2))
            Dim dvTmp2 As DataView = New DataView(data.DatosInforme, Fc.Compose(New AdoFilterComposer), strOrden, DataViewRowState.CurrentRows)

            Dim strAgrupacionSig As String
            Dim strAgrupacionAct As String = String.Empty
            Dim oAgrupacion As Cyrinex.Expertis.Business.Negocio.AgrupacionInfo
            Dim oAgrupacionCache As General.EntityInfoCache(Of Cyrinex.Expertis.Business.Negocio.AgrupacionInfo)

            For i As Integer = 0 To dvTmp2.Count - 1
                strAgrupacionSig = dvTmp2(i).Item("IDAgrupacion") & String.Empty
                If data.AgruparPorCCoste Then strCCosteSig = dvTmp2(i).Item("IDCentroCoste")
                If strAgrupacionSig <> String.Empty Then 'solo las que tienen agrupacion
                    ' strAgrupacionAct starts empty, so the first grouped row always opens a new
                    ' row. strCCosteAct still holds the last cost center from the account section.
                    If strAgrupacionAct <> strAgrupacionSig OrElse (data.AgruparPorCCoste AndAlso strCCosteAct <> strCCosteSig) Then
                        drNew = dt.NewRow
                        drNew("TipoPresup") = enumTipoPresup.Comercial
                        drNew("IDAgrupacion") = strAgrupacionSig
                        If data.AgruparPorCCoste Then
                            drNew("IDCentroCoste") = strCCosteSig
                        End If
                        If data.AgruparPorCCoste Then drNew("DescCentroCoste") = dvTmp2(i).Item("DescCentroCoste")
                        If dvTmp2(i).Item("IDAgrupacion") & String.Empty <> strAgrupacionSig Then
                            oAgrupacionCache = services.GetService(Of EntityInfoCache(Of Cyrinex.Expertis.Business.Negocio.AgrupacionInfo))()
                            oAgrupacion = oAgrupacionCache.GetEntity(dvTmp2(i).Item("IDAgrupacion"))
                            drNew("DescAgrupacion") = oAgrupacion.DescAgrupacion
                        Else
                            drNew("DescAgrupacion") = dvTmp2(i).Item("DescAgrupacion") & String.Empty
                        End If
                        For j As Integer = nColumnIniInf To data.DatosInforme.Columns.Count - 1
                            strColumna = data.DatosInforme.Columns(j).Caption
                            drNew(strColumna) = xRound(Nz(dvTmp2(i).Item(strColumna), 0), oRegMon.NDecimalesImporte)
                        Next
                    Else
                        For j As Integer = nColumnIniInf To data.DatosInforme.Columns.Count - 1
                            strColumna = data.DatosInforme.Columns(j).Caption
                            ' Unlike the account section, there is no exception based on
                            ' bXCentroCoste here. Any level of 6 or less sums every column.
                            If nNumMayor <= 6 OrElse Left(strColumna, 6) = "Presup" OrElse Left(strColumna, 7) = "Importe" Then
                                drNew(strColumna) = xRound(Nz(drNew(strColumna), 0) + Nz(dvTmp2(i).Item(strColumna), 0), oRegMon.NDecimalesImporte)
                            End If
                            If Left(strColumna, 10) = "Diferencia" Then
                                drNew(strColumna) = xRound(Nz(drNew("Saldo" & Right(strColumna, Length(strColumna) - 10)), 0) - Nz(drNew("Presup" & Right(strColumna, Length(strColumna) - 10)), 0), oRegMon.NDecimalesImporte)
                            End If
                            If Left(strColumna, 14) = "DiferenciaAcum" Then
                                drNew(strColumna) = xRound(Nz(drNew("SaldoAcum" & Right(strColumna, Length(strColumna) - 14)), 0) - Nz(drNew("PresupAcum" & Right(strColumna, Length(strColumna) - 14)), 0), oRegMon.NDecimalesImporte)
                            End If
                        Next
                    End If
                    If strAgrupacionAct <> strAgrupacionSig OrElse (data.AgruparPorCCoste AndAlso strCCosteAct <> strCCosteSig) Then
                        dt.Rows.Add(drNew)
                    End If
                End If
                ' Updated even for rows without a grouping, so a skipped row resets the current
                ' grouping to empty.
                strAgrupacionAct = dvTmp2(i).Item("IDAgrupacion") & String.Empty
                If data.AgruparPorCCoste Then strCCosteAct = dvTmp2(i).Item("IDCentroCoste")
            Next
        End If
        Return dt
    End Function

#End Region

    ''' <summary>
    ''' Builds the SQL pieces for querying analytic budget lines: a join to the cost-center master
    ''' and optional range conditions. Each condition starts with " AND", so it is appended after
    ''' whatever strWHERE already holds.
    ''' </summary>
    <Task()> Public Shared Function ConfigurarConsultaAnalitica(ByVal data As DataGetSaldoPresupuesto, ByVal services As ServiceProvider) As DataConstruirConsulta
        Dim c As New DataConstruirConsulta
        ' Joins each budget line to its cost center's master record, on the cost-center column of
        ' tbPresupuestoAnaliticoCont.
        c.strFROM &= " INNER JOIN tbMaestroCentroCosteAnalitica ON tbPresupuestoAnaliticoCont.IDCentroCoste = tbMaestroCentroCosteAnalitica.IDCentroCoste" & vbCrLf

        ' filtros de centro de coste y centro de gestion
        If Length(data.IDCentroCosteDesde) > 0 OrElse Length(data.IDCentroCosteHasta) > 0 OrElse Length(data.IDCentroGestionDesde) > 0 OrElse Length(data.IDCentroGestionHasta) > 0 Then
            ' A range is added when either bound is given, and both @CGDesde@ and @CGHasta@ tokens
            ' are always written. The bound values themselves are not put into the text here.
            If Length(data.IDCentroGestionDesde) > 0 OrElse Length(data.IDCentroGestionHasta) > 0 Then
                c.strWHERE &= " AND (IDCentroGestion BETWEEN '@CGDesde@' AND '@CGHasta@')"
            End If
            If Length(data.IDCentroCosteDesde) > 0 OrElse Length(data.IDCentroCosteHasta) > 0 Then
                ' IDCentroCoste is qualified with the budget table because the joined master table
                ' also has that column.
                c.strWHERE &= " AND (tbPresupuestoAnaliticoCont.IDCentroCoste BETWEEN '@CCDesde@' AND '@CCHasta@')"
            End If
        End If

        ' filtros de niveles analiticos
        If Length(data.NivelAnalitica1Desde) > 0 OrElse Length(data.NivelAnalitica1Hasta) > 0 OrElse _
           Length(data.NivelAnalitica2Desde) > 0 OrElse Length(data.NivelAnalitica2Hasta) > 0 OrElse _
           Length(data.NivelAnalitica3Desde) > 0 OrElse Length(data.NivelAnalitica3Hasta) > 0 OrElse _
           Length(data.NivelAnalitica4Desde) > 0 OrElse Length(data.NivelAnalitica4Hasta) > 0 OrElse _
           Length(data.NivelAnalitica5Desde) > 0 OrElse Length(data.NivelAnalitica5Hasta) > 0 Then
            ' Each of the five analytic levels gets its own BETWEEN range on IDAnalitica1 to
            ' IDAnalitica5, using the same rule of either bound set. Empty levels add no
            ' condition.
            If Length(data.NivelAnalitica1Desde) > 0 OrElse Length(data.NivelAnalitica1Hasta) > 0 Then
                c.strWHERE &= " AND (IDAnalitica1 BETWEEN '@NivelAnalit1D@' AND '@NivelAnalit1H@')"
            End If
            If Length(data.NivelAnalitica2Desde) > 0 OrElse Length(data.NivelAnalitica2Hasta) > 0 Then
                c.strWHERE &= " AND (IDAnalitica2 BETWEEN '@NivelAnalit2D@' AND '@NivelAnalit2H@')"
            End If
            If Length(data.NivelAnalitica3Desde) > 0 OrElse Length(data.NivelAnalitica3Hasta) > 0 Then
                c.strWHERE &= " AND (IDAnalitica3 BETWEEN '@NivelAnalit3D@' AND '@NivelAnalit3H@')"
            End If
            If Length(data.NivelAnalitica4Desde) > 0 OrElse Length(data.NivelAnalitica4Hasta) > 0 Then
                c.strWHERE &= " AND (IDAnalitica4 BETWEEN '@NivelAnalit4D@' AND '@NivelAnalit4H@')"
            End If
            If Length(data.NivelAnalitica5Desde) > 0 OrElse Length(data.NivelAnalitica5Hasta) > 0 Then
                c.strWHERE &= " AND (IDAnalitica5 BETWEEN '@NivelAnalit5D@' AND '@NivelAnalit5H@')"
            End If
        End If
        Return c
    End Function

End Class
