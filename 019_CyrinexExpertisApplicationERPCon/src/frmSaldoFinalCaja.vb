' Captures the closing balance of a till for one date. The caller sets IDCaja and Fecha before
' showing the form, and on load they filter TPVCaja records into DtCaja. The first matching row
' fills the controls. Accepting validates the input, writes both balances back into that row and
' saves it, then closes with OK.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.UI
Partial Public Class frmSaldoFinalCaja
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Private MIDCaja As String
    Private MFecha As Date

    ''' <summary>
    ''' Filled by LoadForm and read by CheckData and SaveData; only its first row is ever used.
    ''' </summary>
    Private DtCaja As DataTable

    Public WriteOnly Property IDCaja() As String
        Set(ByVal value As String)
            MIDCaja = value
        End Set
    End Property

    Public WriteOnly Property Fecha() As Date
        Set(ByVal value As Date)
            MFecha = value
        End Set
    End Property

    Private Sub LoadForm()
        Dim Filtro As New Filter()

        Filtro.Add("IDTPV", FilterOperator.Equal, MIDCaja)
        Filtro.Add("Fecha", FilterOperator.Equal, MFecha)
        DtCaja = New TPVCaja().Filter(Filtro, Nothing, Nothing)

        If Not DtCaja Is Nothing AndAlso DtCaja.Rows.Count > 0 Then
            Me.TxtCaja.Text = MIDCaja
            Me.ClbFecha.Value = MFecha
            NtbSaldoInicial.Value = DtCaja.Rows(0)("SaldoInicial")

            ' A zero or empty stored SaldoFinal leaves the input untouched, so zero is treated as
            ' not yet entered.
            If Length(DtCaja.Rows(0)("SaldoFinal")) > 0 AndAlso (DtCaja.Rows(0)("SaldoFinal") <> 0) Then
                NtbSaldoFinal.Value = DtCaja.Rows(0)("SaldoFinal")
            End If

            ' Once a non-zero till difference exists, both balance inputs are locked.
            If Length(DtCaja.Rows(0)("DiferenciaCaja")) > 0 AndAlso (DtCaja.Rows(0)("DiferenciaCaja") <> 0) Then
                NtbSaldoFinal.Enabled = False
                NtbSaldoInicial.Enabled = False
            End If
        End If
    End Sub

    Private Function CheckData() As Boolean
        If DtCaja Is Nothing OrElse DtCaja.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No existe la caja para la fecha indicada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf Length(Me.NtbSaldoFinal.Value) = 0 OrElse (Me.NtbSaldoFinal.Value = 0) Then
            ExpertisApp.GenerateMessage("El Saldo Final introducido no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub SaveData()
        DtCaja.Rows(0)("SaldoInicial") = Me.NtbSaldoInicial.Value
        DtCaja.Rows(0)("SaldoFinal") = Me.NtbSaldoFinal.Value

        ' The row is sent to TPVCaja.Update only when its state is Modified.
        If DtCaja.Rows(0).RowState = DataRowState.Modified Then
            Dim ClsCaja As New TPVCaja
            ClsCaja.Update(DtCaja)
        End If
    End Sub

    Private Sub frmSaldoFinalCaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadForm()
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' On failed validation DialogResult stays unset, so the form remains open for correction.
        If (CheckData() = True) Then
            SaveData()
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
