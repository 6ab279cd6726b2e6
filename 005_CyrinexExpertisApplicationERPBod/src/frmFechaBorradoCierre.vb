Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmFechaBorradoCierre

    Private mblnCancel As Boolean

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        mblnCancel = False
        If Length(cbxFechaCierre.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha del Cierre es un campo Obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            mblnCancel = True
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' Cleared so Cancel always closes, even after a failed accept.
        mblnCancel = False
    End Sub

    Private Sub frmConfigCierreBodega_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A failed accept sets mblnCancel, so the close triggered by its Cancel result is vetoed
        ' and the dialog stays open; the flag is then cleared so later closes proceed.
        e.Cancel = mblnCancel
        mblnCancel = False
    End Sub

End Class
