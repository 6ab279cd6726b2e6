' Builds a balance report table from per-account debit and credit totals that the CuentaDebeHaber
' task computes. Balance first runs that task once to get a column layout, then clones it into
' dtDatos, renames the description column and adds Mes, DescripcionMes and Apertura. The monthly
' report resolves a month range and queries each month separately, tagging rows with the month
' number and closing-period description. The accumulated report queries the whole range once and
' can add opening-balance rows, falling back to the previous fiscal year when the current year
' returns none. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class clsReports

    ''' <summary>
    ''' Returns dtDatos, whose rows depend on enTipoBalance: one block per month for InformeMV, a
    ''' single block with Mes 0 for InformeAcumulado, plus optional rows flagged Apertura. Any other
    ''' report type falls through the Select Case and returns the empty, schema-only table.
    ''' Tributario switches the fiscal year to the one stored under "EjercicioTributario", and every
    ''' later query uses it.
    ''' </summary>
    Public Overridable Function Balance(ByVal enTipoBalance As Cyrinex.Expertis.Business.BusinessEnum.enumbpTipoInforme, ByVal htParameters As Hashtable, Optional ByVal strFiltro As String = "", Optional ByVal strOrden As String = "", Optional ByVal Tributario As Boolean = False) As DataTable
        Dim objFilter As Cyrinex.Expertis.Engine.Filter
        Dim dtCuentas, dtDatos, dtAux, dtResultado, dtEA, dtEA2 As DataTable
        Dim dtMes() As DataRow
        Dim objCierre As Cyrinex.Expertis.Business.Financiero.Cierre
        Dim intMesDesde As Integer = -1
        Dim intMesHasta As Integer = -1
        Dim dr As DataRow, dcColum As DataColumn
        Dim FechaDesde As Date?
        Dim FechaHasta As Date?
        Dim strEjercicioActual As String
        Dim dataCuentaDebeHaber As Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCuentaDebeHaber
        Dim DigitosAuxiliar As Boolean
        Dim Mayor1Total, Mayor2Total, Mayor3Total, Mayor4Total, Mayor5Total, Mayor6Total As Boolean
        Dim strIDCuentasRegular As String
        Dim AnalizadorM() As String
        Dim DatosMesAbierto As DataTable
        Dim strWhere As String
        Dim lstCierreDesde As List(Of DataRow)
        Dim lstCierreHasta As List(Of DataRow)
        Dim rowApertura As DataRow
        Dim index As Integer
        Dim indexfin As Integer

        If Not Tributario Then
            strEjercicioActual = htParameters.Item("EjercicioActual")
        Else
            strEjercicioActual = htParameters.Item("EjercicioTributario")
        End If

        ' The rows of this first query are never read; dtCuentas is only cloned below, so the
        ' query's only job here is to supply the column layout of the task's output.
        dataCuentaDebeHaber = New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCuentaDebeHaber(strEjercicioActual, CBool(htParameters.Item("FechaApunteChecked")), 1, 0, False, False, False, False, False, False, True, CInt(htParameters.Item("IDObraDesde")), CInt(htParameters.Item("IDObraHasta")), "", "", "", "", CBool(htParameters.Item("OmitirAsientosNoOficialesChecked")))

        If CBool(htParameters.Item("PorCentroCosteChecked")) Then dataCuentaDebeHaber.PorCentroCoste = True

        dataCuentaDebeHaber.IDCCosteDesde = htParameters.Item("CCosteDesde")
        dataCuentaDebeHaber.IDCCosteHasta = htParameters.Item("CCosteHasta")
        dataCuentaDebeHaber.IDCGestionDesde = htParameters.Item("CGestionDesde")
        dataCuentaDebeHaber.IDCGestionHasta = htParameters.Item("CGestionHasta")
        dataCuentaDebeHaber.IDAnalitica1D = htParameters.Item("AnaliticaNivel1Desde")
        dataCuentaDebeHaber.IDAnalitica1H = htParameters.Item("AnaliticaNivel1Hasta")
        dataCuentaDebeHaber.IDAnalitica2D = htParameters.Item("AnaliticaNivel2Desde")
        dataCuentaDebeHaber.IDAnalitica2H = htParameters.Item("AnaliticaNivel2Hasta")
        dataCuentaDebeHaber.IDAnalitica3D = htParameters.Item("AnaliticaNivel3Desde")
        dataCuentaDebeHaber.IDAnalitica3H = htParameters.Item("AnaliticaNivel3Hasta")
        dataCuentaDebeHaber.IDAnalitica4D = htParameters.Item("AnaliticaNivel4Desde")
        dataCuentaDebeHaber.IDAnalitica4H = htParameters.Item("AnaliticaNivel4Hasta")
        dataCuentaDebeHaber.IDAnalitica5D = htParameters.Item("AnaliticaNivel5Desde")
        dataCuentaDebeHaber.IDAnalitica5H = htParameters.Item("AnaliticaNivel5Hasta")

        ' ExecuteTask runs CuentaDebeHaber with the request object, and each query in this method
        ' goes through the same call.
        dtCuentas = ExpertisApp.ExecuteTask(Of DataCuentaDebeHaber, DataTable)(AddressOf CuentaDebeHaber, dataCuentaDebeHaber)

        dtDatos = New DataTable
        ' Clone copies columns without rows. After the rename, the task output has no DescCuenta
        ' column, so the copy loops below skip it and each branch fills it from DescCContable by
        ' hand.
        dtDatos = dtCuentas.Clone
        dtDatos.Columns("DescCContable").ColumnName = "DescCuenta"
        ' Mes holds the closing-period month for monthly rows and 0 for accumulated and opening
        ' rows. Apertura separates opening-balance rows from period rows.
        dtDatos.Columns.Add("Mes", GetType(Integer))
        dtDatos.Columns.Add("DescripcionMes", GetType(String))
        dtDatos.Columns.Add("Apertura", GetType(Boolean))

        ' These display flags are read once and passed to every per-report request built below.
        DigitosAuxiliar = CBool(htParameters.Item("DigitosAuxiliarChecked"))
        Mayor1Total = CBool(htParameters.Item("Mayor1Checked"))
        Mayor2Total = CBool(htParameters.Item("Mayor2Checked"))
        Mayor3Total = CBool(htParameters.Item("Mayor3Checked"))
        Mayor4Total = CBool(htParameters.Item("Mayor4Checked"))
        Mayor5Total = CBool(htParameters.Item("Mayor5Checked"))
        Mayor6Total = CBool(htParameters.Item("Mayor6Checked"))

        ' A date is set only when its key exists and its value, after Nz, is not
        ' DateTime.MinValue. Otherwise it stays Nothing and the requests carry no date limit.
        If htParameters.ContainsKey("FechaDesde") AndAlso Nz(htParameters.Item("FechaDesde"), DateTime.MinValue) <> DateTime.MinValue Then FechaDesde = CType(htParameters.Item("FechaDesde"), Date?)
        If htParameters.ContainsKey("FechaHasta") AndAlso Nz(htParameters.Item("FechaHasta"), DateTime.MinValue) <> DateTime.MinValue Then FechaHasta = CType(htParameters.Item("FechaHasta"), Date?)

        ' Each branch builds its own request, because the schema request above used fixed flags
        ' and no filter or order.
        Select Case enTipoBalance
            Case Cyrinex.Expertis.Business.BusinessEnum.enumbpTipoInforme.InformeMV

                objFilter = New Cyrinex.Expertis.Engine.Filter
                objFilter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDEjercicio", strEjercicioActual))
                objCierre = New Cyrinex.Expertis.Business.Financiero.Cierre
                ' Closing periods of the fiscal year. They are used to turn dates into month
                ' identifiers and to label each month's rows.
                dtResultado = objCierre.Filter(objFilter)

                ' Indexing a Hashtable with a missing key yields Nothing, so an absent or null
                ' month becomes -1. -1 means "not given" in the checks below.
                intMesDesde = CInt(Nz(htParameters("MesDesde"), -1))
                intMesHasta = CInt(Nz(htParameters("MesHasta"), -1))

                ' When no start month was given, the start date is mapped to the first closing
                ' period whose inclusive FechaDesde–FechaHasta span contains it. If no period
                ' matches, the month stays -1.
                If intMesDesde = -1 AndAlso Nz(FechaDesde, DateTime.MinValue) <> DateTime.MinValue Then
                    lstCierreDesde = dtResultado.AsEnumerable.Where(Function(drCierre) CDate(drCierre("FechaDesde")) <= FechaDesde.Value AndAlso CDate(drCierre("FechaHasta")) >= FechaDesde.Value).ToList()
                    If lstCierreDesde.Count > 0 Then intMesDesde = CInt(lstCierreDesde.Item(0).Item("IdMesCierre"))
                End If

                ' The end month is resolved the same way from FechaHasta.
                If intMesHasta = -1 AndAlso Nz(FechaHasta, DateTime.MinValue) <> DateTime.MinValue Then
                    lstCierreHasta = dtResultado.AsEnumerable.Where(Function(drCierre) CDate(drCierre("FechaDesde")) <= FechaHasta.Value AndAlso CDate(drCierre("FechaHasta")) >= FechaHasta.Value).ToList()
                    If lstCierreHasta.Count > 0 Then intMesHasta = CInt(lstCierreHasta.Item(0).Item("IdMesCierre"))
                End If

                ' The range is inclusive and runs one query per month; for example, 3 to 5 gives
                ' three queries with rows tagged Mes 3, 4 and 5. A start above the end adds no
                ' rows. An unresolved -1 takes part in the range as it stands.
                For intMes As Integer = intMesDesde To intMesHasta

                    ' A fresh request per month sets both month bounds to intMes and adds the
                    ' caller's filter and order. The date limits are also applied to each month.
                    dataCuentaDebeHaber = New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCuentaDebeHaber(strEjercicioActual, CBool(htParameters.Item("FechaApunteChecked")), intMes, intMes, Mayor1Total, Mayor2Total, Mayor3Total, Mayor4Total, Mayor5Total, Mayor6Total, DigitosAuxiliar, CInt(htParameters.Item("IDObraDesde")), CInt(htParameters.Item("IDObraHasta")), "", "", "", "", CBool(htParameters.Item("OmitirAsientosNoOficialesChecked")), strFiltro, strOrden)
                    dataCuentaDebeHaber.FechaDesde = FechaDesde
                    dataCuentaDebeHaber.FechaHasta = FechaHasta
                    dataCuentaDebeHaber.IDCCosteDesde = htParameters.Item("CCosteDesde")
                    dataCuentaDebeHaber.IDCCosteHasta = htParameters.Item("CCosteHasta")
                    dataCuentaDebeHaber.IDCGestionDesde = htParameters.Item("CGestionDesde")
                    dataCuentaDebeHaber.IDCGestionHasta = htParameters.Item("CGestionHasta")
                    dataCuentaDebeHaber.IDAnalitica1D = htParameters.Item("AnaliticaNivel1Desde")
                    dataCuentaDebeHaber.IDAnalitica1H = htParameters.Item("AnaliticaNivel1Hasta")
                    dataCuentaDebeHaber.IDAnalitica2D = htParameters.Item("AnaliticaNivel2Desde")
                    dataCuentaDebeHaber.IDAnalitica2H = htParameters.Item("AnaliticaNivel2Hasta")
                    dataCuentaDebeHaber.IDAnalitica3D = htParameters.Item("AnaliticaNivel3Desde")
                    dataCuentaDebeHaber.IDAnalitica3H = htParameters.Item("AnaliticaNivel3Hasta")
                    dataCuentaDebeHaber.IDAnalitica4D = htParameters.Item("AnaliticaNivel4Desde")
                    dataCuentaDebeHaber.IDAnalitica4H = htParameters.Item("AnaliticaNivel4Hasta")
                    dataCuentaDebeHaber.IDAnalitica5D = htParameters.Item("AnaliticaNivel5Desde")
                    dataCuentaDebeHaber.IDAnalitica5H = htParameters.Item("AnaliticaNivel5Hasta")

                    ' The cost-centre grouping flag is set on every month's request, as on the
                    ' schema request.
                    If CBool(htParameters.Item("PorCentroCosteChecked")) Then dataCuentaDebeHaber.PorCentroCoste = True

                    dtAux = ExpertisApp.ExecuteTask(Of DataCuentaDebeHaber, DataTable)(AddressOf CuentaDebeHaber, dataCuentaDebeHaber)

                    ' The month label comes from the first closing period with this IdMesCierre,
                    ' or is empty when none matches.
                    dtMes = dtResultado.Select("IdMesCierre=" & intMes)
                    For Each drM As DataRow In dtAux.Rows
                        dr = dtDatos.NewRow
                        ' Values are copied by column name, and only for columns present in the
                        ' task output, so the added columns start out null until set below.
                        For Each dcColum In dtDatos.Columns
                            If dtAux.Columns.Contains(dcColum.ColumnName) Then
                                dr.Item(dcColum.ColumnName) = drM.Item(dcColum.ColumnName)
                            End If
                        Next
                        dr.Item("DescCuenta") = drM.Item("DescCContable")
                        dr.Item("Mes") = intMes
                        If dtMes.Length > 0 Then
                            dr.Item("DescripcionMes") = dtMes(0).Item("DescMesCierre")
                        Else
                            dr.Item("DescripcionMes") = String.Empty
                        End If
                        dr.Item("Apertura") = False
                        dtDatos.Rows.Add(dr)
                    Next
                Next

            Case Cyrinex.Expertis.Business.BusinessEnum.enumbpTipoInforme.InformeAcumulado

                ' Month bounds default to -1 when the keys are absent or null, and are passed on
                ' to the task as they stand.
                index = -1
                indexfin = -1
                If htParameters.ContainsKey("MesDesde") Then index = CInt(Nz(htParameters.Item("MesDesde"), -1))
                If htParameters.ContainsKey("MesHasta") Then indexfin = CInt(Nz(htParameters.Item("MesHasta"), -1))

                ' A single request covers the whole month range. Besides the strings passed in
                ' this constructor, the cost and management centre bounds are assigned again as
                ' properties below.
                dataCuentaDebeHaber = New Cyrinex.Expertis.Business.Financiero.DiarioContable.DataCuentaDebeHaber(strEjercicioActual, CBool(htParameters.Item("FechaApunteChecked")), index, indexfin, Mayor1Total, Mayor2Total, Mayor3Total, Mayor4Total, Mayor5Total, Mayor6Total, DigitosAuxiliar, CInt(htParameters.Item("IDObraDesde")), CInt(htParameters.Item("IDObraHasta")), CStr(htParameters.Item("CCosteDesde")), CStr(htParameters.Item("CCosteHasta")), CStr(htParameters.Item("CGestionDesde")), CStr(htParameters.Item("CGestionHasta")), CBool(htParameters.Item("OmitirAsientosNoOficialesChecked")), strFiltro, strOrden)
                dataCuentaDebeHaber.FechaDesde = FechaDesde
                dataCuentaDebeHaber.FechaHasta = FechaHasta
                dataCuentaDebeHaber.IDCCosteDesde = htParameters.Item("CCosteDesde")
                dataCuentaDebeHaber.IDCCosteHasta = htParameters.Item("CCosteHasta")
                dataCuentaDebeHaber.IDCGestionDesde = htParameters.Item("CGestionDesde")
                dataCuentaDebeHaber.IDCGestionHasta = htParameters.Item("CGestionHasta")

                dataCuentaDebeHaber.IDAnalitica1D = htParameters.Item("AnaliticaNivel1Desde")
                dataCuentaDebeHaber.IDAnalitica1H = htParameters.Item("AnaliticaNivel1Hasta")
                dataCuentaDebeHaber.IDAnalitica2D = htParameters.Item("AnaliticaNivel2Desde")
                dataCuentaDebeHaber.IDAnalitica2H = htParameters.Item("AnaliticaNivel2Hasta")
                dataCuentaDebeHaber.IDAnalitica3D = htParameters.Item("AnaliticaNivel3Desde")
                dataCuentaDebeHaber.IDAnalitica3H = htParameters.Item("AnaliticaNivel3Hasta")
                dataCuentaDebeHaber.IDAnalitica4D = htParameters.Item("AnaliticaNivel4Desde")
                dataCuentaDebeHaber.IDAnalitica4H = htParameters.Item("AnaliticaNivel4Hasta")
                dataCuentaDebeHaber.IDAnalitica5D = htParameters.Item("AnaliticaNivel5Desde")
                dataCuentaDebeHaber.IDAnalitica5H = htParameters.Item("AnaliticaNivel5Hasta")

                If CBool(htParameters.Item("PorCentroCosteChecked")) Then dataCuentaDebeHaber.PorCentroCoste = True

                ' One query gives the accumulated totals, and each result row becomes one report
                ' row with Mes 0 and Apertura False.
                dtAux = ExpertisApp.ExecuteTask(Of DataCuentaDebeHaber, DataTable)(AddressOf CuentaDebeHaber, dataCuentaDebeHaber)

                For Each drM As DataRow In dtAux.Rows
                    dr = dtDatos.NewRow
                    For Each dcColum In dtDatos.Columns
                        If dtAux.Columns.Contains(dcColum.ColumnName) Then
                            dr.Item(dcColum.ColumnName) = drM.Item(dcColum.ColumnName)
                        End If
                    Next
                    dr.Item("DescCuenta") = drM.Item("DescCContable")
                    dr.Item("Mes") = 0
                    dr.Item("DescripcionMes") = String.Empty
                    dr.Item("Apertura") = False
                    dtDatos.Rows.Add(dr)
                Next

                ' Opening rows are added only when the "ComparativaApertura" key exists and its
                ' value is true.
                If CBool(htParameters.ContainsKey("ComparativaApertura")) AndAlso CBool(Nz(htParameters.Item("ComparativaApertura"), False)) Then

                    ' The same request object is reused, so filter, order, centre and analytic
                    ' ranges carry over. Only the month bounds, dates and the ComparativaApertura
                    ' flag change, and these changes stay on the object for the fallback below.
                    dataCuentaDebeHaber.MesDesde = 0
                    dataCuentaDebeHaber.MesHasta = 0
                    dataCuentaDebeHaber.FechaDesde = Nothing
                    dataCuentaDebeHaber.FechaHasta = Nothing
                    dataCuentaDebeHaber.ComparativaApertura = True
                    DatosMesAbierto = ExpertisApp.ExecuteTask(Of DataCuentaDebeHaber, DataTable)(AddressOf CuentaDebeHaber, dataCuentaDebeHaber)

                    ' Obtenemos el apunte de apertura del ejercicio anterior
                    If DatosMesAbierto Is Nothing OrElse DatosMesAbierto.Rows.Count = 0 Then
                        ' The fallback needs the current year's record to find its previous year.
                        ' An empty IDEjercicioAnterior skips the fallback and adds no opening
                        ' rows.
                        Dim objEjercicio As New Cyrinex.Expertis.Business.Financiero.EjercicioContable
                        dtEA = objEjercicio.SelOnPrimaryKey(dataCuentaDebeHaber.IDEjercicio)
                        If dtEA.Rows.Count > 0 AndAlso Length(dtEA.Rows(0).Item("IDEjercicioAnterior")) > 0 Then

                            ' The regularization accounts come back as a comma-separated list.
                            ' Each entry excludes accounts that start with it; for example,
                            ' "129,6" appends " and LEFT(Cuenta,3) <> '129' and LEFT(Cuenta,1) <>
                            ' '6'" to the request's Filtro.
                            strIDCuentasRegular = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf GetCuentasRegularizacion, Nothing)
                            AnalizadorM = Split(strIDCuentasRegular, ",")
                            If AnalizadorM IsNot Nothing AndAlso AnalizadorM.Length > 0 Then
                                For Each strCuentas As String In AnalizadorM
                                    strWhere = "LEFT(Cuenta," & Length(strCuentas) & ") <> '" & strCuentas & "'"
                                    dataCuentaDebeHaber.Filtro += " and " + strWhere
                                Next
                            End If

                            ' The previous year's period limits give the month range to query.
                            ' Only the first row is used, and with no row the fallback query is
                            ' not run.
                            dtEA2 = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vNegPeriodosLimiteEjercicio", New Cyrinex.Expertis.Engine.FilterItem("IDEjercicio", dtEA.Rows(0).Item("IDEjercicioAnterior")))
                            If dtEA2.Rows.Count > 0 Then
                                ' The request is switched to the previous year over its full month
                                ' range with no date limits, so the regularization exclusions
                                ' added above apply to this query.
                                dataCuentaDebeHaber.IDEjercicio = dtEA.Rows(0).Item("IDEjercicioAnterior")
                                dataCuentaDebeHaber.MesDesde = CInt(dtEA2.Rows(0).Item("MesDesde"))
                                dataCuentaDebeHaber.MesHasta = CInt(dtEA2.Rows(0).Item("MesHasta"))
                                dataCuentaDebeHaber.FechaDesde = Nothing
                                dataCuentaDebeHaber.FechaHasta = Nothing
                                dataCuentaDebeHaber.ComparativaApertura = True
                                DatosMesAbierto = ExpertisApp.ExecuteTask(Of DataCuentaDebeHaber, DataTable)(AddressOf CuentaDebeHaber, dataCuentaDebeHaber)
                            End If
                        End If
                    End If

                    ' Rows from either the current-year query or the previous-year fallback are
                    ' added with Mes 0 and Apertura True, after the accumulated rows.
                    If Not DatosMesAbierto Is Nothing AndAlso DatosMesAbierto.Rows.Count > 0 Then

                        ' The rows are collected into a list before the loop, and each becomes a
                        ' new row in dtDatos.
                        Dim listRow As List(Of DataRow) = DatosMesAbierto.AsEnumerable.Select(Function(drow) drow).ToList
                        For Each rowMesAbierto As DataRow In listRow
                            rowApertura = dtDatos.NewRow
                            For Each dcColum In dtDatos.Columns
                                ' Column presence is checked against the accumulated result's
                                ' layout (dtAux), and values are read from the opening row by the
                                ' same names.
                                If dtAux.Columns.Contains(dcColum.ColumnName) Then
                                    rowApertura.Item(dcColum.ColumnName) = rowMesAbierto.Item(dcColum.ColumnName)
                                End If
                            Next
                            rowApertura.Item("DescCuenta") = rowMesAbierto.Item("DescCContable")
                            rowApertura.Item("Mes") = 0
                            rowApertura.Item("DescripcionMes") = String.Empty
                            rowApertura.Item("Apertura") = True
                            dtDatos.Rows.Add(rowApertura)
                        Next
                    End If
                End If

        End Select

        ' The table may be empty but is never Nothing, because dtDatos is created before the
        ' Select Case.
        Return dtDatos

    End Function

End Class
End Namespace
