''' <summary>
''' Dialog that edits an email address held in its text box and closes with OK or Cancel depending
''' on the button pressed.
''' </summary>
Public Class FrmDirecMail

#Region "Attributes"

#End Region

#Region "Contructors"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Reads and writes the text box directly, so a value set beforehand appears as the initial
    ''' text.
    ''' </summary>
    Public Property DireccionCorreo() As String
        Get
            Return TxtDirecCorreo.Text
        End Get
        Set(ByVal value As String)
            TxtDirecCorreo.Text = value
        End Set
    End Property

#End Region

#Region "Public Methods"

#End Region

#Region "Private Methods"

#End Region

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns this result.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
