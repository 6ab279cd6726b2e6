' Dialog that asks for a cost date and a cost per litre. Accept closes it with OK only when both
' fields have a value; Cancel closes it with Cancel.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmActualizarCosteVendimiaAgrup

    Private Sub frmActualizarCosteVendimiaAgrup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing both Value and Text starts the cost field empty, so Accept refuses until a cost
        ' is typed.
        Me.NtbCosteLitro.Value = Nothing
        Me.NtbCosteLitro.Text = String.Empty

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click

        ' Each failed check exits before DialogResult is set, so a modal dialog stays open.
        If [Global].Length(Me.ClbFechaCoste.Value) = 0 Then
            ExpertisApp.GenerateMessage("El campo Fecha es obligatorio")
            Exit Sub
        End If

        If [Global].Length(Me.NtbCosteLitro.Value) = 0 Then
            ExpertisApp.GenerateMessage("El campo Coste es obligatorio")
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
