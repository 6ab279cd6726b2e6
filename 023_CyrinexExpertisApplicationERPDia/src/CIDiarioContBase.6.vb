' Two overridable actions that each show a pre-print dialog, read the chosen balance type and
' options from it, and fill a Report with formulas, data sources and subreport settings before
' opening it. The layout is picked by the dialog's DataBaseAliasInforme, and that alias decides
' which formulas and subreports are set. Both actions read the current fiscal year from
' DiarioContableGeneral.mstrEjercicioActual, pass it to the dialog, and print it on the report.
' Under Option Compare Text, string comparisons with = and <> ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.ReportDesignObjects
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioContBase
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Declaraciones "

#Region " Declaraciones Hijo "
    ''' <summary>
    ''' Builds a custom balance report. It stops if the dialog is not accepted or it sets Cancelar;
    ''' in that case it shows MensajeError. The patrimony alias binds Debe directly as the main
    ''' data. Other aliases bind the balance type row as the main data and Debe into subDebe, then
    ''' add range formulas. A Select then adds labels for each alias. Errors are reported as
    ''' messages, and Finally always restores the arrow cursor.
    ''' </summary>
    Protected Overridable Sub AccionBalancePersonalizado()

        Dim objForm As FrmBalancePreImpresion

        Try

            objForm = New FrmBalancePreImpresion
            ' The dialog needs the year before ShowDialog so it can offer the options and data for
            ' that year.
            objForm.EjercicioActual = DiarioContableGeneral.mstrEjercicioActual

            ' Exit Sub inside the Try still runs Finally, so the cursor is reset and the form
            ' reference cleared.
            If objForm.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            If objForm.Cancelar Then
                ExpertisApp.GenerateMessage("Proceso cancelado." & vbCrLf & objForm.MensajeError, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Exit Sub
            End If

            ' The balance type row is fetched by primary key. It is used as the main data source
            ' only when the alias is not patrimony.
            Dim dtTipoBalance As DataTable = (New TipoBalance).SelOnPrimaryKey(objForm.TipoBalance)

            'Conseguir la tabla de impresión.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim objInforme As New Report(objForm.DataBaseAliasInforme)

            objInforme.Caption = "Balance Personalizado"

            Dim strEjercicioImpr As String = DiarioContableGeneral.mstrEjercicioActual


            objInforme.Formulas("FechaImpresion").Text = Today
            objInforme.Formulas("Titulo").Text = objForm.TituloInforme
            objInforme.Formulas("Ejercicio").Text = strEjercicioImpr

            ' The patrimony alias gets no management-centre range formulas; the same test below
            ' also skips cost centres, analytic levels, works and period.
            If objForm.DataBaseAliasInforme <> clsReports.DATABASEALIAS_TIPO_BALANCE_PATRIMONIO Then
                objInforme.Formulas("CGestionD").Text = objForm.CentroGestionDesde
                objInforme.Formulas("CGestionH").Text = objForm.CentroGestionHasta
                objInforme.Formulas("CGestionDDesc").Text = objForm.CentroGestionDesdeDesc
                objInforme.Formulas("CGestionHDesc").Text = objForm.CentroGestionHastaDesc
            End If

            objInforme.Formulas("Moneda").Text = objForm.Moneda
            
            If objForm.DataBaseAliasInforme <> clsReports.DATABASEALIAS_TIPO_BALANCE_PATRIMONIO Then

                objInforme.Formulas("CCosteD").Text = objForm.CentroCosteDesde
                objInforme.Formulas("CCosteH").Text = objForm.CentroCosteHasta
                objInforme.Formulas("CCosteDDesc").Text = objForm.CentroCosteDesdeDesc
                objInforme.Formulas("CCosteHDesc").Text = objForm.CentroCosteHastaDesc
                objInforme.Formulas("NivelAnalitica1D").Text = objForm.NivelAnalitica1D
                objInforme.Formulas("NivelAnalitica1H").Text = objForm.NivelAnalitica1H
                objInforme.Formulas("NivelAnalitica2D").Text = objForm.NivelAnalitica2D
                objInforme.Formulas("NivelAnalitica2H").Text = objForm.NivelAnalitica2H
                objInforme.Formulas("NivelAnalitica3D").Text = objForm.NivelAnalitica3D
                objInforme.Formulas("NivelAnalitica3H").Text = objForm.NivelAnalitica3H
                objInforme.Formulas("NivelAnalitica4D").Text = objForm.NivelAnalitica4D
                objInforme.Formulas("NivelAnalitica4H").Text = objForm.NivelAnalitica4H
                objInforme.Formulas("NivelAnalitica5D").Text = objForm.NivelAnalitica5D
                objInforme.Formulas("NivelAnalitica5H").Text = objForm.NivelAnalitica5H
                objInforme.Formulas("ObraDesde").Text = objForm.ObraDesde
                objInforme.Formulas("ObraHasta").Text = objForm.ObraHasta


                objInforme.Formulas("Desde").Text = objForm.Desde
                objInforme.Formulas("Hasta").Text = objForm.Hasta

                ' The main report shows the balance type row, while the computed figures in
                ' objForm.Debe feed the subDebe subreport.
                objInforme.DataSource = dtTipoBalance

                objInforme.Subreports("subDebe").DataSource = objForm.Debe
                objInforme.Subreports("subDebe").Formulas("NumDecimales").Text = objForm.Decimales
                objInforme.Subreports("subDebe").Formulas("MostrarDetalle").Text = objForm.MostrarDetalle

                ' The notes-memory formulas are set only for aliases other than by-months and
                ' two-column A. Patrimony never reaches this branch.
                If objForm.DataBaseAliasInforme <> clsReports.DATABASEALIAS_TIPO_BALANCE_POR_MESES _
               AndAlso objForm.DataBaseAliasInforme <> clsReports.DATABASEALIAS_TIPO_BALANCE_CON_2COLUMNAS_A Then
                    objInforme.Subreports("subDebe").Formulas("MostrarNotas").Text = objForm.MostrarNotasMemoria
                    objInforme.Subreports("subDebe").Formulas("PosColumnaNotas").Text = objForm.PosicionColumnaNotas
                End If

                If objForm.DataBaseAliasInforme = clsReports.DATABASEALIAS_TIPO_BALANCE_CON_2COLUMNAS_A Then

                    ' subHaber receives the same Debe table, decimals and detail flag as subDebe.
                    objInforme.Subreports("subHaber").DataSource = objForm.Debe
                    objInforme.Subreports("subHaber").Formulas("NumDecimales").Text = objForm.Decimales
                    objInforme.Subreports("subHaber").Formulas("MostrarDetalle").Text = objForm.MostrarDetalle
                End If


            Else

                ' For patrimony the computed table is the main data source, so the decimals
                ' formula goes on the main report.
                objInforme.DataSource = objForm.Debe
                objInforme.Formulas("NumDecimales").Text = objForm.Decimales

            End If

            ' Adds labels that depend on the alias. Any alias not listed gets no further formulas.
            Select Case objForm.DataBaseAliasInforme

                Case clsReports.DATABASEALIAS_TIPO_BALANCE_CON_2COLUMNAS_A

                    objInforme.Subreports("subDebe").Formulas("LabelIzquierda").Text = objForm.TituloColIzq
                    objInforme.Subreports("subHaber").Formulas("LabelDerecha").Text = objForm.TituloColDcha

                    objInforme.Subreports("subDebe").Formulas("NumColumnas").Text = objForm.NumColumnas
                    objInforme.Subreports("subHaber").Formulas("NumColumnas").Text = objForm.NumColumnas

                    If Not objForm.EtiquetasColumnas Is Nothing Then

                        ' Formula names are 1-based and the array is 0-based. With NumColumnas =
                        ' 3, EtiquetaSaldo1..3 take EtiquetasColumnas(0)..(2), so the array must
                        ' hold at least NumColumnas items. Concatenating String.Empty turns a
                        ' Nothing element into "".
                        For i As Integer = 1 To objForm.NumColumnas

                            objInforme.Subreports("subDebe").Formulas("EtiquetaSaldo" & i).Text = objForm.EtiquetasColumnas(i - 1) & String.Empty
                            objInforme.Subreports("subHaber").Formulas("EtiquetaSaldo" & i).Text = objForm.EtiquetasColumnas(i - 1) & String.Empty
                        Next i

                        ' EtiquetaDetalle1 reads index 0. Index 1 is read only when AñoAnterior is
                        ' set, so a one-item array is enough otherwise.
                        If objForm.MostrarDetalle AndAlso Not objForm.EtiquetasDetalle Is Nothing Then
                            objInforme.Subreports("subDebe").Formulas("EtiquetaDetalle1").Text = objForm.EtiquetasDetalle(0)
                            objInforme.Subreports("subHaber").Formulas("EtiquetaDetalle1").Text = objForm.EtiquetasDetalle(0)

                            If objForm.AñoAnterior Then
                                objInforme.Subreports("subDebe").Formulas("EtiquetaDetalle2").Text = objForm.EtiquetasDetalle(1)
                                objInforme.Subreports("subHaber").Formulas("EtiquetaDetalle2").Text = objForm.EtiquetasDetalle(1)
                            End If

                        End If


                    End If

                Case clsReports.DATABASEALIAS_TIPO_BALANCE_CON_NCOLUMNAS_A


                    objInforme.Formulas("LabelDerecha").Text = objForm.TituloColDcha
                    ' A missing or empty Haber table hides the right-hand block, and
                    ' LabelIzquierda is then left unset.
                    If objForm.Haber Is Nothing OrElse objForm.Haber.Rows.Count = 0 Then
                        objInforme.Formulas("MostrarHaber").Text = False
                    Else

                        objInforme.Formulas("LabelIzquierda").Text = objForm.TituloColIzq
                        objInforme.Formulas("MostrarHaber").Text = True
                    End If

                    ' In this layout the column-count formula is named NColumnas, not NumColumnas
                    ' as in the two-column case.
                    objInforme.Subreports("subDebe").Formulas("NColumnas").Text = objForm.NumColumnas

                    If Not objForm.EtiquetasColumnas Is Nothing Then

                        For i As Integer = 1 To objForm.NumColumnas

                            objInforme.Subreports("subDebe").Formulas("EtiquetaSaldo" & i).Text = objForm.EtiquetasColumnas(i - 1) & String.Empty
                        Next i

                        If objForm.MostrarDetalle AndAlso Not objForm.EtiquetasDetalle Is Nothing Then
                            objInforme.Subreports("subDebe").Formulas("EtiquetaDetalle1").Text = objForm.EtiquetasDetalle(0)

                            If objForm.AñoAnterior Then
                                objInforme.Subreports("subDebe").Formulas("EtiquetaDetalle2").Text = objForm.EtiquetasDetalle(1)
                            End If

                        End If


                    End If


                Case clsReports.DATABASEALIAS_TIPO_BALANCE_POR_MESES

                    objInforme.Formulas("LabelDerecha").Text = objForm.TituloColDcha
                    objInforme.Formulas("LabelIzquierda").Text = objForm.TituloColIzq

                    'Obtener las columnas de las cabeceras del informe.
                    Dim objFilter As New Filter
                    ' Closing months of the current year are read from Cierre, ordered by
                    ' IDMesCierre, to title the monthly columns.
                    objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, DiarioContableGeneral.mstrEjercicioActual))
                    Dim dtCabeceras As DataTable = New Cierre().Filter(objFilter, "IDMesCierre")
                    If dtCabeceras.Rows.Count > 0 Then

                        For Each drCabecera As DataRow In dtCabeceras.Rows
                            ' Only IDMesCierre values from 0 to 12 map to a formula. For example,
                            ' row 3 sets Mes3 to its DescMesCierre, and any other value is
                            ' skipped.
                            If drCabecera("IDMesCierre") >= 0 AndAlso drCabecera("IDMesCierre") <= 12 Then
                                objInforme.Subreports("subDebe").Formulas("Mes" & drCabecera("IDMesCierre")).Text = drCabecera("DescMesCierre")
                            End If
                        Next

                    End If


                Case clsReports.DATABASEALIAS_TIPO_BALANCE_PATRIMONIO

                    'Obtener las cuentas de patrimonio para imprimirlas como cabecera del informe.
                    Dim dtCabeceras As DataTable = New CuentasPatrimonio().Filter

                    ' intDBId starts at 0 and is incremented before use, so the first account goes
                    ' to CtaPatrim1, the second to CtaPatrim2, and so on in the order Filter
                    ' returns them.
                    Dim intDBId As Integer
                    For Each drCabecera As DataRow In dtCabeceras.Rows
                        intDBId += 1
                        objInforme.Formulas("CtaPatrim" & intDBId).Text = drCabecera("DescCuentaPatrimonio")
                    Next
            End Select

            ' Preview opens the report as built. Otherwise the export destination is set to
            ' Printer before the same OpenReport call.
            If objForm.VistaPrevia Then
                ExpertisApp.OpenReport(objInforme)
            Else
                objInforme.ExportOptions.ExportType = ReportExportDestinationType.Printer
                ExpertisApp.OpenReport(objInforme)
            End If

        Catch ex As Exception
            ' Any failure while building the report, including a missing formula or subreport
            ' name, ends here as a plain message.
            ExpertisApp.GenerateMessage(ex.Message)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Arrow
            objForm = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Builds the analytic balance from FrmBalancePreImpresionAnalitico. It always uses the subDebe
    ''' layout, with the balance type row as main data. Unlike AccionBalancePersonalizado it has no
    ''' Try block. It shows a cancel message without MensajeError, and it does not reset the wait
    ''' cursor it sets.
    ''' </summary>
    Protected Overridable Sub AccionAnaliticaCentroGestion()

        Dim objForm As FrmBalancePreImpresionAnalitico = New FrmBalancePreImpresionAnalitico


        objForm.EjercicioActual = DiarioContableGeneral.mstrEjercicioActual

        ' Closing the dialog without OK ends silently; only Cancelar produces the cancel message
        ' below.
        If objForm.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If Not objForm.Cancelar Then

            Dim dtTipoBalance As DataTable = (New TipoBalance).SelOnPrimaryKey(objForm.TipoBalance)

            'Conseguir la tabla de impresión.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim objInforme As New Report(objForm.DataBaseAliasInforme)

            objInforme.Caption = "Balance Personalizado"

            objInforme.DataSource = dtTipoBalance

            objInforme.Formulas("FechaImpresion").Text = Today
            objInforme.Formulas("Titulo").Text = objForm.TituloInforme
            objInforme.Formulas("Ejercicio").Text = DiarioContableGeneral.mstrEjercicioActual

            ' This layout names its formulas CGestion, PeriodoD and PeriodoH, where the custom
            ' balance uses CGestionD, Desde and Hasta.
            objInforme.Formulas("CGestion").Text = objForm.CentroGestionDesde
            objInforme.Formulas("CGestionH").Text = objForm.CentroGestionHasta
            objInforme.Formulas("ObraDesde").Text = objForm.ObraDesde
            objInforme.Formulas("ObraHasta").Text = objForm.ObraHasta

            objInforme.Formulas("PeriodoD").Text = objForm.Desde
            objInforme.Formulas("PeriodoH").Text = objForm.Hasta
            objInforme.Formulas("Moneda").Text = objForm.Moneda

            objInforme.Subreports("subDebe").DataSource = objForm.Debe
            objInforme.Subreports("subDebe").Formulas("NumDecimales").Text = objForm.Decimales
            objInforme.Subreports("subDebe").Formulas("NColumnas").Text = objForm.NumColumnas
            objInforme.Subreports("subDebe").Formulas("MostrarDetalle").Text = objForm.MostrarDetalle

            ' Uses the same 1-based to 0-based mapping as above, so EtiquetasColumnas must hold
            ' NumColumnas items.
            If Not objForm.EtiquetasColumnas Is Nothing Then

                For i As Integer = 1 To objForm.NumColumnas

                    objInforme.Subreports("subDebe").Formulas("EtiquetaSaldo" & i).Text = objForm.EtiquetasColumnas(i - 1) & String.Empty
                Next i


                If objForm.MostrarDetalle AndAlso Not objForm.EtiquetasDetalle Is Nothing Then
                    objInforme.Subreports("subDebe").Formulas("EtiquetaDetalle1").Text = objForm.EtiquetasDetalle(0)

                    If objForm.AñoAnterior Then
                        objInforme.Subreports("subDebe").Formulas("EtiquetaDetalle2").Text = objForm.EtiquetasDetalle(1)
                    End If
                End If


            End If

            ' The report always opens with its default export settings; there is no preview or
            ' printer choice here.
            ExpertisApp.OpenReport(objInforme)

        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If
    End Sub

#End Region

#End Region

End Class
End Namespace
