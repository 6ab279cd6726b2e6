' Builds the Filter that limits each accounting report's data, working from a hashtable of report
' parameters. EstablecerFiltroReports picks a builder by report alias. Each builder appends
' conditions to the Filter it receives by reference, and a parameter that is missing or empty adds
' nothing. The balance builders select accounts by code length (ledger level) and by a text range
' of account codes. The income-statement builder starts its account range at 6 by default, and the
' journal and extract builders add inclusive ranges on fiscal year, dates, entry numbers and
' analytic dimensions. Option Compare Text makes the string comparisons written in this file, such
' as the tests against "6", use text order instead of binary order.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

    Partial Public Class clsReports

#Region " Preparación del filtro para los informes "

        ''' <summary>
        ''' Returns an empty Filter with no conditions when the hashtable is Nothing, when it has no
        ''' entries, or when the alias matches none of the cases, so callers receive a Filter
        ''' instance in every case. ALIAS_BALANCE_SUMAS_SALDOS and its opening variant share one
        ''' builder.
        ''' </summary>
        Public Overridable Function EstablecerFiltroReports(ByVal strAliasReport As String, ByVal htParameters As Hashtable)
            Dim objFilter As New Filter

            If Not (htParameters Is Nothing) AndAlso htParameters.Count > 0 Then
                Select Case strAliasReport
                    Case ALIAS_BALANCE_GENERAL
                        EstablecerFiltro_BalGeneral(objFilter, htParameters)
                    Case ALIAS_BALANCE_SUMAS_SALDOS, ALIAS_BALANCE_SUMAS_SALDOS_APERTURA
                        EstablecerFiltro_BalSumasSaldos(objFilter, htParameters)
                    Case ALIAS_CUENTA_EXPLOTACION
                        EstablecerFiltro_CtaExplotacion(objFilter, htParameters)
                    Case ALIAS_DIARIO_OFICIAL
                        EstablecerFiltro_DiarioOficial(objFilter, htParameters)

                    Case ALIAS_DIARIO_OFICIAL_ANALITICO
                        EstablecerFiltro_DiarioOficialAnalitico(objFilter, htParameters)

                    Case ALIAS_EXTRACTO
                        EstablecerFiltro_Extracto(objFilter, htParameters)


                End Select
            End If

            Return objFilter
        End Function

        ''' <summary>
        ''' The general balance uses the same account-level and account-range conditions as the
        ''' trial balance, so overriding EstablecerFiltro_BalSumasSaldos in a derived class changes
        ''' both reports.
        ''' </summary>
        Public Overridable Sub EstablecerFiltro_BalGeneral(ByRef objFilter As Filter, ByVal htParameters As Hashtable)

            EstablecerFiltro_BalSumasSaldos(objFilter, htParameters)

        End Sub

        ''' <summary>
        ''' Adds up to three conditions to objFilter: an OR group of allowed account-code lengths, a
        ''' lower-bound group built from CuentaDesde, and an upper bound from CuentaHasta. Each
        ''' MayorNChecked key is read with CType to Boolean, so a missing key counts as unchecked.
        ''' </summary>
        Public Overridable Sub EstablecerFiltro_BalSumasSaldos(ByRef objFilter As Filter, ByVal htParameters As Hashtable)
            Dim lngLenCuenta As Int32
            Dim lngLenAux As Int32
            ' objFilterIntervalo collects alternative length conditions joined by OR, and
            ' objFilterAux is an AND subgroup that is nested inside it.
            Dim objFilterIntervalo As New Filter(FilterUnionOperator.Or)
            Dim objFilterAux As New Filter(FilterUnionOperator.And)
            lngLenAux = CType(htParameters.Item("DigitosAuxiliar"), Int32)
            Dim strCuentaDesde As Filter
            Dim strCuentaHasta As Filter

            If CType(htParameters.Item("Mayor6Checked"), Boolean) Then
                lngLenAux = 6
            End If
            If CType(htParameters.Item("Mayor5Checked"), Boolean) Then
                lngLenAux = 5
            End If
            If CType(htParameters.Item("Mayor4Checked"), Boolean) Then
                lngLenAux = 4
            End If
            If CType(htParameters.Item("Mayor3Checked"), Boolean) Then
                lngLenAux = 3
            End If
            If CType(htParameters.Item("Mayor2Checked"), Boolean) Then
                lngLenAux = 2
            End If
            If CType(htParameters.Item("Mayor1Checked"), Boolean) Then
                lngLenAux = 1
            End If


            ' lngLenCuenta ends up as the largest checked level, because the checks run from 1 to
            ' 6 and each one overwrites it. For example, with levels 2 and 4 checked the group is
            ' LEN(Cuenta)=2 OR LEN(Cuenta)=4, and lngLenCuenta is 4.
            lngLenCuenta = 0
            objFilterIntervalo.Clear()

            If CType(htParameters.Item("Mayor1Checked"), Boolean) Then
                lngLenCuenta = 1
                objFilterIntervalo.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Equal, 1))
            End If
            If CType(htParameters.Item("Mayor2Checked"), Boolean) Then
                lngLenCuenta = 2
                objFilterIntervalo.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Equal, 2))
            End If
            If CType(htParameters.Item("Mayor3Checked"), Boolean) Then
                lngLenCuenta = 3
                objFilterIntervalo.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Equal, 3))
            End If
            If CType(htParameters.Item("Mayor4Checked"), Boolean) Then
                lngLenCuenta = 4
                objFilterIntervalo.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Equal, 4))
            End If

            If CType(htParameters.Item("Mayor5Checked"), Boolean) Then
                lngLenCuenta = 5
                objFilterIntervalo.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Equal, 5))
            End If
            If CType(htParameters.Item("Mayor6Checked"), Boolean) Then
                lngLenCuenta = 6
                objFilterIntervalo.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Equal, 6))
            End If

            ' The auxiliary-digit option overrides lngLenCuenta with DigitosAuxiliar. It admits
            ' accounts of exactly that length and also shorter accounts flagged Auxiliar. With
            ' level 3 checked and DigitosAuxiliar 8, the group becomes LEN=3 OR LEN=8 OR (LEN<8
            ' AND Auxiliar=True), and lngLenCuenta becomes 8.
            If CType(htParameters.Item("DigitosAuxiliarChecked"), Boolean) Then
                lngLenCuenta = CType(htParameters.Item("DigitosAuxiliar"), Int32)
                objFilterIntervalo.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Equal, htParameters.Item("DigitosAuxiliar")))
                objFilterAux.Clear()
                objFilterAux.Add(New NumberFilterItem("LEN(Cuenta)", FilterOperator.Less, htParameters.Item("DigitosAuxiliar")))
                objFilterAux.Add(New BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
                objFilterIntervalo.Add(objFilterAux)
            End If

            ' The group is added only when it is non-empty, so no empty OR group reaches objFilter
            ' when no level or auxiliary option is checked.
            If Not (objFilterIntervalo Is Nothing) AndAlso objFilterIntervalo.Count > 0 Then
                objFilter.Add(objFilterIntervalo)
            End If

            ' A plain Cuenta >= CuentaDesde would drop parent accounts whose codes are prefixes of
            ' the start account, because a prefix sorts before the longer code. The group built
            ' here is Cuenta >= CuentaDesde OR (Cuenta < CuentaDesde AND Cuenta matches one of its
            ' first 1 to 6 characters). With CuentaDesde 4300001, the accounts 4, 43, 430, 4300,
            ' 43000 and 430000 are also kept.
            If (Length(htParameters.Item("CuentaDesde")) > 0) Then
                strCuentaDesde = New Filter(FilterUnionOperator.Or)
                strCuentaDesde.Add(New StringFilterItem("Cuenta", FilterOperator.GreaterEqual, htParameters.Item("CuentaDesde")))

                strCuentaHasta = New Filter
                strCuentaHasta.Add(New StringFilterItem("Cuenta", FilterOperator.Less, htParameters.Item("CuentaDesde")))
                Dim objFilterParantesis As New Filter(FilterUnionOperator.Or)
                ' Left returns the whole string when it is shorter than the requested length. A
                ' CuentaDesde of 43 therefore yields 4 and then 43 five times, and the repeats do
                ' no harm inside an OR group.
                objFilterParantesis.Add(New StringFilterItem("Cuenta", Left(htParameters.Item("CuentaDesde"), 1)))
                objFilterParantesis.Add(New StringFilterItem("Cuenta", Left(htParameters.Item("CuentaDesde"), 2)))
                objFilterParantesis.Add(New StringFilterItem("Cuenta", Left(htParameters.Item("CuentaDesde"), 3)))
                objFilterParantesis.Add(New StringFilterItem("Cuenta", Left(htParameters.Item("CuentaDesde"), 4)))
                objFilterParantesis.Add(New StringFilterItem("Cuenta", Left(htParameters.Item("CuentaDesde"), 5)))
                objFilterParantesis.Add(New StringFilterItem("Cuenta", Left(htParameters.Item("CuentaDesde"), 6)))
                strCuentaHasta.Add(objFilterParantesis)

                strCuentaDesde.Add(strCuentaHasta)
                objFilter.Add(strCuentaDesde)
            End If

            ' Len of a missing value is 0, which converts to False, so no upper bound is added.
            ' lngLenCuenta here holds whatever value the level and auxiliary checks above left in
            ' it.
            If Len(htParameters.Item("CuentaHasta")) Then
                ' When a level is chosen, the upper bound is cut to lngLenCuenta characters before the
                ' text comparison, so CuentaHasta 4309999 with level 4 gives Cuenta <= 4309.
                ' With no level, the whole CuentaHasta is used.
                If lngLenCuenta > 0 Then
                    objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.LessEqual, Left(htParameters.Item("CuentaHasta"), lngLenCuenta)))
                Else
                    objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.LessEqual, htParameters.Item("CuentaHasta")))
                End If
            End If

        End Sub

        ''' <summary>
        ''' Bounds the income-statement accounts by text comparison on Cuenta. A CuentaDesde that is
        ''' missing, empty or sorts below "6" is replaced by Cuenta &gt;= 6. For example,
        ''' CuentaDesde 4300 gives &gt;= 6, while 62 gives &gt;= 62.
        ''' </summary>
        Public Overridable Sub EstablecerFiltro_CtaExplotacion(ByRef objFilter As Filter, ByVal htParameters As Hashtable)

            ' AndAlso skips the comparison when the value is empty. Only this fallback branch
            ' clears objFilter, so it discards any conditions already in it, including ones a
            ' caller added before calling this overridable method.
            If (Len(htParameters.Item("CuentaDesde"))) AndAlso htParameters.Item("CuentaDesde") >= "6" Then
                objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.GreaterEqual, htParameters.Item("CuentaDesde")))
            Else
                ' El comportamiento anterior era incluir desde '6'
                objFilter.Clear()
                objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.GreaterEqual, 6))
            End If

            ' The upper bound follows the same rule. A CuentaHasta that is missing, empty or below
            ' "6" falls back to Cuenta < 8, so CuentaHasta 5 gives < 8, while 699 gives <= 699.
            If (Len(htParameters.Item("CuentaHasta"))) AndAlso htParameters.Item("CuentaHasta") >= "6" Then
                objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.LessEqual, htParameters.Item("CuentaHasta")))
            Else
                ' El comportamiento anterior era incluir hasta '999999'
                ' Modificado ahora a '7'
                objFilter.Add(New StringFilterItem("Cuenta", FilterOperator.Less, 8)) ' Es lo mismo que '<= 7' al no hacer comparación exacta
            End If

        End Sub

        ''' <summary>
        ''' Appends an equality on fiscal year and inclusive ranges on entry date and entry number,
        ''' each only when its parameter is non-empty. A Nothing filter is replaced by a new one,
        ''' and because objFilter is ByRef the caller receives that new instance.
        ''' </summary>
        Public Overridable Sub EstablecerFiltro_DiarioOficial(ByRef objFilter As Filter, ByVal htParameters As Hashtable)
            If objFilter Is Nothing Then
                objFilter = New Filter
            End If
            ' filtro por ejercicio
            If Len(htParameters.Item("EjercicioActual")) Then
                ' The fiscal year is matched as a string, while the entry-number bounds below use
                ' NumberFilterItem and the dates use DateFilterItem.
                objFilter.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, htParameters.Item("EjercicioActual")))
            End If
            ' Filtro por Fecha
            If Len(htParameters.Item("FechaDesde")) Then
                objFilter.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterEqual, htParameters.Item("FechaDesde")))
            End If
            If Len(htParameters.Item("FechaHasta")) Then
                objFilter.Add(New DateFilterItem("FechaApunte", FilterOperator.LessEqual, htParameters.Item("FechaHasta")))
            End If
            ' Filtro por Asiento
            If Len(htParameters.Item("AsientoDesde")) Then
                ' Each bound is independent, so giving only AsientoDesde leaves the range open at
                ' the top. Giving a Desde greater than the Hasta selects nothing.
                objFilter.Add(New NumberFilterItem("NAsiento", FilterOperator.GreaterEqual, htParameters.Item("AsientoDesde")))
            End If
            If Len(htParameters.Item("AsientoHasta")) Then
                objFilter.Add(New NumberFilterItem("NAsiento", FilterOperator.LessEqual, htParameters.Item("AsientoHasta")))
            End If

            ' CType of a missing key yields False, so non-official entries are kept unless the
            ' option is explicitly set to True.
            If CType(htParameters.Item("OmitirAsientosNoOficialesChecked"), Boolean) Then
                objFilter.Add(New BooleanFilterItem("Oficial", FilterOperator.Equal, True))
            End If
        End Sub

        ''' <summary>
        ''' Applies the same conditions as the official journal, plus inclusive ranges on cost
        ''' centre, the five analytic levels and management centre, all compared as strings. Because
        ''' it is Private and not Overridable, derived classes cannot replace it as they can the
        ''' other builders.
        ''' </summary>
        Private Sub EstablecerFiltro_DiarioOficialAnalitico(ByRef objFilter As Filter, ByVal htParameters As Hashtable)
            If objFilter Is Nothing Then
                objFilter = New Filter
            End If
            ' filtro por ejercicio
            If Len(htParameters.Item("EjercicioActual")) Then
                objFilter.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, htParameters.Item("EjercicioActual")))
            End If
            ' Filtro por Fecha
            If Len(htParameters.Item("FechaDesde")) Then
                objFilter.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterEqual, htParameters.Item("FechaDesde")))
            End If
            If Len(htParameters.Item("FechaHasta")) Then
                objFilter.Add(New DateFilterItem("FechaApunte", FilterOperator.LessEqual, htParameters.Item("FechaHasta")))
            End If
            ' Filtro por Asiento
            If Len(htParameters.Item("AsientoDesde")) Then
                objFilter.Add(New NumberFilterItem("NAsiento", FilterOperator.GreaterEqual, htParameters.Item("AsientoDesde")))
            End If
            If Len(htParameters.Item("AsientoHasta")) Then
                objFilter.Add(New NumberFilterItem("NAsiento", FilterOperator.LessEqual, htParameters.Item("AsientoHasta")))
            End If

            ' Each dimension bound is added on its own, so any mix of Desde and Hasta values
            ' across dimensions produces only the conditions whose parameters are present.
            If Len(htParameters.Item("CCosteDesde")) Then
                objFilter.Add(New StringFilterItem("IDCentroCoste", FilterOperator.GreaterEqual, htParameters.Item("CCosteDesde")))
            End If
            If Len(htParameters.Item("CCosteHasta")) Then
                objFilter.Add(New StringFilterItem("IDCentroCoste", FilterOperator.LessEqual, htParameters.Item("CCosteHasta")))
            End If

            If Len(htParameters.Item("AnaliticaNivel1Desde")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica1", FilterOperator.GreaterEqual, htParameters.Item("AnaliticaNivel1Desde")))
            End If
            If Len(htParameters.Item("AnaliticaNivel1Hasta")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica1", FilterOperator.LessEqual, htParameters.Item("AnaliticaNivel1Hasta")))
            End If

            If Len(htParameters.Item("AnaliticaNivel2Desde")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica2", FilterOperator.GreaterEqual, htParameters.Item("AnaliticaNivel2Desde")))
            End If
            If Len(htParameters.Item("AnaliticaNivel2Hasta")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica2", FilterOperator.LessEqual, htParameters.Item("AnaliticaNivel2Hasta")))
            End If

            If Len(htParameters.Item("AnaliticaNivel3Desde")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica3", FilterOperator.GreaterEqual, htParameters.Item("AnaliticaNivel3Desde")))
            End If
            If Len(htParameters.Item("AnaliticaNivel3Hasta")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica3", FilterOperator.LessEqual, htParameters.Item("AnaliticaNivel3Hasta")))
            End If

            If Len(htParameters.Item("AnaliticaNivel4Desde")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica4", FilterOperator.GreaterEqual, htParameters.Item("AnaliticaNivel4Desde")))
            End If
            If Len(htParameters.Item("AnaliticaNivel4Hasta")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica4", FilterOperator.LessEqual, htParameters.Item("AnaliticaNivel4Hasta")))
            End If

            If Len(htParameters.Item("AnaliticaNivel5Desde")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica5", FilterOperator.GreaterEqual, htParameters.Item("AnaliticaNivel5Desde")))
            End If
            If Len(htParameters.Item("AnaliticaNivel5Hasta")) Then
                objFilter.Add(New StringFilterItem("IDAnalitica5", FilterOperator.LessEqual, htParameters.Item("AnaliticaNivel5Hasta")))
            End If

            If Len(htParameters.Item("CGestionDesde")) Then
                objFilter.Add(New StringFilterItem("IDCentroGestion", FilterOperator.GreaterEqual, htParameters.Item("CGestionDesde")))
            End If
            If Len(htParameters.Item("CGestionHasta")) Then
                objFilter.Add(New StringFilterItem("IDCentroGestion", FilterOperator.LessEqual, htParameters.Item("CGestionHasta")))
            End If

            ' The official-only check comes last, after all range conditions. A missing key
            ' converts to False, so the check adds nothing in that case.
            If CType(htParameters.Item("OmitirAsientosNoOficialesChecked"), Boolean) Then
                objFilter.Add(New BooleanFilterItem("Oficial", FilterOperator.Equal, True))
            End If
        End Sub

        ''' <summary>
        ''' Filters the account extract on IDCContable instead of Cuenta, and it has no prefix
        ''' handling like the balance builders, so CuentaDesde 4300001 excludes account 430. Unlike
        ''' the journal builders, it does not create the filter, so objFilter must already exist, as
        ''' it does when called from EstablecerFiltroReports.
        ''' </summary>
        Public Overridable Sub EstablecerFiltro_Extracto(ByRef objFilter As Filter, ByVal htParameters As Hashtable)

            If Length(htParameters.Item("EjercicioActual")) Then
                objFilter.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, htParameters.Item("EjercicioActual")))
            End If

            If Length(htParameters.Item("CuentaDesde")) Then
                objFilter.Add(New StringFilterItem("IDCContable", FilterOperator.GreaterEqual, htParameters.Item("CuentaDesde")))
            End If

            If Length(htParameters.Item("CuentaHasta")) Then
                objFilter.Add(New StringFilterItem("IDCContable", FilterOperator.LessEqual, htParameters.Item("CuentaHasta")))
            End If

            'fecha
            If Length(htParameters.Item("FechaDesde")) Then
            End If
            If Length(htParameters.Item("FechaHasta")) Then
                ' FechaHasta is an inclusive upper bound on FechaApunte, built as a DateFilterItem
                ' as in the journal builders.
                objFilter.Add(New DateFilterItem("FechaApunte", FilterOperator.LessEqual, htParameters.Item("FechaHasta")))

            End If
            ' omitir asientos no oficiales
            If CType(htParameters.Item("OmitirAsientosNoOficialesChecked"), Boolean) Then
                ' The official-only condition is added only when the option converts to True; a
                ' missing key adds nothing.
                objFilter.Add(New BooleanFilterItem("Oficial", FilterOperator.Equal, True))
            End If

        End Sub


#End Region


    End Class

End Namespace
