' Drives a form that closes a VAT period. It reads from Parametro whether accounting and multiple
' accounting are enabled, and shows or hides the ledger-balance, offsetting and tax-book controls
' to match. It then recalculates the VAT figures whenever the fiscal year, the new declaration
' date or the single-year check changes. CalcularIVAS sends the year, the linked tax year and the
' cut-off date to a business task and copies the returned supported, charged and difference
' amounts into the numeric boxes, then reads the balance of the debtor account to propose an
' amount to offset. The flags mblnContabilidad and mblnContabilidadMultiple, and the year
' mIDEjercicioTributario, are shared state, so LoadERPData must run before the visibility and
' calculation methods. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable
Imports Cyrinex.Expertis.Business.Financiero
Imports System.Windows.Forms

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class CierreIva
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Skipped in the designer. The order is required: LoadERPData must fill the two flags before
    ''' SettingForSAAS and SettingFormContabilidadMultiple read them, otherwise both would see the
    ''' default False and hide every ledger control.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            Me.RetrieveData(DataProviderActions.SelectWrite)

            LoadERPData()
            SettingForSAAS()
            SettingFormContabilidadMultiple()

            LoadToolbarActions()

            chkListadoIVAResumen.Enabled = False
        End If
    End Sub

    Private Sub LoadToolbarActions()
    End Sub

    ''' <summary>
    ''' Every control that shows ledger balances, balance differences, the offsetting frame or the
    ''' entry frame follows mblnContabilidad. Without accounting, only the invoice-based VAT totals
    ''' stay on screen.
    ''' </summary>
    Private Sub SettingForSAAS()
        lblcboIDEjercicio.Visible = mblnContabilidad
        Me.cboIDEjercicio.Visible = mblnContabilidad
        Me.lblccboIDEjercicio.Visible = mblnContabilidad
        lblSaldos.Visible = mblnContabilidad
        lblDiferencia.Visible = mblnContabilidad
        Me.chkSoloEjercicioIndicado.Visible = mblnContabilidad
        Me.nbxSaldoDeudor.Visible = mblnContabilidad
        Me.nbxSaldoRepercutido.Visible = mblnContabilidad
        Me.nbxSaldoSoportado.Visible = mblnContabilidad
        Me.nbxDiferenciaSaldo.Visible = mblnContabilidad
        Me.nbxDiferenciaSoportado.Visible = mblnContabilidad
        Me.nbxDiferenciaRepercutido.Visible = mblnContabilidad
        Me.FraCompensacion.Visible = mblnContabilidad
        Me.FraAsiento.Visible = mblnContabilidad
    End Sub

    ''' <summary>
    ''' The tax-book frames and the tax-year label appear only with multiple accounting, and the
    ''' NIIF frames are then titled "NIIF" to tell them apart.
    ''' </summary>
    Private Sub SettingFormContabilidadMultiple()
        FraDatosTributarios.Visible = mblnContabilidadMultiple
        FraCompenTributario.Visible = mblnContabilidadMultiple
        lblEjercicioTributario.Visible = mblnContabilidadMultiple
        If mblnContabilidadMultiple Then
            FraDatosNIIF.Text = ExpertisApp.Traslate("NIIF")
            FraCompenNIIF.Text = ExpertisApp.Traslate("NIIF")
        Else
            ' With a single book the tax frame is hidden, and the NIIF frame grows by 40% to take
            ' up the space, for example a width of 300 becomes 420.
            FraDatosNIIF.Width *= 1.4
        End If

        ' These tax-book balance boxes follow the accounting flag rather than the
        ' multiple-accounting flag.
        Me.lblDiferenciaTribut.Visible = mblnContabilidad
        Me.nbxSaldoDeudorTribut.Visible = mblnContabilidad
        Me.nbxSaldoRepercutidoTribut.Visible = mblnContabilidad
        Me.nbxSaldoSoportadoTribut.Visible = mblnContabilidad
        Me.nbxDiferenciaSaldoTribut.Visible = mblnContabilidad
        Me.nbxDiferenciaSoportadoTribut.Visible = mblnContabilidad
        Me.nbxDiferenciaRepercutidoTribut.Visible = mblnContabilidad

    End Sub

    ''' <summary>
    ''' The multiple-accounting setting is read only when accounting is on. Otherwise the field
    ''' keeps its prior value, which is False for a freshly created form.
    ''' </summary>
    Private Sub LoadERPData()
        Dim objParametro As New Parametro
        mblnContabilidad = objParametro.Contabilidad
        If mblnContabilidad Then
            mblnContabilidadMultiple = objParametro.ContabilidadMultiple
        End If
    End Sub

    ''' <summary>
    ''' On activation, each held record is released when its Guid is set and the release flag is on.
    ''' The flag is then cleared, so one raise of the flag causes at most one release. Closing below
    ''' repeats the same step.
    ''' </summary>
    Private Sub CierreIva_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If mobjGuid <> System.Guid.Empty AndAlso mblnDesmarcarRegistros Then CommonMembers.DesmarcarRegistro(mobjGuid)
        If mobjGuidCompra <> System.Guid.Empty AndAlso mblnDesmarcarRegistros Then CommonMembers.DesmarcarRegistro(mobjGuidCompra)
        mblnDesmarcarRegistros = False
    End Sub

    Private Sub CierreIva_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If mobjGuid <> System.Guid.Empty AndAlso mblnDesmarcarRegistros Then CommonMembers.DesmarcarRegistro(mobjGuid)
        If mobjGuidCompra <> System.Guid.Empty AndAlso mblnDesmarcarRegistros Then CommonMembers.DesmarcarRegistro(mobjGuidCompra)
        mblnDesmarcarRegistros = False
    End Sub

    Private Sub chkSoloEjercicioIndicado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSoloEjercicioIndicado.CheckedChanged
        CalcularIVAS()
    End Sub

    ''' <summary>
    ''' Both linked years are cleared first, so values from a previously selected year never reach
    ''' CalcularIVAS. An empty year leaves the rest of the form untouched.
    ''' </summary>
    Private Sub cboIDEjercicio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboIDEjercicio.Validated

        mIDEjercicioTributario = String.Empty
        mIDEjercicioNIIF = String.Empty

        If Length(cboIDEjercicio.Value) = 0 Then
            'do nothing
        Else
            Dim objDataCierreIva As New EjercicioContable()
            Dim dtDatos As DataTable = objDataCierreIva.SelOnPrimaryKey(cboIDEjercicio.Value)
            If Not IsNothing(dtDatos) AndAlso dtDatos.Rows.Count > 0 Then

                ' With accounting, the last-declaration fields come from the fiscal-year row.
                ' Without it, RecuperarUltimaDeclaracion fills them instead.
                Me.txtUltimoNDIVA.Text = Nz(dtDatos.Rows(0).Item("UltimoNDeclaracion"), String.Empty)
                Me.txtUltimoADIVA.Text = Nz(dtDatos.Rows(0).Item("UltimoAñoDeclaracion"), String.Empty)
                Me.txtUltimoFDIVA.Text = Nz(dtDatos.Rows(0).Item("UltimaFechaDeclaracion"), String.Empty)

                If mblnContabilidadMultiple Then
                    ' Concatenating String.Empty turns a DBNull tax year into "", which the Length
                    ' check below treats as "no tax year".
                    mIDEjercicioTributario = dtDatos.Rows(0).Item("IDEjercicioTributario") & String.Empty
                    ' When the selected year is itself a tax year, the NIIF year whose
                    ' IDEjercicioTributario points back to it is looked up. Only the first
                    ' matching row is kept.
                    If Nz(dtDatos.Rows(0).Item("EjercicioTributario"), False) Then
                        Dim dtEjerciciosNIIF As DataTable = objDataCierreIva.Filter(New StringFilterItem("IDEjercicioTributario", cboIDEjercicio.Value))
                        If dtEjerciciosNIIF.Rows.Count > 0 Then
                            mIDEjercicioNIIF = dtEjerciciosNIIF.Rows(0)("IDEjercicio")

                        End If
                    End If

                End If


            Else
                Me.txtUltimoNDIVA.Text = String.Empty
                Me.txtUltimoADIVA.Text = String.Empty
                Me.txtUltimoFDIVA.Text = String.Empty
            End If
            ' The tax-year label is shown only when the selected year links to a tax year, for
            ' example "Ejercicio Tributario: 2T".
            lblEjercicioTributario.Visible = False
            If Length(mIDEjercicioTributario) > 0 Then
                lblEjercicioTributario.Visible = True
                lblEjercicioTributario.Text = ExpertisApp.Traslate("Ejercicio Tributario: ") & mIDEjercicioTributario

            End If
            ' Setting Checked to True raises CheckedChanged only if the box was unchecked, which
            ' triggers a second CalcularIVAS with the single-year option applied. If the box was
            ' already checked, the call above is the only recalculation.
            CalcularIVAS()
            Me.PropuestaNumeroRenumerar()
            Me.chkSoloEjercicioIndicado.Text = "Sólo Ejercicio " & cboIDEjercicio.Value
            Me.chkSoloEjercicioIndicado.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The totals are recalculated first. Then, only when there is no accounting, the last
    ''' declaration on or before the new date is looked up.
    ''' </summary>
    Private Sub cbxNuevoFDIVA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxNuevoFDIVA.Validated
        CalcularIVAS()
        RecuperarUltimaDeclaracion()
    End Sub

    ''' <summary>
    ''' Picks the most recent declaration dated on or before the new date that has both a number and
    ''' a year. TOP 1 with the descending date order returns a single row. If nothing matches, the
    ''' three text boxes keep their previous contents.
    ''' </summary>
    Private Sub RecuperarUltimaDeclaracion()
        If Not mblnContabilidad AndAlso Length(cbxNuevoFDIVA.Value) > 0 Then
            Dim fltDec As New Filter
            fltDec.Add(New DateFilterItem("FechaParaDeclaracion", FilterOperator.LessThanOrEqual, cbxNuevoFDIVA.Value))
            fltDec.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            fltDec.Add(New IsNullFilterItem("AñoDeclaracionIVA", False))
            Dim dtDec As DataTable = New DataEngine().Filter("vNegDeclaracionSinConta", fltDec, "TOP 1 NDeclaracionIVA,AñoDeclaracionIVA,FechaParaDeclaracion", "FechaParaDeclaracion DESC", False, False)
            If Not dtDec Is Nothing AndAlso dtDec.Rows.Count > 0 Then
                Me.txtUltimoNDIVA.Text = Nz(dtDec.Rows(0).Item("NDeclaracionIVA"), String.Empty)
                Me.txtUltimoADIVA.Text = Nz(dtDec.Rows(0).Item("AñoDeclaracionIVA"), String.Empty)
                Me.txtUltimoFDIVA.Text = Nz(dtDec.Rows(0).Item("FechaParaDeclaracion"), String.Empty)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs only when a date is entered and, with accounting, a year is also selected. Otherwise
    ''' every total is zeroed through InicializarValores.
    ''' </summary>
    Private Sub CalcularIVAS()
        Dim strIDEjercicio As String = cboIDEjercicio.Value
        If (mblnContabilidad AndAlso Length(strIDEjercicio) > 0 AndAlso Length(cbxNuevoFDIVA.Text) > 0) _
            OrElse (Not mblnContabilidad AndAlso Length(cbxNuevoFDIVA.Text) > 0) Then

            Dim objDatos As New EjercicioContable.DataCierreIVA
            If mblnContabilidad Then
                objDatos.IDEjercicio = strIDEjercicio
                objDatos.SoloEjercicioIndicado = Me.chkSoloEjercicioIndicado.Checked
                If mblnContabilidadMultiple Then objDatos.IDEjercicioTributario = mIDEjercicioTributario
            End If
            ' CDate converts the date box text. Text that is not a valid date raises an exception
            ' here.
            objDatos.FechaHastaIVA = CDate(cbxNuevoFDIVA.Text)
            ' The business task computes the invoice VAT totals and, with accounting, the ledger
            ' balances and their differences from those totals, all up to FechaHastaIVA.
            Dim objResult As CierreIVAInfo = ExpertisApp.ExecuteTask(Of EjercicioContable.DataCierreIVA, CierreIVAInfo)(AddressOf EjercicioContable.CierreIVA_CalcularIVASaldoDiferencia, objDatos)

            If Not IsNothing(objResult) Then
                nbxIvaSoportado.Value = objResult.IvaSoportado
                nbxIvaRepercutido.Value = objResult.IvaRepercutido
                nbxDiferenciaIva.Value = objResult.DiferenciaIVA

                ' The tax-book VAT boxes receive the same invoice totals as the main book. Only
                ' the balances and differences have separate tax-book values.
                If mblnContabilidadMultiple Then
                    nbxIvaSoportadoTribut.Value = objResult.IvaSoportado
                    nbxIvaRepercutidoTribut.Value = objResult.IvaRepercutido
                    nbxDiferenciaIvaTribut.Value = objResult.DiferenciaIVA
                End If


                If mblnContabilidad Then
                    nbxSaldoSoportado.Value = objResult.SaldoSoportado
                    nbxSaldoRepercutido.Value = objResult.SaldoRepercutido
                    nbxDiferenciaSaldo.Value = objResult.DiferenciaSaldo

                    nbxDiferenciaSoportado.Value = objResult.DiferenciaSoportado
                    nbxDiferenciaRepercutido.Value = objResult.DiferenciaRepercutido

                    If mblnContabilidadMultiple Then
                        nbxSaldoSoportadoTribut.Value = objResult.SaldoSoportadoTributario
                        nbxSaldoRepercutidoTribut.Value = objResult.SaldoRepercutidoTributario
                        nbxDiferenciaSaldoTribut.Value = objResult.DiferenciaSaldoTributario

                        nbxDiferenciaSoportadoTribut.Value = objResult.DiferenciaSoportadoTributario
                        nbxDiferenciaRepercutidoTribut.Value = objResult.DiferenciaRepercutidoTributario
                    End If

                End If
            Else
                ' A Nothing result zeroes the totals, but the debtor-balance step below still runs
                ' and compares against those zeros.
                InicializarValores()
            End If

            ' The offset and debtor boxes start at zero, so a missing account or an empty balance
            ' result leaves them at zero.
            If mblnContabilidad Then
                nbxSaldoDeudor.Value = 0
                nbxImpCompensar.Value = 0
                Me.nbxSaldoDeudorTribut.Value = 0
                Me.nbxImpCompensarTribut.Value = 0
                Dim strIDCContable As String = (New Parametro).CContableDeudoraEnLiquidacionIVA()
                Dim mvarSaldo As Double
                If Length(strIDCContable) > 0 Then

                    Dim fltSaldo As New Filter
                    fltSaldo.Add(New StringFilterItem("IDCContable", strIDCContable))
                    Dim objDatosSaldo As New DiarioContable.DataCuentaSaldo(strIDEjercicio, fltSaldo, CDate(cbxNuevoFDIVA.Text))

                    Dim dtSaldo As DataTable = ExpertisApp.ExecuteTask(Of DiarioContable.DataCuentaSaldo, DataTable)(AddressOf DiarioContable.CuentaSaldo, objDatosSaldo)

                    If Not IsNothing(dtSaldo) AndAlso dtSaldo.Rows.Count > 0 Then
                        ' A missing row or a null SaldoA leaves the balance at 0.
                        mvarSaldo = Nz(dtSaldo.Rows(0).Item("SaldoA"), 0)
                    End If
                    nbxSaldoDeudor.Value = mvarSaldo
                    ' The offset applies only when more VAT is supported than charged, and it is
                    ' capped by the debtor balance. For example, with a difference of -500 and a
                    ' balance of 800, 500 is offered; with a balance of 300, 300 is offered. With
                    ' a balance of exactly 500, the else branch also gives 500. A difference of
                    ' zero or more gives 0 and locks the box.
                    If nbxDiferenciaIva.Value < 0 Then
                        If mvarSaldo > -nbxDiferenciaIva.Value Then
                            nbxImpCompensar.Value = -nbxDiferenciaIva.Value
                        Else
                            nbxImpCompensar.Value = mvarSaldo
                        End If
                        nbxImpCompensar.Enabled = True
                    Else
                        nbxImpCompensar.Value = 0
                        nbxImpCompensar.Enabled = False
                    End If

                    Me.nbxSaldoDeudorTribut.Value = 0
                    Me.nbxImpCompensarTribut.Value = 0
                    ' The tax-book balance uses the same account filter but the linked tax year.
                    ' It is computed only when such a year exists, and its offset follows the same
                    ' capping rule as above.
                    If mblnContabilidadMultiple AndAlso Length(mIDEjercicioTributario) > 0 Then
                        Dim objDatosSaldoTributario As New DiarioContable.DataCuentaSaldo(mIDEjercicioTributario, fltSaldo, CDate(cbxNuevoFDIVA.Text))
                        Dim dtSaldoTributario As DataTable = ExpertisApp.ExecuteTask(Of DiarioContable.DataCuentaSaldo, DataTable)(AddressOf DiarioContable.CuentaSaldo, objDatosSaldoTributario)

                        If Not dtSaldoTributario Is Nothing AndAlso dtSaldoTributario.Rows.Count > 0 Then
                            Me.nbxSaldoDeudorTribut.Value = Nz(dtSaldoTributario.Rows(0).Item("SaldoA"), 0)
                        End If

                        If Me.nbxDiferenciaIvaTribut.Value < 0 Then
                            If Me.nbxSaldoDeudorTribut.Value > -Me.nbxDiferenciaIvaTribut.Value Then
                                Me.nbxImpCompensarTribut.Value = -Me.nbxDiferenciaIvaTribut.Value
                            Else
                                Me.nbxImpCompensarTribut.Value = Me.nbxSaldoDeudorTribut.Value
                            End If
                            nbxImpCompensarTribut.Enabled = True
                        Else
                            nbxImpCompensarTribut.Value = 0
                            nbxImpCompensarTribut.Enabled = False
                        End If

                    End If
                Else
                    ' The offset boxes stay at zero until a debtor account for VAT settlement is
                    ' configured.
                    ExpertisApp.GenerateMessage("Debe indicar una C.Contable Deudora para la Liquidación de IVA.")
                End If

            End If
        Else
            InicializarValores()
        End If
    End Sub

    ''' <summary>
    ''' Zeroes only the boxes that match the current flags, mirroring the assignments in
    ''' CalcularIVAS. It is overridable, so a derived form can reset extra controls.
    ''' </summary>
    Protected Overridable Sub InicializarValores()
        nbxIvaSoportado.Value = 0
        nbxIvaRepercutido.Value = 0
        nbxDiferenciaIva.Value = 0

        If mblnContabilidadMultiple Then
            nbxIvaSoportadoTribut.Value = 0
            nbxIvaRepercutidoTribut.Value = 0
            nbxDiferenciaIvaTribut.Value = 0

        End If

        If mblnContabilidad Then
            nbxSaldoSoportado.Value = 0
            nbxSaldoRepercutido.Value = 0
            nbxDiferenciaSaldo.Value = 0

            nbxDiferenciaSoportado.Value = 0
            nbxDiferenciaRepercutido.Value = 0
            If mblnContabilidadMultiple Then
                nbxSaldoSoportadoTribut.Value = 0
                nbxSaldoRepercutidoTribut.Value = 0
                nbxDiferenciaSaldoTribut.Value = 0

                nbxDiferenciaSoportadoTribut.Value = 0
                nbxDiferenciaRepercutidoTribut.Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Proposes the renumbering start as the highest NFacturaIVA among the purchase invoice headers
    ''' of the selected year, for example 57 when that is the maximum. When the year has no
    ''' invoices, MAX returns null and the proposal becomes 0.
    ''' </summary>
    Protected Overridable Sub PropuestaNumeroRenumerar()
        Dim dtNumeroRenumerar As DataTable
        If Length(Me.cboIDEjercicio.Value) > 0 Then
            Dim objLin As New FacturaCompraCabecera
            Dim filtro As Filter = New Filter
            filtro.Add(New FilterItem("IDEjercicio", Me.cboIDEjercicio.Value))
            dtNumeroRenumerar = objLin.Filter(filtro, , "MAX(NFacturaIVA) AS NFacturaIVA")
            If dtNumeroRenumerar.Rows.Count > 0 Then
                Me.txtNumeroRenumerar.Text = Nz(dtNumeroRenumerar.Rows(0).Item("NFacturaIVA"), 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creating an entry requires the update, so checking chkAsiento forces chkActualizar on.
    ''' </summary>
    Private Sub chkAsiento_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAsiento.CheckedChanged

        If Me.chkAsiento.Checked And (Not Me.chkActualizar.Checked) Then
            Me.chkActualizar.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps chkActualizar from losing focus while it is unchecked and chkAsiento is checked:
    ''' validation is cancelled and the box is checked again.
    ''' </summary>
    Private Sub chkActualizar_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles chkActualizar.Validating
        If Me.chkAsiento.Checked And (Not Me.chkActualizar.Checked) Then
            e.Cancel = True
            Me.chkActualizar.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' An empty number is allowed. Non-numeric text is rejected with a message, focus stays in the
    ''' box and the text is cleared.
    ''' </summary>
    Private Sub txtNuevoNDIVA_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNuevoNDIVA.Validating
        If Length(Me.txtNuevoNDIVA.Text) > 0 AndAlso Not IsNumeric(Me.txtNuevoNDIVA.Text) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("El valor introducido debe ser numérico.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtNuevoNDIVA.Focus()
            Me.txtNuevoNDIVA.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Clearing the year and the date sets them to DBNull, so CalcularIVAS would then take its
    ''' zeroing branch. The debtor and offset boxes for both books are reset as well.
    ''' </summary>
    Private Sub LimpiarControles()
        Me.cboIDEjercicio.Value = DBNull.Value
        mIDEjercicioTributario = String.Empty

        Me.cbxNuevoFDIVA.Value = DBNull.Value


        Me.nbxSaldoDeudor.Value = 0
        Me.nbxImpCompensar.Value = 0

        Me.nbxSaldoDeudorTribut.Value = 0
        Me.nbxImpCompensarTribut.Value = 0

    End Sub

End Class
