Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

    ''' <summary>
    ''' Sends the screens' mails (invoices, orders, offers, mailings) through the account of the
    ''' MailOptionsInfo, and tells the user how the sending went.
    ''' </summary>
    Public NotInheritable Class Correos

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Sends each mail of data.Mails: to the addresses of Email (with the copies of EMailsCC
        ''' and EMailsCCO; several addresses separated by ";" or ","), with its subject, its text
        ''' (the content of FicheroMensaje when it names a file, as HTML when that file is a web
        ''' page; else Mensaje) and the files of FicheroAdjunto (separated by ";"). Each mail sent
        ''' is a created element of the log (NElement its address, ExtraInfo its attachment);
        ''' each one that fails an error (Elements its address, MessageError why).
        ''' </summary>
        Public Shared Function SendMail(ByVal data As MailOptionsInfo) As LogProcess
            Dim log As New LogProcess
            If data Is Nothing OrElse data.Mails Is Nothing Then Return log
            Dim cfg As SmtpServerInfo = data.SmtpServerConfig
            If cfg Is Nothing Then cfg = New SmtpServerInfo

            Using smtp As New System.Net.Mail.SmtpClient()
                smtp.Host = cfg.SmtpServerName
                If cfg.SmtpServerPort.HasValue Then smtp.Port = cfg.SmtpServerPort.Value
                smtp.EnableSsl = cfg.UseSSL.HasValue AndAlso cfg.UseSSL.Value
                If Engine.Length(cfg.UserName) > 0 Then
                    smtp.Credentials = New System.Net.NetworkCredential(cfg.UserName, cfg.Password)
                End If

                Dim i As Integer = 0
                For Each mail As EmailInfo In data.Mails
                    i += 1
                    If mail Is Nothing Then Continue For
                    Try
                        Using mensaje As System.Net.Mail.MailMessage = CrearMensaje(cfg, mail)
                            smtp.Send(mensaje)
                        End Using
                        log.AddCreatedElement(i, mail.Email)
                        log.CreatedElements(log.CreatedElements.Length - 1).ExtraInfo = mail.FicheroAdjunto
                    Catch ex As Exception
                        Dim causa As Exception = ex
                        Dim texto As String = ex.Message
                        While causa.InnerException IsNot Nothing
                            causa = causa.InnerException
                            texto &= " " & causa.Message
                        End While
                        log.AddError(mail.Email, texto)
                    End Try
                Next
            End Using
            Return log
        End Function

        Private Shared Function CrearMensaje(ByVal cfg As SmtpServerInfo, ByVal mail As EmailInfo) As System.Net.Mail.MailMessage
            Dim mensaje As New System.Net.Mail.MailMessage
            mensaje.From = New System.Net.Mail.MailAddress(cfg.UserMail)
            For Each direccion As String In Direcciones(mail.Email)
                mensaje.To.Add(direccion)
            Next
            For Each direccion As String In Direcciones(mail.EMailsCC)
                mensaje.CC.Add(direccion)
            Next
            For Each direccion As String In Direcciones(mail.EMailsCCO)
                mensaje.Bcc.Add(direccion)
            Next
            mensaje.Subject = mail.Asunto & String.Empty
            If Engine.Length(mail.FicheroMensaje) > 0 AndAlso System.IO.File.Exists(mail.FicheroMensaje) Then
                mensaje.Body = System.IO.File.ReadAllText(mail.FicheroMensaje)
                Dim ext As String = System.IO.Path.GetExtension(mail.FicheroMensaje).ToLowerInvariant
                mensaje.IsBodyHtml = (ext = ".htm" OrElse ext = ".html")
            Else
                mensaje.Body = mail.Mensaje & String.Empty
            End If
            If Engine.Length(mail.FicheroAdjunto) > 0 Then
                For Each fichero As String In mail.FicheroAdjunto.Split(";"c)
                    If fichero.Trim.Length > 0 Then mensaje.Attachments.Add(New System.Net.Mail.Attachment(fichero.Trim))
                Next
            End If
            Return mensaje
        End Function

        Private Shared Function Direcciones(ByVal texto As String) As String()
            If Engine.Length(texto) = 0 Then Return New String() {}
            Return (From d As String In texto.Split(New Char() {";"c, ","c}) Where d.Trim.Length > 0 Select d.Trim).ToArray
        End Function

        ''' <summary>
        ''' Tells the user how a sending went: how many mails were sent and, when some failed,
        ''' each failed address with its error.
        ''' </summary>
        Public Shared Sub TratarMailLog(ByVal log As LogProcess)
            If log Is Nothing Then Exit Sub
            Dim enviados As Integer = If(log.CreatedElements Is Nothing, 0, log.CreatedElements.Length)
            If log.Errors Is Nothing OrElse log.Errors.Length = 0 Then
                ExpertisApp.GenerateMessage("Se han enviado | correos.", MessageBoxButtons.OK, MessageBoxIcon.Information, enviados)
            Else
                Dim frm As New Cyrinex.Expertis.Application.ERP.CommonClasses.frmMostrarErrores
                frm.Abrir(log.Errors, ExpertisApp.Traslate("Se han enviado | correos. No se han podido enviar |:", enviados, log.Errors.Length), True)
            End If
        End Sub

    End Class

End Namespace
