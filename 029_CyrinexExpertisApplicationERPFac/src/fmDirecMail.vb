''' <summary>
''' Modal dialog whose DireccionCorreo property reads and writes the text box directly. Its buttons
''' set DialogResult to OK or Cancel, which closes the form and keeps whatever was typed.
''' </summary>
Public Class fmDirecMail

    Public Property DireccionCorreo() As String
        Get
            Return TxtDirecCorreo.Text
        End Get
        Set(ByVal value As String)
            TxtDirecCorreo.Text = value
        End Set
    End Property


    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
