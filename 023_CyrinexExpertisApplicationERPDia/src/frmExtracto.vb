' Collects the date range, account range and printing options for an account extract report, then
' fetches the report data and closes. The caller sets EjercicioActual, DigitosAuxiliar and
' DiarioAnalitico before showing the form, because Load reads them. Load sets the defaults and,
' when multiple accounting is on, finds the linked exercise. The validation handlers keep the date
' and account ranges in order. On print, the options go into a hashtable passed to
' clsReports.RecuperarInformacionReport, and the form closes with OK so the caller can read
' DataSourceReport, FormulasReport and GenerarExcel. Option Compare Text makes every string
' comparison here, including the account range check, ignore case.
Option Compare Text

Imports System.ComponentModel

Imports Cyrinex.Expertis.Engine
Imports cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.ReportDesignObjects

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
	Public Class frmExtracto
		Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "FRMEXTRACTO - Declaraciones"
	    ''' <summary>
	    ''' Copied from chkGenerarExcel only after a print succeeds, so it stays False if the form
	    ''' is cancelled or the fetch throws.
	    ''' </summary>
	    Private mblnGenerarExcel As Boolean

		''' <summary>
		''' Maximum length for both account fields. Load applies it only when it is nonzero;
		''' otherwise the designer's MaxLength is kept.
		''' </summary>
		Protected mintDigitosAuxiliar As Integer
		''' <summary>
		''' Exercise the account lookups are filtered by. It is also passed to the report and to
		''' PuntoPorCero.
		''' </summary>
		Protected mstrEjercicioActual As String
		''' <summary>
		''' Exercise linked to the current one, set in Load. It stays unset when multiple accounting
		''' is off or no linked exercise is found.
		''' </summary>
		Protected mstrEjercicioNIIFTrib As String

		''' <summary>
		''' Filled by RecuperarInformacionReport on print. When the linked-exercise box is checked,
		''' it is then given an extra SaldoNIIF column.
		''' </summary>
		Protected mdtReport As DataTable
		Protected mobjcFormulasReport As Formulas

		Protected mblnDiarioAnalitico As Boolean
#End Region

