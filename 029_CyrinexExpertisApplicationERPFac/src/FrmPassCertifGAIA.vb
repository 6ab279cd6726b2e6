' Modal prompt for a certificate password that callers read through Password after the dialog
' returns. Accept closes with OK only when text was typed, and Cancel closes only after the user
' confirms.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global

Public Class FrmPassCertifGAIA

#Region " Propiedades "

    Public ReadOnly Property Password() As String
        Get
            Return Me.TxtPassword.Text
        End Get
    End Property

#End Region

#Region " Eventos "


    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' Setting DialogResult closes a form shown with ShowDialog, so an empty password keeps the
        ' dialog open after the error message.
        If Length(TxtPassword.Text) > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ExpertisApp.GenerateMessage("Debe introducir una contraseña para el certificado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        ' Answering No leaves DialogResult untouched, so the dialog stays open.
        If ExpertisApp.GenerateMessage("¿Está seguro que desea cancelar el proceso?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub


#End Region

End Class
