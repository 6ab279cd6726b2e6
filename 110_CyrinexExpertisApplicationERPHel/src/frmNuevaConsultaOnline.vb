' Validates the question box before letting the dialog close with OK.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmNuevaConsultaOnline

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        ' Reset first so an empty question leaves the dialog open instead of closing it.
        Me.DialogResult = Windows.Forms.DialogResult.None

        If Length(txtPregunta.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar la pregunta.", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Exit Sub
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK

            Exit Sub
        End If
    End Sub
End Class
