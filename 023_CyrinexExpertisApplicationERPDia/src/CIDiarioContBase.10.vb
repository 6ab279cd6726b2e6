' Prepares the accounting reports that are picked by alias. When a report is requested,
' Config_SetReportDesignObjects opens the matching parameter dialog. Depending on what the user
' chooses there, it cancels the report, opens a substitute report, exports to Excel, or leaves the
' dialog's results in the shared fields mdtReport and mFilter. The SetReportDataSource and
' SetReportSelectionCriteria handlers then read those fields for the same alias, so the
' design-objects event must run first for each report. Option Compare Text makes the file's string
' comparisons case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.ReportDesignObjects
Imports System.Data


#Region " CIDiarioContBase "


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioContBase
    Inherits CIMnto


    ''' <summary>
    ''' Every branch follows the same pattern: it hands the requested report's formulas, and usually
    ''' the current fiscal year, to a modal dialog, then maps the dialog's cancel flag onto
    ''' e.Cancel. The dialog forms are held in the locals declared below, so that the Finally block
    ''' can dispose whichever one was created.
    ''' </summary>
    Protected Overridable Sub Config_SetReportDesignObjects(ByRef e As ReportDesignObjectsEventArgs)
        Dim frmBalance As frmBalanceGeneral
        Dim frmSumas As frmBalanceSumasSaldos
        Dim frmDiario As frmDiarioOficial
        Dim frmCuenta As frmCuentaExplotacion
        Dim frmExt As frmExtracto
        Try
            Select Case e.Alias
                Case ClsReports.ALIAS_BALANCE_GENERAL
                    frmBalance = New frmBalanceGeneral
                    With frmBalance
                        .FormulasReport = e.Formulas
                        .EjercicioActual = DiarioContableGeneral.mstrEjercicioActual
                        .ShowDialog()
                        If .Cancelar Then
                            e.Cancel = True
                        Else
                            e.Cancel = False
                            ' The dialog's table is kept here for
                            ' CIDiarioContBase_SetReportDataSource, which assigns it as this
                            ' alias's data source.
                            mdtReport = .DataSourceReport
                        End If
                    End With

                Case ClsReports.ALIAS_BALANCE_SUMAS_SALDOS
                    frmSumas = New frmBalanceSumasSaldos
                    With frmSumas
                        .FormulasReport = e.Formulas
                        .EjercicioActual = DiarioContableGeneral.mstrEjercicioActual
                        .ShowDialog()
                        If .Cancelar Then
                            e.Cancel = True
                        Else
                            ' In tax mode the requested report is cancelled and report LBALSYSNIIF
                            ' is opened in its place, with the dialog's data and every formula
                            ' text copied across by name. Each name in e.Formulas must therefore
                            ' also exist in that report.
                            If .EjercicioTributario Then
                                'El informe tributario sustituye a la comunicación del ejercicio económico
                                e.Cancel = True
                                Dim miInf As New Engine.UI.Report("LBALSYSNIIF")
                                miInf.DataSource = .DataSourceReport
                                For Each Formula As Engine.ReportDesignObjects.Formula In e.Formulas
                                    miInf.Formulas(Formula.Name).Text = Formula.Text
                                Next
                                ExpertisApp.OpenReport(miInf)
                            Else
                                e.Cancel = False
                                mdtReport = .DataSourceReport
                            End If
                        End If
                    End With
                Case ClsReports.ALIAS_BALANCE_SUMAS_SALDOS_APERTURA
                    frmSumas = New frmBalanceSumasSaldos
                    With frmSumas
                        ' Set before ShowDialog so the dialog builds the opening-balance
                        ' comparison rather than the plain trial balance.
                        .ComparativaApertura = True
                        .FormulasReport = e.Formulas
                        .EjercicioActual = DiarioContableGeneral.mstrEjercicioActual
                        .ShowDialog()
                        If .Cancelar Then
                            e.Cancel = True
                        Else
                            mdtReport = .DataSourceReport
                        End If
                    End With
                Case ClsReports.ALIAS_CUENTA_EXPLOTACION
                    frmCuenta = New frmCuentaExplotacion
                    With frmCuenta
                        .FormulasReport = e.Formulas
                        .EjercicioActual = DiarioContableGeneral.mstrEjercicioActual
                        .ShowDialog()
                        If .Cancelar Then
                            e.Cancel = True
                        Else
                            e.Cancel = False
                            mdtReport = .DataSourceReport
                            ' Para el caso 54223 
                            e.Formulas("Decimales").Text = .FormulasReport("Decimales").Text
                            e.Formulas("Abrev_Moneda").Text = .FormulasReport("Abrev_Moneda").Text
                            e.Formulas("Mes").Text = .FormulasReport("Mes").Text
                            e.Formulas("IdEjercicio").Text = .FormulasReport("IdEjercicio").Text
                            e.Formulas("DescEjercicio").Text = .FormulasReport("DescEjercicio").Text
                        End If
                    End With
                Case ClsReports.ALIAS_DIARIO_OFICIAL
                    frmDiario = New frmDiarioOficial
                    With frmDiario
                        .FormulasReport = e.Formulas
                        .ShowDialog()
                        If .Cancelar Then
                            e.Cancel = True
                        Else
                            ' The checkbox switches to report LDIOFIFE, which is driven by the
                            ' dialog's filter rather than by a data table. The requested report is
                            ' cancelled.
                            If frmDiario.fwiFechaNasiento.Checked Then
                                'Se sustituye por el informe de diario de la Agencia Tributada
                                e.Cancel = True
                                Dim miInf As New Engine.UI.Report("LDIOFIFE")
                                miInf.Filter.Add(frmDiario.FilterDiario)
                                For Each Formula As Engine.ReportDesignObjects.Formula In e.Formulas
                                    miInf.Formulas(Formula.Name).Text = Formula.Text
                                Next
                                ExpertisApp.OpenReport(miInf)
                            Else
                                e.Cancel = False
                                ' Stored for CIDiarioContBase_SetReportSelectionCriteria, which
                                ' adds it to the report filter only when it holds at least one
                                ' item.
                                mFilter = frmDiario.FilterDiario
                            End If
                        End If
                    End With
                Case ClsReports.ALIAS_DIARIO_OFICIAL_ANALITICO
                    ' The analytic journal is available only when mblnContAnalitica is set.
                    ' Otherwise the report is cancelled and an information message is shown.
                    If mblnContAnalitica Then

                        Dim frm As New frmDiarioOficialAnalitico
                        With frm
                            .FormulasReport = e.Formulas
                            .ShowDialog()
                            If .Cancelar Then
                                e.Cancel = True
                            Else
                                If .fwiFechaNasiento.Checked Then
                                    'Se sustituye por el informe de diario de Cuenta de la Agencia Tributada
                                    e.Cancel = True
                                    Dim miInf As New Engine.UI.Report("LDIOFIANAF")
                                    miInf.Filter.Add(frm.FilterDiario)
                                    For Each Formula As Engine.ReportDesignObjects.Formula In e.Formulas
                                        miInf.Formulas(Formula.Name).Text = Formula.Text
                                    Next
                                    ExpertisApp.OpenReport(miInf)
                                Else
                                    e.Cancel = False
                                    mFilter = frm.FilterDiario
                                End If
                            End If
                        End With
                        ' frm is a local of this branch and is not among the forms disposed in
                        ' Finally, so it is disposed here.
                        frm.Dispose()

                    Else
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("La empresa en la que se encuentra no utiliza Gestión Analítica.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If
                Case ClsReports.ALIAS_EXTRACTO
                    frmExt = New frmExtracto
                    With frmExt
                        .FormulasReport = e.Formulas
                        .EjercicioActual = DiarioContableGeneral.mstrEjercicioActual
                        .DigitosAuxiliar = DiarioContableGeneral.mintDigitosAuxiliar
                        .FwiAliasInforme.Text = e.Alias
                        ' Unlike the other dialogs, this one is checked through its DialogResult;
                        ' any result other than OK cancels the report.
                        If .ShowDialog() = DialogResult.OK Then
                            If .EjercicioTributario Then
                                'El informe tributario sustituye a la comunicación del ejercicio económico
                                e.Cancel = True
                                Dim miInf As New Engine.UI.Report("LEXTRACNIIF")
                                miInf.DataSource = .DataSourceReport
                                ' Copy gives mdtReport a table separate from the one bound to
                                ' miInf. The Excel column removals below then leave the substitute
                                ' report's data untouched. In the non-tax branch there is no copy,
                                ' so the removals act on the dialog's own table.
                                mdtReport = .DataSourceReport.Copy()
                                For Each Formula As Engine.ReportDesignObjects.Formula In e.Formulas
                                    miInf.Formulas(Formula.Name).Text = Formula.Text
                                Next
                                ExpertisApp.OpenReport(miInf)
                            Else
                                mdtReport = .DataSourceReport
                            End If

                            ' The Excel export replaces printing. Bookkeeping columns are removed
                            ' only when present, so a table without some of them does not throw.
                            ' What remains goes to the spreadsheet.
                            If .GenerarExcel Then
                                e.Cancel = True
                                If mdtReport.Columns.Contains("ID") Then mdtReport.Columns.Remove("ID")
                                If mdtReport.Columns.Contains("DescEjercicio") Then mdtReport.Columns.Remove("DescEjercicio")
                                If mdtReport.Columns.Contains("ImpDebeA") Then mdtReport.Columns.Remove("ImpDebeA")
                                If mdtReport.Columns.Contains("ImpHaberA") Then mdtReport.Columns.Remove("ImpHaberA")
                                If mdtReport.Columns.Contains("ImpApunteA") Then mdtReport.Columns.Remove("ImpApunteA")
                                If mdtReport.Columns.Contains("ImpDebeB") Then mdtReport.Columns.Remove("ImpDebeB")
                                If mdtReport.Columns.Contains("ImpHaberB") Then mdtReport.Columns.Remove("ImpHaberB")
                                If mdtReport.Columns.Contains("ImpApunteB") Then mdtReport.Columns.Remove("ImpApunteB")
                                If mdtReport.Columns.Contains("NDecimalesImpA") Then mdtReport.Columns.Remove("NDecimalesImpA")
                                If mdtReport.Columns.Contains("NDecimalesImpB") Then mdtReport.Columns.Remove("NDecimalesImpB")
                                If mdtReport.Columns.Contains("Oficial") Then mdtReport.Columns.Remove("Oficial")
                                Engine.UI.Util.DataTableToExcel(mdtReport, Nothing)
                            End If
                        Else
                            e.Cancel = True
                        End If
                    End With
                ' The treasury entries report reuses the extract dialog. It receives its inputs as
                ' named parameter values: the date range, the current fiscal year and the account
                ' range. This alias is not among the ones CIDiarioContBase_SetReportDataSource
                ' serves, so the mdtReport set here is not assigned as its data source by that
                ' handler.
                Case ClsReports.ALIAS_APUNTES_TESORERIA
                    frmExt = New frmExtracto
                    With frmExt
                        .FormulasReport = e.Formulas
                        .EjercicioActual = DiarioContableGeneral.mstrEjercicioActual
                        .DigitosAuxiliar = DiarioContableGeneral.mintDigitosAuxiliar
                        .FwiAliasInforme.Text = e.Alias
                        If .ShowDialog() = DialogResult.OK Then
                            e.Parameters("@FechaDesde").Values.Add(.fwiFechaDesde.Value)
                            e.Parameters("@FechaHasta").Values.Add(.fwiFechaHasta.Value)
                            e.Parameters("@Ejercicio").Values.Add(DiarioContableGeneral.mstrEjercicioActual)
                            e.Parameters("@CuentaDesde").Values.Add(.fwiCuentaDesde.Value)
                            e.Parameters("@CuentaHasta").Values.Add(.fwiCuentaHasta.Value)
                            mdtReport = .DataSourceReport
                        Else
                            e.Cancel = True
                        End If
                    End With
            End Select
        Catch ex As Exception
            ' Any failure while a dialog is shown or a substitute report is set up cancels the
            ' report and shows the exception text.
            e.Cancel = True
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Only one Case runs, so at most one of these locals refers to a form. The others are
            ' still Nothing and are skipped.
            If Not frmBalance Is Nothing Then frmBalance.Dispose()
            If Not frmDiario Is Nothing Then frmDiario.Dispose()
            If Not frmExt Is Nothing Then frmExt.Dispose()
            If Not frmCuenta Is Nothing Then frmCuenta.Dispose()
            If Not frmSumas Is Nothing Then frmSumas.Dispose()
            ' Clearing the locals keeps disposed forms from being reached through them again.
            frmBalance = Nothing
            frmDiario = Nothing
            frmExt = Nothing
            frmCuenta = Nothing
            frmSumas = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The event only forwards to the overridable Config_SetReportDesignObjects, so a derived class
    ''' can change the behaviour by overriding either member.
    ''' </summary>
    Protected Overridable Sub CIDiarioContBase_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Config_SetReportDesignObjects(e)
    End Sub

    ''' <summary>
    ''' Supplies the table left by Config_SetReportDesignObjects for the five table-driven aliases.
    ''' Any other alias leaves e.DataSource as it is. If no dialog has completed yet, mdtReport may
    ''' still be Nothing or hold a previous report's table.
    ''' </summary>
    Protected Overridable Sub CIDiarioContBase_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Select Case e.Alias
            Case ClsReports.ALIAS_BALANCE_GENERAL, ClsReports.ALIAS_BALANCE_SUMAS_SALDOS, ClsReports.ALIAS_BALANCE_SUMAS_SALDOS_APERTURA, ClsReports.ALIAS_CUENTA_EXPLOTACION, ClsReports.ALIAS_EXTRACTO
                e.DataSource = mdtReport
        End Select
    End Sub

    Protected Overridable Sub CIDiarioContBase_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        Select Case e.Alias
            Case ClsReports.ALIAS_DIARIO_OFICIAL, ClsReports.ALIAS_DIARIO_OFICIAL_ANALITICO
                ' A Nothing or empty mFilter adds nothing, so the report runs with its existing
                ' filter. mFilter keeps the last journal dialog's filter until the next one
                ' overwrites it.
                If Not mFilter Is Nothing AndAlso mFilter.Count > 0 Then
                    e.Filter.Add(mFilter)
                End If

        End Select
    End Sub

End Class
End Namespace
#End Region
