Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

    ''' <summary>
    ''' Asks, before a sending, for the user name and the password of the mail account
    ''' (DatosInfo), whose password is never stored; OK gives them back in DatosInfo.
    ''' </summary>
    Public Class FrmPassword

        Private mDatosInfo As SmtpServerInfo

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

        Public Property DatosInfo() As SmtpServerInfo
            Get
                Return mDatosInfo
            End Get
            Set(ByVal value As SmtpServerInfo)
                mDatosInfo = value
                If mDatosInfo Is Nothing Then mDatosInfo = New SmtpServerInfo
                lblCuenta.Text = mDatosInfo.UserMail & String.Empty
                txtUsuario.Text = mDatosInfo.UserName & String.Empty
                txtPassword.Text = mDatosInfo.Password & String.Empty
            End Set
        End Property

        Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
            If mDatosInfo Is Nothing Then mDatosInfo = New SmtpServerInfo
            mDatosInfo.UserName = txtUsuario.Text
            mDatosInfo.Password = txtPassword.Text
            DialogResult = DialogResult.OK
            Close()
        End Sub

    End Class

End Namespace
