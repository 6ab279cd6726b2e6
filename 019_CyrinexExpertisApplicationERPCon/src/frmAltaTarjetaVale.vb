' Collects the options for generating cards or vouchers (counter, expiry date, amount, quantity,
' printing, notes and whether to settle the total) in a modal dialog. On load the fields get
' defaults from the default-counter task and from parameter values. On accept the inputs are
' checked and the user is asked to confirm. Only then are the values copied into DataAlta and the
' dialog closed with OK, so callers should read DataAlta only after an OK result.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.TPV

Public Class frmAltaTarjetaVale
    ''' <summary>
    ''' Written only by SaveData, so after a cancel it keeps the values it was created with.
    ''' </summary>
    Protected MDataAlta As New TPVVale.DataAltaTPVVale

    Public ReadOnly Property DataAlta() As TPVVale.DataAltaTPVVale
        Get
            Return MDataAlta
        End Get
    End Property

    Protected Overridable Sub LoadData()
        ' Valores predeterminados
        Me.AdvContador.Value = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf TPVVale.GetContadorTPVValeDefault, Nothing)
        Me.NtbCantidad.Value = 1
        Me.NtbImporte.Value = 0
        Me.ChkImpresion.Checked = False

        Dim oParametro As New Lornezo.Business.General.Parametro
        Me.ChkSaldarTotal.Checked = oParametro.TPVSaldarTotalVale()

        ' The expiry date is today plus the configured validity days, so a value of 30 gives a
        ' date thirty days from today.
        Dim intDias As Integer = oParametro.TPVValidezVales()
        Me.ClbFechaCaducidad.Value = Today.Date.AddDays(intDias)
    End Sub

    Protected Overridable Function CheckData() As Boolean
        ' The checks run in a fixed order, and the first one that fails shows its warning and
        ' stops, so only one message appears per click.
        If Length(Me.AdvContador.Value) = 0 Then
            ExpertisApp.GenerateMessage("El Contador es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If Length(Me.ClbFechaCaducidad.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha de Caducidad es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        ' Only an empty or zero amount is rejected here; the quantity below follows the same rule.
        If (Length(Me.NtbImporte.Value) = 0) OrElse (Me.NtbImporte.Value = 0) Then
            ExpertisApp.GenerateMessage("El Importe introducido no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If (Length(Me.NtbCantidad.Value) = 0) OrElse (Me.NtbCantidad.Value = 0) Then
            ExpertisApp.GenerateMessage("La Cantidad introducida no es válida.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True
    End Function

    Protected Overridable Sub SaveData()
        Me.MDataAlta.IDContador = Me.AdvContador.Value
        Me.MDataAlta.FechaCaducidad = Me.ClbFechaCaducidad.Value
        Me.MDataAlta.Importe = Me.NtbImporte.Value
        Me.MDataAlta.Cantidad = Me.NtbCantidad.Value
        Me.MDataAlta.Impresion = Me.ChkImpresion.Checked
        Me.MDataAlta.Observaciones = Me.TxtObservaciones.Text
        Me.MDataAlta.SaldarTotal = Me.ChkSaldarTotal.Checked
    End Sub

    Private Sub frmAltaTarjetaVale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Limits the counter search to counters whose Entidad is TPVVale.
        e.Filter.Add("Entidad", FilterOperator.Equal, "TPVVale")
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Not CheckData() Then Exit Sub

        ' Answering No leaves the dialog open with nothing saved, so the user can change the
        ' options and accept again.
        If ExpertisApp.GenerateMessage("¿Desea lanzar la generación de Tarjetas / Vales con las opciones seleccionadas?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            SaveData()
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class
