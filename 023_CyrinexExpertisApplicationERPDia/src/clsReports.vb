' Builds the data source, filter and formulas for the accounting-journal reports by branching on a
' report alias. RecuperarInformacionReport first gets the report filter from
' EstablecerFiltroReports and composes it into an ADO.NET filter string. Each branch then queries
' account debit/credit totals, balances, extract rows or treasury entries. It stores the
' intermediate tables back into the shared parameter hashtable and hands that hashtable to
' CargarDatosReports and EstablecerFormulasReports. FiltroGrupoCuentas turns the account-group
' checkboxes into the extra condition used by the trial-balance branch. Option Compare Text makes
' the alias match and the currency check case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.ReportDesignObjects
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Runtime.InteropServices
Imports System.Data.DataTableExtensions
Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class clsReports

#Region " Constantes "
    ''' <summary>
    ''' Currency code compared against the Moneda parameter in the extract branch; only this value
    ''' turns on the currency mode passed to DataRptExtractoDiario.
    ''' </summary>
    Protected Const cnMonedaA As String = "A"
    Protected Const cnMonedaB As String = "B"
    Protected Const cnMinDigitosAuxiliar As Integer = 7
    Protected Const cnDEBE As String = "D"
    Protected Const cnHABER As String = "H"
#End Region 'Constantes

    ''' <summary>
    ''' Data-source names for the reports; in this class only the treasury-entries source is queried
    ''' directly, by the treasury branch.
    ''' </summary>
    Public Shared ORIGEN_BALANCE_GENERAL As String = "VRptfrmBalanceGeneralDiarioContable"
    Public Shared ORIGEN_BALANCE_SUMAS_SALDOS As String = "VRptfrmBalanceSumasSaldosDiarioContable"
    Public Shared ORIGEN_CUENTA_EXPLOTACION As String = "VRptfrmCuentaExplotacionDiarioContable"
    Public Shared ORIGEN_DIARIO_OFICIAL As String = "VRptfrmDiarioOficialDiarioContable"
    Public Shared ORIGEN_DIARIO_OFICIAL_ANALITICO As String = "VRptfrmDiarioOficialAnaliticoDiarioContable"
    Public Shared ORIGEN_EXTRACTO As String = "VRptfrmExtractoDiarioContable"

    ''' <summary>
    ''' Report aliases matched by the Select Case in RecuperarInformacionReport; the two
    ''' trial-balance aliases share one branch and differ only in the ComparativaApertura flag they
    ''' set.
    ''' </summary>
    Public Shared ALIAS_BALANCE_GENERAL As String = "LBALGEN"
    Public Shared ALIAS_BALANCE_SUMAS_SALDOS As String = "LBALSYS"
    Public Shared ALIAS_BALANCE_SUMAS_SALDOS_APERTURA As String = "LBALSYSAP"
    Public Shared ALIAS_CUENTA_EXPLOTACION As String = "LCUEXP"
    Public Shared ALIAS_DIARIO_OFICIAL As String = "LDIOFI"
    Public Shared ALIAS_DIARIO_OFICIAL_ANALITICO As String = "LDIOFIANA"
    Public Shared ALIAS_EXTRACTO As String = "LEXTRAC"

    Public Shared DATABASEALIAS_TIPO_BALANCE_POR_MESES As String = "LBAPERMES"
    Public Shared DATABASEALIAS_TIPO_BALANCE_CGESTION_A As String = "BANALIT"

    Public Shared DATABASEALIAS_TIPO_BALANCE_CON_2COLUMNAS_A As String = "LBAPEDOSA"
    Public Shared DATABASEALIAS_TIPO_BALANCE_CON_NCOLUMNAS_A As String = "LBAPENCOL"

    Public Shared DATABASEALIAS_PLANTILLA_BALANCE As String = "LBALPER"

    Public Shared DATABASEALIAS_TIPO_BALANCE_PATRIMONIO As String = "LBALPERPATRI"

    ''' <summary>
    ''' Alias and data source of the treasury-entries report, whose branch reads the view directly
    ''' through DataEngine rather than through a business task.
    ''' </summary>
    Public Shared ALIAS_APUNTES_TESORERIA As String = "LAPTESOR"
    Public Shared ORIGEN_APUNTES_TESORERIA As String = "vrptmntoapuntestesoreria"

#Region " Recuperacion de la informacion del Report "

    ''' <summary>
    ''' Fills the filter, data source and formulas for one alias and returns False only when a
    ''' branch found no data and showed a message; an unmatched alias returns True. htParams is read
    ''' and also written, because branches store intermediate tables in it so CargarDatosReports and
    ''' EstablecerFormulasReports can read them.
    ''' </summary>
    Public Overridable Function RecuperarInformacionReport(ByVal strAliasReport As String, ByRef dtDataSourceReport As DataTable, ByRef objFilterReport As Filter, ByRef objFormulasReport As Formulas, Optional ByVal htParams As Hashtable = Nothing) As Boolean
        Dim bolResult As Boolean = False
        Dim dtResult As DataTable
        Dim dt As DataTable
        Dim dtBalance As DataTable
        ' devolveremos los informes con el nuevo formato de filtro (orientado a senTencia de ADO.NET)
        objFilterReport = CType(EstablecerFiltroReports(strAliasReport, htParams), Filter)
        Dim strSentenciaADONET As String = objFilterReport.Compose(New AdoFilterComposer)

        Select Case strAliasReport
            Case ALIAS_BALANCE_GENERAL, ALIAS_CUENTA_EXPLOTACION
                ' Without parameters nothing is queried and the data source and formulas are left
                ' untouched, so the method still returns True.
                If Not htParams Is Nothing AndAlso htParams.Count > 0 Then
                    Dim bolDigitosAuxiliarChecked As Boolean = CType(htParams("DigitosAuxiliarChecked"), Boolean)
                    Dim bolMayor1Checked As Boolean = CType(htParams("Mayor1Checked"), Boolean)
                    Dim bolMayor2Checked As Boolean = CType(htParams("Mayor2Checked"), Boolean)
                    Dim bolMayor3Checked As Boolean = CType(htParams("Mayor3Checked"), Boolean)
                    Dim bolMayor4Checked As Boolean = CType(htParams("Mayor4Checked"), Boolean)
                    Dim bolMayor5Checked As Boolean = CType(htParams("Mayor5Checked"), Boolean)
                    Dim bolMayor6Checked As Boolean = CType(htParams("Mayor6Checked"), Boolean)
                    ' This first query covers months 0 through Mes, giving totals accumulated up
                    ' to the chosen month, with the same group and auxiliary-digit flags and
                    ' composed filter as the second query.
                    Dim objFilterCuentaDebeHaber As New DataCuentaDebeHaber(CStr(htParams("EjercicioActual")), _
                                                                                True, _
                                                                                0, CInt(htParams("Mes")), _
                                                                                bolMayor1Checked, _
                                                                                bolMayor2Checked, _
                                                                                bolMayor3Checked, _
                                                                                bolMayor4Checked, _
                                                                                bolMayor5Checked, _
                                                                                bolMayor6Checked, _
                                                                                bolDigitosAuxiliarChecked, _
                                                                                -1, -1, "", "", "", "", _
                                                                                CBool(htParams("OmitirAsientosNoOficialesChecked")), _
                                                                                strSentenciaADONET)

                    'Obtiene los importes acumulados hasta el mes indicado por parámetro
                    Dim dtCuentaDebeHaberAcumulado As DataTable = ExecuteTask(Of DataCuentaDebeHaber, DataTable)(AddressOf CuentaDebeHaber, objFilterCuentaDebeHaber)

                    ' The second query uses Mes as both start and end, so for Mes = 5 the first
                    ' call spans 0..5 and this one only month 5, giving the month's own movements
                    ' alongside the accumulated ones.
                    objFilterCuentaDebeHaber = New DataCuentaDebeHaber(CStr(htParams("EjercicioActual")), _
                                                                                True, _
                                                                                CInt(htParams("Mes")), CInt(htParams("Mes")), _
                                                                                bolMayor1Checked, _
                                                                                bolMayor2Checked, _
                                                                                bolMayor3Checked, _
                                                                                bolMayor4Checked, _
                                                                                bolMayor5Checked, _
                                                                                bolMayor6Checked, _
                                                                                bolDigitosAuxiliarChecked, _
                                                                                -1, -1, "", "", "", "", _
                                                                                CBool(htParams("OmitirAsientosNoOficialesChecked")), _
                                                                                strSentenciaADONET)
                    'Obtiene los importes incluidos sólo para el mes indicado por parámetro
                    Dim dtCuentaDebeHaberMes As DataTable = ExecuteTask(Of DataCuentaDebeHaber, DataTable)(AddressOf CuentaDebeHaber, objFilterCuentaDebeHaber)
                    ' Only the accumulated table decides emptiness; a month with no movements
                    ' still produces the report as long as earlier months have data.
                    If dtCuentaDebeHaberAcumulado Is Nothing OrElse dtCuentaDebeHaberAcumulado.Rows.Count = 0 Then
                        ' No existe Cuenta
                        UI.ExpertisApp.GenerateMessage("No se encontraron datos que cumplan los criterios seleccionados.")
                        bolResult = True
                        dtDataSourceReport = Nothing
                        objFormulasReport = Nothing
                    Else
                        ' Both tables reach CargarDatosReports through htParams under these keys,
                        ' so the loader depends on these exact names.
                        htParams("Acumulado") = dtCuentaDebeHaberAcumulado
                        htParams("MesActual") = dtCuentaDebeHaberMes
                        dtDataSourceReport = CargarDatosReports(strAliasReport, htParams)
                        objFormulasReport = EstablecerFormulasReports(strAliasReport, htParams)
                    End If
                End If

            Case ALIAS_BALANCE_SUMAS_SALDOS, ALIAS_BALANCE_SUMAS_SALDOS_APERTURA
                ' Both trial-balance aliases run the same code; this flag is what tells the loader
                ' whether the opening comparison alias was requested.
                htParams("ComparativaApertura") = (strAliasReport = ALIAS_BALANCE_SUMAS_SALDOS_APERTURA)
                'Si hemos añadido algo al filtro, concatenarlo con los digitos
                If Len(strSentenciaADONET) > 0 Then
                    strSentenciaADONET += " AND (" + FiltroGrupoCuentas(htParams) + ")"
                Else
                    strSentenciaADONET = FiltroGrupoCuentas(htParams)
                End If

                Dim strOrden As String
                ' Rows are ordered by month first, then by account code or by account description.
                If CBool(htParams("OrdenarCodigoChecked")) Then
                    strOrden = "Mes,Cuenta"
                Else
                    strOrden = "Mes,DescCuenta"
                End If

                ' With the EjercicioNIIFTrib flag set, Balance is called twice with the same type,
                ' filter and order, differing only in the last argument, and the second result
                ' goes to dtResult; otherwise dtResult stays Nothing. BalanceMesChecked selects
                ' the personalised balance type, otherwise the monthly one.
                If CBool(htParams.ContainsKey("EjercicioNIIFTrib") AndAlso CBool(Nz(htParams("EjercicioNIIFTrib"), False))) Then

                    If CBool(htParams("BalanceMesChecked")) Then
                        dtBalance = Balance(enumbpTipoInforme.balancePersonalizado, htParams, strSentenciaADONET, strOrden, False)
                        dtResult = Balance(enumbpTipoInforme.balancePersonalizado, htParams, strSentenciaADONET, strOrden, True)
                    Else
                        dtBalance = Balance(enumbpTipoInforme.balanceMensual, htParams, strSentenciaADONET, strOrden, False)
                        dtResult = Balance(enumbpTipoInforme.balanceMensual, htParams, strSentenciaADONET, strOrden, True)
                    End If
                Else
                    If CBool(htParams("BalanceMesChecked")) Then
                        dtBalance = Balance(enumbpTipoInforme.balancePersonalizado, htParams, strSentenciaADONET, strOrden, False)
                    Else
                        dtBalance = Balance(enumbpTipoInforme.balanceMensual, htParams, strSentenciaADONET, strOrden, False)
                    End If
                End If
                ' Emptiness is judged on dtBalance alone; an empty second table does not stop the
                ' report.
                If dtBalance Is Nothing OrElse dtBalance.Rows.Count = 0 Then
                    UI.ExpertisApp.GenerateMessage("No  se encontraron datos que cumplan los criterios seleccionados.")
                    bolResult = True
                    dtDataSourceReport = Nothing
                    objFormulasReport = Nothing
                Else
                    ' The second balance is published only when an EjercicioTributario value is
                    ' present; if the NIIF flag was off, dtResult is Nothing and that is what gets
                    ' stored.
                    If htParams.ContainsKey("EjercicioTributario") AndAlso Length(htParams("EjercicioTributario")) > 0 Then htParams("BalanceTributario") = dtResult
                    htParams("Balance") = dtBalance
                    dtDataSourceReport = CargarDatosReports(strAliasReport, htParams)
                    objFormulasReport = EstablecerFormulasReports(strAliasReport, htParams)
                End If

            ' The journal branches only set formulas here; dtDataSourceReport is not assigned in
            ' them and the method returns True whatever data exists.
            Case ALIAS_DIARIO_OFICIAL
                Dim strOrden As String = String.Empty
                If CBool(htParams("FechaNAsientoChecked")) Then
                    strOrden = "FechaApunte,NAsiento"
                ElseIf CBool(htParams("NAsientoChecked")) Then
                    strOrden = "NAsiento"
                End If
                objFormulasReport = EstablecerFormulasReports(strAliasReport, htParams)

            Case ALIAS_DIARIO_OFICIAL_ANALITICO
                Dim strOrden As String = String.Empty
                If CBool(htParams("FechaNAsientoChecked")) Then
                    strOrden = "FechaApunte,NAsiento"
                ElseIf CBool(htParams("NAsientoChecked")) Then
                    strOrden = "NAsiento"
                End If
                objFormulasReport = EstablecerFormulasReports(strAliasReport, htParams)

            ' Extract rows are ordered by account first, then either by date and entry number or
            ' by document number.
            Case ALIAS_EXTRACTO
                Dim strOrden As String
                If CBool(htParams("OrdenarAsientoChecked")) Then
                    strOrden = "IDCContable,FechaApunte,NAsiento"
                Else
                    strOrden = "IDCContable,NDocumento"
                End If

                ' A missing or empty date parameter leaves the default Date value, and that is
                ' what DataRptExtractoDiario receives.
                Dim dtFechaDesde As Date = Nothing
                If htParams.ContainsKey("FechaDesde") AndAlso Length(htParams("FechaDesde")) > 0 Then dtFechaDesde = CDate(htParams("FechaDesde"))

                Dim dtFechaHasta As Date = Nothing
                If htParams.ContainsKey("FechaHasta") AndAlso Length(htParams("FechaHasta")) > 0 Then dtFechaHasta = CDate(htParams("FechaHasta"))

                ' Zero-balance accounts are included only when the key exists and its value is
                ' true; a Nothing value becomes False through Nz.
                Dim blnConSaldoCero As Boolean = CBool(IIf(htParams.ContainsKey("SaldoCeroChecked") AndAlso Nz(htParams("SaldoCeroChecked"), False), True, False))
                ' Currency mode is on only for a Moneda value equal to A, compared
                ' case-insensitively under Option Compare Text; B or an empty value leaves it off.
                Dim bolCuentaEnMoneda As Boolean = CBool(IIf(htParams.ContainsKey("Moneda") AndAlso Length(htParams("Moneda")) > 0 AndAlso htParams("Moneda") = cnMonedaA, True, False))

                ' This first query uses the full report filter, so its rows form the base of the
                ' extract in both paths below.
                Dim objFilterRptExtractoDiario As New DataRptExtractoDiario(dtFechaDesde, dtFechaHasta, objFilterReport, strOrden, bolCuentaEnMoneda, blnConSaldoCero)
                dtDataSourceReport = ExecuteTask(Of DataRptExtractoDiario, DataTable)(AddressOf ObtenerDatosRptExtractoDiario, objFilterRptExtractoDiario)

                'NIIF:EXTRACTO:i
                If Not htParams.ContainsKey("ConEjercicioNIIFTrib") OrElse htParams("ConEjercicioNIIFTrib") = False Then
                    If dtDataSourceReport Is Nothing OrElse dtDataSourceReport.Rows.Count = 0 Then
                        UI.ExpertisApp.GenerateMessage("No existe ninguna Cuenta para estos criterios.")
                        bolResult = True
                    Else
                        objFormulasReport = EstablecerFormulasReports(strAliasReport, htParams)
                    End If
                Else
                    'Parche - no acepta filtro en orden de aparición en el OrderBy por lo que los combino y EL ORDENAMIENTO SE HACE EN LOS DATAROWS
                    Dim mobjFilter As New Filter

                    ' A separate filter is built for the NIIF rows, and the rows it returns are
                    ' appended to the first table by ItemArray, which relies on both tables having
                    ' the same column layout and order.
                    EstablecerFiltro_ExtractoNIIF(mobjFilter, htParams)
                    Dim oDataRptExtractoDiario As New DataRptExtractoDiario(dtFechaDesde, dtFechaHasta, mobjFilter, strOrden, bolCuentaEnMoneda, blnConSaldoCero)
                    dt = ExecuteTask(Of DataRptExtractoDiario, DataTable)(AddressOf ObtenerDatosRptExtractoDiario, oDataRptExtractoDiario)

                    Dim dr As DataRow

                    ' Appending in FechaApunte, NAsiento order sorts only the new rows, not the
                    ' combined table.
                    For Each dr In dt.Select("", "FechaApunte, NAsiento")
                        dtDataSourceReport.Rows.Add(dr.ItemArray)
                    Next

                    'hay que recrear el datatable porque si no el ordenamiento no funciona correctamente cuando se cargan los datos de las filas
                    Dim dtAux As DataTable = dtDataSourceReport.Clone
                    ' Copying every row into an empty clone in FechaApunte, NAsiento order makes
                    ' the physical row order match the sort. For example, an earlier-dated NIIF
                    ' row that was appended last ends up ahead of the later rows from the first
                    ' query.
                    For Each dr In dtDataSourceReport.Select("", "FechaApunte, NAsiento")
                        dtAux.Rows.Add(dr.ItemArray)
                    Next


                    ' The sorted copy replaces the merged table, so both the emptiness check below
                    ' and the caller see the sorted rows.
                    dtDataSourceReport = dtAux

                    'NIIF:EXTRACTO:f
                    If dtDataSourceReport Is Nothing OrElse dtDataSourceReport.Rows.Count = 0 Then
                        UI.ExpertisApp.GenerateMessage("No existe ninguna Cuenta para estos criterios.")
                        bolResult = True
                    Else
                        objFormulasReport = EstablecerFormulasReports(strAliasReport, htParams)

                    End If
                End If
            ' Treasury entries are read straight from the view with the report filter, ordered by
            ' account and then date; the row count decides between the no-data message and setting
            ' the formulas.
            Case ALIAS_APUNTES_TESORERIA
                Dim strOrden As String = "CContable,FechaApunte"
                dt = New DataEngine().Filter(ORIGEN_APUNTES_TESORERIA, objFilterReport, , strOrden)
                If dt.Rows.Count = 0 Then
                    UI.ExpertisApp.GenerateMessage("No existe ninguna Cuenta para estos criterios.")
                    bolResult = True
                    dtDataSourceReport = Nothing
                    objFormulasReport = Nothing
                Else
                    objFormulasReport = EstablecerFormulasReports(strAliasReport, htParams)
                End If
        End Select
        ' bolResult marks the no-data cases, so the return value is True whenever the branch went
        ' on to prepare data or formulas.
        Return Not bolResult
    End Function

    ''' <summary>
    ''' Builds an OR condition on the first digit of Cuenta from the Grupo1Checked to Grupo9Checked
    ''' flags, where a missing key converts to False and counts as unchecked. Group 0 is always
    ''' included, so with Grupo1 and Grupo6 checked the result is (LEFT(Cuenta,1)='0' OR
    ''' LEFT(Cuenta,1)='1' OR LEFT(Cuenta,1)='6'). With no parameters it returns an empty string.
    ''' </summary>
    Protected Overridable Function FiltroGrupoCuentas(ByVal htParameters As Hashtable) As String
        Dim strFiltro As String = String.Empty
        If Not htParameters Is Nothing AndAlso htParameters.Count > 0 Then
            ' Seeding with group 0 means the string is never empty inside this block, so each
            ' checked group is appended with OR.
            strFiltro = "LEFT(Cuenta,1)='0'"
            If CBool(htParameters("Grupo1Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='1'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo2Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='2'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo3Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='3'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo4Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='4'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo5Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='5'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo6Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='6'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo7Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='7'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo8Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='8'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
            If CBool(htParameters("Grupo9Checked")) Then
                Dim strCuenta As String = "LEFT(Cuenta,1)='9'"
                If strFiltro.Length > 0 Then
                    strFiltro += " OR " + strCuenta
                Else
                    strFiltro = strCuenta
                End If
            End If
        End If
        ' Len returns an Integer that is converted to Boolean, so any non-zero length wraps the
        ' condition in parentheses and an empty string is returned unchanged.
        If Len(strFiltro) Then
            strFiltro = "(" + strFiltro + ")"
        End If

        Return strFiltro
    End Function

#End Region 'Recuperacion de la informacion del Report


End Class
End Namespace
