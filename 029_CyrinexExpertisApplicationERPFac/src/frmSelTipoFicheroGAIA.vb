' Modal dialog in which three radio buttons select a GAIA protocol that the caller reads through
' OpcionTipoFichero. Accept closes the dialog with OK, while Cancel or Escape close it with
' Cancel.
Option Compare Text

Public Class frmSelTipoFicheroGAIA

    Public ReadOnly Property OpcionTipoFichero() As Cyrinex.Expertis.Business.BusinessEnum.enumGAIAProtocol
        Get
            ' The buttons are tested in the order PDF-by-email, UBL 2.0, default, so the first
            ' checked one decides.
            If RdPDFEmail.Checked Then
                Return Business.BusinessEnum.enumGAIAProtocol.PDFZipMail
            ElseIf RdUBL20.Checked Then
                Return Business.BusinessEnum.enumGAIAProtocol.SendCExNET
            ElseIf RdDefault.Checked Then
                Return Business.BusinessEnum.enumGAIAProtocol.Default_TOP_CERES
            Else
            End If
        End Get
    End Property

    Private Sub frmSelTipoFicheroGAIA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Assigning DialogResult closes a modal form, so Escape acts like Cancel.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