#Region "FRMEXTRACTO - Propiedades"
		Public ReadOnly Property GenerarExcel() As Boolean
            Get
                Return mblnGenerarExcel
            End Get
        End Property

        Public WriteOnly Property DigitosAuxiliar() As Integer
            Set(ByVal Value As Integer)
                mintDigitosAuxiliar = Value
            End Set
        End Property

        Public WriteOnly Property EjercicioActual() As String
            Set(ByVal Value As String)
                mstrEjercicioActual = Value
            End Set
        End Property

        Public ReadOnly Property EjercicioNIIFTrib() As String
            Get
                Return mstrEjercicioNIIFTrib
            End Get
        End Property

        ''' <summary>
        ''' Only reflects the checkbox, which Load makes visible just under multiple accounting.
        ''' </summary>
        Public ReadOnly Property EjercicioTributario() As Boolean
            Get
                Return ChkEjercicioNIIF.Checked
            End Get
        End Property

        Public ReadOnly Property DataSourceReport() As DataTable
            Get
                Return mdtReport
            End Get
        End Property

        Public Property FormulasReport() As Formulas
            Get
                Return mobjcFormulasReport
            End Get
            Set(ByVal Value As Formulas)
                mobjcFormulasReport = Value
            End Set
        End Property

        Public WriteOnly Property DiarioAnalitico() As Boolean
            Set(ByVal Value As Boolean)
                mblnDiarioAnalitico = Value
            End Set
        End Property
#End Region


#Region "FRMEXTRACTO - Métodos generados por el Diseñador"

        Protected Overridable Sub fwiCuentaHasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles fwiCuentaHasta.SetPredefinedFilter
            FiltroCuentas(e.Filter)
        End Sub

        Protected Overridable Sub fwiCuentaDesde_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles fwiCuentaDesde.SetPredefinedFilter
            FiltroCuentas(e.Filter)
        End Sub

        ''' <summary>
        ''' Both account lookups add this condition to the filter the search event hands in, so only
        ''' accounts of the current exercise are offered.
        ''' </summary>
        Protected Overridable Sub FiltroCuentas(ByRef objFilter As Filter)
            objFilter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrEjercicioActual))
        End Sub

        Protected Overridable Sub fwiFechaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiFechaHasta.Validating
            ' Both date fields run the same check, so the order is enforced whichever field is
            ' edited last. Cancel keeps focus in the field until the range is fixed.
            e.Cancel = Not ValidarFechas(Nz(fwiFechaDesde.Value, String.Empty), Nz(fwiFechaHasta.Value, String.Empty))
        End Sub

        Protected Overridable Sub fwiFechaDesde_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiFechaDesde.Validating
            e.Cancel = Not ValidarFechas(Nz(fwiFechaDesde.Value, String.Empty), Nz(fwiFechaHasta.Value, String.Empty))
        End Sub

        Protected Overridable Function ValidarFechas(ByVal strFechaDesde As String, ByVal strFechaHasta As String) As Boolean
            Dim blnResultado As Boolean = True

            If Length(strFechaDesde) > 0 AndAlso Length(strFechaHasta) > 0 Then
                ' Compared as dates, not as text. Desde 10/03 against Hasta 05/03 fails and shows
                ' the warning.
                If CDate(strFechaDesde) > CDate(strFechaHasta) Then
                    blnResultado = False
                    ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            Return blnResultado
        End Function

        Protected Overridable Sub fwiFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFechaDesde.Validated
			' An empty Hasta holds DBNull. Filling in Desde then copies it across, giving a
			' one-day range until Hasta is changed.
			If Length(fwiFechaDesde.Value) > 0 AndAlso IsDBNull(fwiFechaHasta.Value) Then
				fwiFechaHasta.Value = fwiFechaDesde.Value
			End If
        End Sub

        Protected Overridable Sub fwiCuentaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCuentaDesde.Validated
            ' The text is replaced with what PuntoPorCero returns for this field's MaxLength and
            ' exercise, before it is copied to Hasta.
            fwiCuentaDesde.Text = CommonMembers.PuntoPorCero(fwiCuentaDesde.Text, fwiCuentaDesde.MaxLength, mstrEjercicioActual)
            If Len(fwiCuentaDesde.Text) > 0 Then
                ' This overwrites any Hasta entered earlier, so the range becomes a single account
                ' until Hasta is changed.
                fwiCuentaHasta.Text = fwiCuentaDesde.Text
            End If
        End Sub

        Protected Overridable Sub fwiCuentaHasta_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiCuentaHasta.Validating
            ' Validating runs before Validated. The Hasta text checked here has not yet been
            ' passed through PuntoPorCero, while Desde already has.
            e.Cancel = Not ValidarCuentas(fwiCuentaDesde.Text, fwiCuentaHasta.Text)
        End Sub

		Protected Overridable Function ValidarCuentas(ByVal strCuentaDesde As String, ByVal strCuentaHasta As String) As Boolean
			Dim blnResultado As Boolean = True

			If Length(strCuentaDesde) > 0 AndAlso Length(strCuentaHasta) > 0 Then
                ' A string comparison, not a numeric one. "4300" against "43" counts as greater,
                ' because "43" is a prefix of it.
                If strCuentaDesde > strCuentaHasta Then
                    blnResultado = False
                    ExpertisApp.GenerateMessage("La Cuenta Desde debe ser menor que la Cuenta Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            Return blnResultado
        End Function

        Protected Overridable Sub fwiCuentaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCuentaHasta.Validated
            ' Hasta is normalised the same way as Desde, but only after its range check has
            ' passed.
            fwiCuentaHasta.Text = CommonMembers.PuntoPorCero(fwiCuentaHasta.Text, fwiCuentaHasta.MaxLength, mstrEjercicioActual)
        End Sub

        Protected Overridable Sub frmExtracto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Dim dtEjercicio, dtEjerNIITrib As DataTable
            Dim objParam As Parametro
            Dim objFilter As Filter

            If Not DesignMode Then
                ' Default options: order by entry, currency A, one account per page, and no zero
                ' balances.
                fwiOrdenarAsiento.Checked = True
                fwiMonedaA.Checked = True

                mblnCancelar = False

                fwiCuentaPagina.Checked = True
                fwiSaldoCero.Checked = False

                ' In analytic journal mode, ordering by document is not offered.
                If mblnDiarioAnalitico Then
                    fwiOrdenarDocumento.Enabled = False
                End If

                objParam = New Parametro

                If objParam.ContabilidadMultiple Then
                    ChkEjercicioNIIF.Visible = True

                    dtEjercicio = (New EjercicioContable).SelOnPrimaryKey(mstrEjercicioActual)
                    If dtEjercicio.Rows.Count > 0 Then
                        ' The current exercise points to a tax exercise, so that tax exercise
                        ' becomes the linked one.
                        If Length(dtEjercicio.Rows(0).Item("IDEjercicioTributario")) > 0 Then
                            'Entorno NIIF - Entorno Tributario
                            ChkEjercicioNIIF.Text = "Con Ejercicio Tributario"
                            mstrEjercicioNIIFTrib = dtEjercicio.Rows(0).Item("IDEjercicioTributario")
                        ElseIf CBool(dtEjercicio.Rows(0).Item("EjercicioTributario")) Then
                            'Entorno Tributario - Entorno NIIF
                            ChkEjercicioNIIF.Text = "Con Ejercicio NIIF"

                            objFilter = New Filter
                            objFilter.Add("IDEjercicioTributario", FilterOperator.Equal, mstrEjercicioActual)
                            objFilter.Add("EjercicioCerrado", FilterOperator.Equal, False)

                            dtEjerNIITrib = New EjercicioContable().Filter(objFilter, Nothing, Nothing)
                            If dtEjerNIITrib.Rows.Count > 0 Then
                                ' If several open exercises point to it, the first row returned is
                                ' used. If none do, no linked exercise is set.
                                mstrEjercicioNIIFTrib = dtEjerNIITrib.Rows(0).Item("IDEjercicio")
                            End If
                        End If
                    End If
                Else
                    ChkEjercicioNIIF.Visible = False
                End If

                ' Zero means the caller gave no digit count.
                If mintDigitosAuxiliar <> 0 Then
                    fwiCuentaDesde.MaxLength = mintDigitosAuxiliar
                    fwiCuentaHasta.MaxLength = mintDigitosAuxiliar
                End If
            End If
        End Sub

		Protected Overridable Sub cmbImprimir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbImprimir.Click
			Dim hstrPrm As Hashtable
			Dim objReports As clsReports
			Dim objFilterExts As Filter
			Dim drwAux, drSaldos() As DataRow
			Dim i As Integer

			Try
                ' Both dates are required here, because the validators only compare them when both
                ' are filled. Exit Sub still runs the Finally block, which resets the cursor.
                If Length(fwiFechaDesde.Value) = 0 OrElse Length(fwiFechaHasta.Value) = 0 Then
                    ExpertisApp.GenerateMessage("La Fecha Desde y la Fecha Hasta son obligatorias", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                'Recupero la información
				hstrPrm = New Hashtable
                hstrPrm.Item("EjercicioActual") = mstrEjercicioActual
                hstrPrm.Item("EjercicioNIIFTrib") = mstrEjercicioNIIFTrib
                hstrPrm.Item("ConEjercicioNIIFTrib") = ChkEjercicioNIIF.Checked
                hstrPrm.Item("FechaDesde") = fwiFechaDesde.Value
                hstrPrm.Item("FechaHasta") = fwiFechaHasta.Value
                hstrPrm.Item("CuentaDesde") = fwiCuentaDesde.Text
                hstrPrm.Item("CuentaHasta") = fwiCuentaHasta.Text
                hstrPrm.Item("OrdenarAsientoChecked") = fwiOrdenarAsiento.Checked
                hstrPrm.Item("SaldoCeroChecked") = fwiSaldoCero.Checked
                hstrPrm.Item("OmitirAsientosNoOficialesChecked") = fwiOmitirNoOficial.Checked
                hstrPrm.Item("CuentaPaginaChecked") = fwiCuentaPagina.Checked
                ' The two currency options map to the codes "A" and "B".
                If fwiMonedaA.Checked Then
                    hstrPrm.Item("Moneda") = "A"
                Else
                    hstrPrm.Item("Moneda") = "B"
                End If
                hstrPrm.Item("Formulas") = mobjcFormulasReport

                objReports = New clsReports

                Cursor = Cursors.WaitCursor
                ' Fills mdtReport and the formulas by reference, choosing the report by the alias
                ' typed in FwiAliasInforme.
                objReports.RecuperarInformacionReport(FwiAliasInforme.Text, mdtReport, objFilterExts, mobjcFormulasReport, hstrPrm)

                If ChkEjercicioNIIF.Checked Then
                    mdtReport.Columns.Add("SaldoNIIF", GetType(Double))
                    drSaldos = mdtReport.Select(String.Empty, "FechaApunte, NAsiento")
                    For i = 0 To drSaldos.Length - 1
                        drwAux = drSaldos(i)
                        ' Rows from the linked exercise have their balance moved into SaldoNIIF
                        ' and Saldo set to 0. For example, a linked-exercise row with Saldo 150
                        ' ends as Saldo 0 and SaldoNIIF 150, so Saldo keeps only current-exercise
                        ' amounts.
                        If drwAux("IDEjercicio") = hstrPrm.Item("EjercicioNIIFTrib") Then
                            drwAux("SaldoNIIF") = drwAux("Saldo")
                            drwAux("Saldo") = 0
                        End If
                    Next
                End If

                mblnGenerarExcel = chkGenerarExcel.Checked

                Cursor = Cursors.Default

                ' Setting DialogResult closes the modal form. The caller should read the report
                ' data only when the result is OK.
                DialogResult = DialogResult.OK

            Catch ex As Exception
                ' Any failure in the fetch is shown as a message, and the form stays open with
                ' DialogResult unchanged.
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                Cursor = Cursors.Default

            End Try
        End Sub

        Protected Overridable Sub cmbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
            ' Closes without fetching, so mdtReport and GenerarExcel keep whatever they held
            ' before.
            DialogResult = DialogResult.Cancel
        End Sub
#End Region

    End Class
End Namespace
