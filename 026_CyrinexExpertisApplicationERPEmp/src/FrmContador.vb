' A dialog that asks the user for the counter to use on commercial offer headers (entity
' "OfertaComercialCabecera"). On load it fills the search box with that entity's default counter.
' The search is limited to the same entity. Aceptar returns the chosen counter in IDContador with
' DialogResult.OK. Callers should read IDContador only after an OK result.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class frmContador
    Inherits FormBase

	''' <summary>
	''' Sets e.Cancel in the Closing handler; both buttons set it to False before they close the
	''' form.
	''' </summary>
	Private mblnCancel As Boolean

	''' <summary>
	''' Assigned only by a successful Aceptar, so after a cancel it keeps whatever value it had
	''' before.
	''' </summary>
	Public IDContador As String

	Public Sub New()
		MyBase.New()

		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()
	End Sub

    Private Sub frmContador_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lookup runs through ExpertisApp.ExecuteTask with the entity name as its argument.
        ' Nothing returned means no default counter exists, so the box stays empty and the user
        ' must pick one.
        Dim dc As Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Contador.DefaultCounter)(
            AddressOf Contador.GetDefaultCounterValue, _
            "OfertaComercialCabecera")
        If Not (dc Is Nothing) Then
            AdvIDContador.Text = dc.CounterID
        Else
            ExpertisApp.GenerateMessage("El contador es obligatorio y no hay ninguno asociado a las ofertas comerciales.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' Keeps the search to the same entity used for the default on load, so a typed or searched
        ' counter matches it.
        e.Filter.Add(New StringFilterItem("Entidad", "OfertaComercialCabecera"))
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        mblnCancel = False
        ' Empty text gives length 0, which shows the warning and leaves the dialog open.
        If [Global].Length(AdvIDContador.Text) = 0 Then
            ExpertisApp.GenerateMessage("El contador es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            IDContador = AdvIDContador.Text
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        mblnCancel = False
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' A failed Aceptar starts no close and sets no veto, so the dialog can still be closed.
    ''' </summary>
    Private Sub frmContador_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = mblnCancel
    End Sub
End Class
