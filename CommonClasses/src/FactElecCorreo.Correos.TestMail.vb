Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

    Partial Public Class Correos

        ''' <summary>
        ''' Sends a test mail through the account of data (029's mail accounts screen) to the
        ''' account's own address, so the user sees whether its server, port, SSL, user and
        ''' password work; the log is SendMail's.
        ''' </summary>
        Public Shared Function SendTestMail(ByVal data As Cyrinex.Expertis.Business.General.SmtpServerInfo) As Cyrinex.Expertis.Business.General.LogProcess
            Dim mail As New Cyrinex.Expertis.Business.General.EmailInfo
            mail.Email = data.UserMail
            mail.Asunto = "Correo de prueba"
            mail.Mensaje = "Correo de prueba enviado desde la cuenta " & data.UserMail & " (" & data.SmtpServerName & ")."
            Dim ops As New Cyrinex.Expertis.Business.General.MailOptionsInfo
            ops.SmtpServerConfig = data
            ops.Mails = New Cyrinex.Expertis.Business.General.EmailInfo() {mail}
            Return SendMail(ops)
        End Function

    End Class

End Namespace
