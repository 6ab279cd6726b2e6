' Modal dialog that asks for a service provider code. OK stores the typed text in
' MStrProveedorDeServicio and closes with DialogResult.OK. Leaving the field empty keeps the
' dialog open. Cancel clears the value.
Imports Cyrinex.Expertis.Engine.UI

Public Class frmProveedorDeServicio
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public MStrProveedorDeServicio As String

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' An empty entry shows a warning and returns focus to the field without setting
        ' DialogResult.
        If Len(FwiIdPS.Text) > 0 Then
            MStrProveedorDeServicio = FwiIdPS.Text
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("El proveedor de servicios es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            FwiIdPS.Focus()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        MStrProveedorDeServicio = String.Empty
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
