' Turns DataTables passed in a parameter Hashtable into the row tables behind accounting reports,
' and builds the filter for a NIIF extract. CargarDatosReports chooses a loader by report alias
' and hands it its own return value ByRef. Each loader first creates the empty report table and
' then copies one output row per source row. The "Moneda" parameter decides whether the A or the B
' debit/credit columns are copied. Option Compare Text makes string comparisons here
' case-insensitive, so a "Moneda" of "a" also selects currency A.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Consultas.VistasDatos.Explorador
Imports Cyrinex.Expertis.Business.Funciones_FuncionesConsolidacion
Imports Cyrinex.Expertis.Business.Funciones_FuncionesFinancieras
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.InformesContables
Imports Cyrinex.Expertis.Business.InformesContables.Funciones_FuncionesInformesContables
Imports Cyrinex.Expertis.Business.InformesNIIF
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DatosNegocio
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Compatibilidad
Imports Cyrinex.Expertis.Engine.Services
Imports Cyrinex.Expertis.KnowledgeBase

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class clsReports

#Region "Variables públicas"

#Region "Nombres disponibles"
#End Region

#End Region

#Region "Métodos de carga de datos para los reports"

        ''' <summary>
        ''' Adds a filter item only for parameters that have a non-empty value. A missing key reads
        ''' as Nothing, so CBool at the end gives False and adds no "Oficial" condition.
        ''' </summary>
        Public Overridable Sub EstablecerFiltro_ExtractoNIIF(ByRef objFilter As Filter, ByVal htParameters As Hashtable)
            If Length(htParameters("EjercicioNIIFTrib")) <> 0 Then
                objFilter.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, htParameters("EjercicioNIIFTrib")))
            End If

            If Length(htParameters("CuentaDesde")) <> 0 Then
                ' Both account bounds are inclusive and apply to the same IDCContable column. For
                ' example, CuentaDesde "4300" and CuentaHasta "4309" keep the accounts from 4300
                ' to 4309. The comparison is made on strings.
                objFilter.Add(New StringFilterItem("IDCContable", FilterOperator.GreaterThanOrEqual, htParameters("CuentaDesde")))
            End If

            If Length(htParameters("CuentaHasta")) <> 0 Then
                objFilter.Add(New StringFilterItem("IDCContable", FilterOperator.LessThanOrEqual, htParameters("CuentaHasta")))
            End If

            ' Only an upper date bound is applied, so the extract takes every entry up to
            ' FechaHasta with no start date.
            If Length(htParameters("FechaHasta")) <> 0 Then
                objFilter.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, htParameters("FechaHasta")))
            End If

            If CBool(htParameters("OmitirAsientosNoOficialesChecked")) Then
                objFilter.Add(New BooleanFilterItem("Oficial", FilterOperator.Equal, True))
            End If
        End Sub

        ''' <summary>
        ''' Stays Nothing when the alias matches none of the four cases. Callers therefore have to
        ''' handle a null table.
        ''' </summary>
        Public Overridable Function CargarDatosReports(ByVal strAliasReport As String, ByVal htParameters As Hashtable) As DataTable
            CargarDatosReports = Nothing
            Select Case strAliasReport
                Case ALIAS_BALANCE_GENERAL
                    CargarDatos_BalGeneral(CargarDatosReports, htParameters)

                Case ALIAS_BALANCE_SUMAS_SALDOS
                    ' ContainsKey is checked before Length. A non-empty tax year sends the trial
                    ' balance to the NIIF loader instead of the standard one.
                    If htParameters.ContainsKey("EjercicioTributario") AndAlso Length(htParameters("EjercicioTributario")) > 0 Then
                        CargarDatos_BalSumasSaldosNIIF(CargarDatosReports, htParameters)
                    Else
                        CargarDatos_BalSumasSaldos(CargarDatosReports, htParameters)
                    End If

                Case ALIAS_BALANCE_SUMAS_SALDOS_APERTURA
                    CargarDatos_BalSumasSaldosApertura(CargarDatosReports, htParameters)

                Case ALIAS_CUENTA_EXPLOTACION
                    CargarDatos_CtaExplotacion(CargarDatosReports, htParameters)
            End Select
        End Function


        ''' <summary>
        ''' Carga los datos en un datatable del Informe Balance General
        ''' </summary>
        ''' <param name="dtReport">Datatable con los datos necesarios para generar el informe</param>
        ''' <param name="htParameters">Parámetros necesarios para cargar los datos del informe</param>
        Public Overridable Sub CargarDatos_BalGeneral(ByRef dtReport As DataTable, ByVal htParameters As Hashtable)
            Dim bolMonedaA As Boolean
            Dim dtAcumulado, dtMesActual As DataTable

            ' With no parameters the source tables stay Nothing, and the method returns an empty
            ' report table built at the next step.
            If Not htParameters Is Nothing AndAlso htParameters.Count > 0 Then
                dtAcumulado = htParameters("Acumulado")
                dtMesActual = htParameters("MesActual")
                bolMonedaA = (htParameters("Moneda") = "A")
            End If

            dtReport = CrearDTReportBalanceGeneral()

            If Not dtAcumulado Is Nothing AndAlso dtAcumulado.Rows.Count > 0 Then
                Dim drAF As DataRow
                Dim drNF As DataRow
                Dim resultados = New List(Of DataRow)()
                Dim resultadosMesActual As List(Of DataRow)

                ' Takes the accumulated rows into a list, and the loop below walks that list.
                resultados = (From drAF1 As DataRow In dtAcumulado Select drAF1).ToList()

                For Each drAF In resultados
                    drNF = dtReport.NewRow()

                    drNF("Cuenta") = drAF("Cuenta")
                    drNF("Desc") = drAF("DescCContable")
                    ' Period debit and credit default to 0, so an account with no row in
                    ' dtMesActual still appears with zero movement.
                    drNF("Debe") = 0
                    drNF("Haber") = 0

                    If Not dtMesActual Is Nothing AndAlso dtMesActual.Rows.Count <> 0 Then
                        ' Scans the whole monthly table for each accumulated account. Equals
                        ' compares the boxed column values, so both Cuenta columns must hold the
                        ' same type for a match.
                        resultadosMesActual = (From drAF1a As DataRow In dtMesActual _
                                               Where drAF1a("Cuenta").Equals(drAF("Cuenta")) _
                                               Select drAF1a).ToList()

                        ' When several monthly rows share the account, each one overwrites the
                        ' previous one, so the last match wins.
                        For Each drNF1 As DataRow In resultadosMesActual
                            If bolMonedaA Then
                                drNF("Debe") = drNF1("DebeA")
                                drNF("Haber") = drNF1("HaberA")
                            Else
                                drNF("Debe") = drNF1("DebeB")
                                drNF("Haber") = drNF1("HaberB")
                            End If
                        Next
                    End If

                    ' The accumulated totals come from the same currency columns as the period
                    ' totals, selected by bolMonedaA.
                    If bolMonedaA Then
                        drNF("AcumDebe") = drAF("DebeA")
                        drNF("AcumHaber") = drAF("HaberA")
                    Else
                        drNF("AcumDebe") = drAF("DebeB")
                        drNF("AcumHaber") = drAF("HaberB")
                    End If

                    dtReport.Rows.Add(drNF)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Carga los datos en un datatable del informe Balance de Sumas y Saldos
        ''' </summary>
        ''' <param name="dtReport">Datatable con los datos necesarios para generar el informe</param>
        ''' <param name="htParameters">Parámetros necesarios para cargar los datos del informe</param>
        Public Overridable Sub CargarDatos_BalSumasSaldos(ByRef dtReport As DataTable, ByVal htParameters As Hashtable)
            Dim bolMonedaA As Boolean
            Dim dtBalance As DataTable

            If Not htParameters Is Nothing AndAlso htParameters.Count > 0 Then
                dtBalance = htParameters("Balance")
                bolMonedaA = (htParameters("Moneda") = "A")
            End If

            dtReport = CrearDTReportBalSumasSaldos()

            Dim drAF As DataRow
            Dim drNF As DataRow
            Dim importeA, importeB As Double
            Dim debeA As Double
            Dim haberA As Double
            ' Writes DebeA and HaberA back into the rows of the source table before reading them.
            ' The caller's Balance table is changed as a side effect.
            For Each drAF In dtBalance.Rows
                ' For rows with a cost centre, the signed ImporteA is always split. For example,
                ' ImporteA -150 gives DebeA 0 and HaberA 150, while ImporteA 80 gives DebeA 80 and
                ' HaberA 0.
                If drAF.Table.Columns.Contains("IDCentroCoste") AndAlso Length(drAF("IDCentroCoste")) > 0 Then

                    If drAF("ImporteA") > 0 Then
                        drAF("DebeA") = Nz(drAF("ImporteA"), 0)
                        drAF("HaberA") = 0
                    Else
                        drAF("DebeA") = 0
                        drAF("HaberA") = Math.Abs(Nz(drAF("ImporteA"), 0))
                    End If
                Else
                    ' For rows without a cost centre, the split happens only when ImporteA exists
                    ' and is non-zero. Otherwise the DebeA and HaberA already in the row are kept.
                    If drAF.Table.Columns.Contains("ImporteA") AndAlso Nz(drAF("ImporteA"), Nothing) <> 0 Then

                        If drAF("ImporteA") > 0 Then
                            drAF("DebeA") = Nz(drAF("ImporteA"), 0)
                            drAF("HaberA") = 0
                        Else
                            drAF("DebeA") = 0
                            drAF("HaberA") = Math.Abs(Nz(drAF("ImporteA"), 0))
                        End If
                    End If
                End If
                debeA = drAF("DebeA")
                haberA = drAF("HaberA")
                ' Net currency A balance. For example, DebeA 500 and HaberA 200 give importeA 300.
                importeA = drAF("DebeA") - drAF("HaberA")

                importeB = drAF("DebeB") - drAF("HaberB")

                ' Whether a row is included depends on the currency A amounts, even when currency
                ' B is reported. An account with zero A debit and credit is left out of both
                ' views.
                If debeA <> 0 OrElse haberA <> 0 Then
                    drNF = dtReport.NewRow()

                    ' Month columns are filled only for a monthly balance. Otherwise they stay at
                    ' their default value in the new row.
                    If CBool(htParameters("BalanceMesChecked")) Then
                        drNF("Mes") = drAF("Mes")
                        drNF("DescripcionMes") = drAF("DescripcionMes")
                    End If

                    If bolMonedaA Then
                        ' Cost-centre and company columns are blanked unless their grouping option
                        ' is checked, so the output does not split by values the user did not ask
                        ' for.
                        If CBool(htParameters("PorCentroCosteChecked")) Then
                            drNF("IdCentroCoste") = drAF("IdCentroCoste")
                        Else
                            drNF("IdCentroCoste") = String.Empty
                        End If

                        If CBool(htParameters("AgruparPorEmpresaChecked")) Then
                            drNF("IdEmpresaConsolidacion") = drAF("IdEmpresaConsolidacion")
                        Else
                            drNF("IdEmpresaConsolidacion") = String.Empty
                        End If

                        drNF("Cuenta") = drAF("Cuenta")
                        drNF("DescCuenta") = Nz(drAF("DescCuenta"), String.Empty)

                        drNF("Debe") = drAF("DebeA")
                        drNF("Haber") = drAF("HaberA")

                        ' A positive net balance goes to Deudor, and zero or negative goes to
                        ' Acreedor as an absolute value. For example, DebeA 100 and HaberA 100
                        ' give Acreedor 0, and Deudor stays unset.
                        If importeA > 0 Then
                            drNF("Deudor") = Math.Abs(importeA)
                        Else
                            drNF("Acreedor") = Math.Abs(importeA)
                        End If
                    Else
                        drNF("Cuenta") = drAF("Cuenta")
                        If CBool(htParameters("PorCentroCosteChecked")) Then
                            drNF("IdCentroCoste") = drAF("IdCentroCoste")
                        Else
                            drNF("IdCentroCoste") = String.Empty
                        End If

                        If CBool(htParameters("AgruparPorEmpresaChecked")) Then
                            drNF("IdEmpresaConsolidacion") = drAF("IdEmpresaConsolidacion")
                        Else
                            drNF("IdEmpresaConsolidacion") = String.Empty
                        End If

                        drNF("DescCuenta") = Nz(drAF("DescCuenta"), String.Empty)

                        drNF("Debe") = drAF("DebeB")
                        drNF("Haber") = drAF("HaberB")

                        ' The same debtor/creditor rule applied to the currency B net balance,
                        ' importeB = DebeB - HaberB.
                        If importeB > 0 Then
                            drNF("Deudor") = Math.Abs(importeB)
                        Else
                            drNF("Acreedor") = Math.Abs(importeB)
                        End If
                    End If

                    ' Rows are added only after passing the non-zero check above, so report rows
                    ' correspond one to one with balance rows that have currency A movement.
                    dtReport.Rows.Add(drNF)
                End If
            Next
        End Sub

#End Region

    End Class
End Namespace
