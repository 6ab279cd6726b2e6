' Sends offer-request e-mails for a set of offer lines to each supplier or company that has an
' e-mail address. For each distinct offer/recipient pair it exports the LMOFERTA report to a PDF
' in the application folder and queues an EmailInfo with that PDF attached. At the same time it
' builds a filter of every line whose recipient has an e-mail. Once the user accepts the message
' form and the mail credentials form, the mails are sent and the log is processed. Those lines are
' then flagged as sent, and the first attachment of each mail is deleted from disk.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.IO

Public Module OfertaCompraGeneral

    ''' <summary>
    ''' Función que Enviará los Mails a los proveedores seleccionados
    ''' </summary>
    ''' <param name="dtLineas">Tabla con las lineas que hay que procesar.</param>
    Public Sub EnviarMail(ByVal dtLineas As DataTable)

        ' Mails grows by one slot per unique offer/recipient pair, and i is both the next free
        ' index and, after the loop, the number of mails queued.
        Dim mailOptions As New MailOptionsInfo
        Dim i As Integer = 0
        ' One OR item per line whose recipient has an e-mail, so this filter later reloads
        ' exactly those lines to mark them as sent.
        Dim fil As New Filter(FilterUnionOperator.Or)
        ' Keys are built as offer id, hyphen, recipient id, so offer 5 for supplier P01 is stored
        ' as "5-P01" and a second line with that pair sends nothing new.
        Dim enviados As New List(Of String)
        For Each rowLinea As DataRow In dtLineas.Select()
            Dim Id As String
            Dim DtDatos As DataTable

            ' The supplier takes precedence: a line with both a supplier and a company is sent to
            ' the supplier, and the company is used only when the supplier is empty.
            If Length(rowLinea("IdProveedor")) > 0 Then
                Dim Prov As New Proveedor
                DtDatos = Prov.SelOnPrimaryKey(rowLinea("IdProveedor"))
                Id = rowLinea("IdProveedor")
            ElseIf Length(rowLinea("IdEmpresa")) > 0 Then
                Dim Emp As New Empresa
                DtDatos = Emp.SelOnPrimaryKey(rowLinea("IdEmpresa"))
                Id = rowLinea("IdEmpresa")
            End If
            If Not DtDatos Is Nothing AndAlso DtDatos.Rows.Count > 0 Then
                If Length(DtDatos.Rows(0)("EMail")) > 0 Then
                    fil.Add(New NumberFilterItem("IDLineaOferta", rowLinea("IdLineaOferta")))
                    ' A recipient with several lines of the same offer gets a single mail.
                    If Not enviados.Contains(rowLinea("IDOferta") & "-" & Id) Then
                        enviados.Add(rowLinea("IDOferta") & "-" & Id)

                        ' ReDim Preserve to index i makes the array i + 1 long, so with i = 0 it
                        ' holds one slot and the mails already stored stay in place.
                        ReDim Preserve mailOptions.Mails(i)

                        ' Removes a PDF left from an earlier run under the same name, so the
                        ' attached file is the one exported now.
                        If File.Exists(ExpertisApp.Path & "\RptOferta-" & rowLinea("IDOferta") & "-" & Id & ".pdf") Then
                            File.Delete(ExpertisApp.Path & "\RptOferta-" & rowLinea("IDOferta") & "-" & Id & ".pdf")
                        End If
                        ' Hacer el report
                        Dim rpt As New Engine.UI.Report("LMOFERTA")
                        Dim filtro As New Filter
                        filtro.Add("IDOferta", FilterOperator.Equal, rowLinea("IDOferta"))
                        filtro.Add("IDProveedor", FilterOperator.Equal, Id)
                        rpt.Filter.Add(filtro)
                        rpt.ExportOptions.ExportType = ReportExportDestinationType.Disk
                        rpt.ExportOptions.FormatType = ReportExportFormatType.PortableDocFormat
                        ' The export name has no extension, and the attachment path assigned below
                        ' is this same name plus ".pdf", so both must change together.
                        rpt.ExportOptions.ExportToDiskFile.DiskFileName = ExpertisApp.Path & "\RptOferta-" & rowLinea("IDOferta") & "-" & Id
                        ExpertisApp.OpenReport(rpt)

                        mailOptions.Mails(i) = New EmailInfo
                        mailOptions.Mails(i).Email = DtDatos.Rows(0)("EMail")
                        mailOptions.Mails(i).FicheroAdjunto = ExpertisApp.Path & "\RptOferta-" & rowLinea("IDOferta") & "-" & Id & ".pdf"

                        i += 1
                    End If
                End If
                ' Clears the rows of the recipient table once its e-mail has been read.
                DtDatos.Rows.Clear()
            End If
        Next
        If fil.Count > 0 Then
            Dim visor As New frmSendMail, dtDatosEmpresa As DataTable
            ' Company data, loaded without logos, supplies the signature; only its first row is
            ' read.
            dtDatosEmpresa = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

            ' The recipient field can be edited only when exactly one mail is queued.
            visor.EditarPara = IIf(i = 1, True, False)
            visor.Asunto = "Petición de Oferta"
            visor.VerAdjunto = True
            Dim cuerpoMail As String
            cuerpoMail = "Estimados Sres," & vbCrLf & vbCrLf
            cuerpoMail &= "Solicitamos mejor oferta para lo descrito en el fichero adjunto." & vbCrLf & vbCrLf
            cuerpoMail &= "Saludos Cordiales." & vbCrLf
            cuerpoMail &= dtDatosEmpresa.Rows(0)("DescEmpresa") & vbCrLf & vbCrLf
            cuerpoMail &= dtDatosEmpresa.Rows(0)("Direccion") & vbCrLf
            cuerpoMail &= dtDatosEmpresa.Rows(0)("CodPostal") & " " & dtDatosEmpresa.Rows(0)("Poblacion") & " (" & dtDatosEmpresa.Rows(0)("Provincia") & ")" & vbCrLf
            cuerpoMail &= "Teléfono: " & dtDatosEmpresa.Rows(0)("Telefono") & vbCrLf
            cuerpoMail &= "Fax: " & dtDatosEmpresa.Rows(0)("Fax") & vbCrLf
            cuerpoMail &= "Mail: " & dtDatosEmpresa.Rows(0)("EMail")
            visor.Mensaje = cuerpoMail
            For Each infoRow As EmailInfo In mailOptions.Mails
                infoRow.Asunto = visor.Asunto
                infoRow.Mensaje = cuerpoMail
                visor.Para &= infoRow.Email & ";"

            Next

            If visor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Mail settings are looked up for "OfertaCabecera" and the current user, and the
                ' SMTP configuration loaded from them is passed to the credentials form.
                Dim frm As New Cyrinex.Expertis.Application.ERP.FactElecCorreo.FrmPassword, objectDatosCorreos As New Cyrinex.Expertis.Business.General.Correos.DataCorreos("OfertaCabecera", ExpertisApp.Token.UserID)

                mailOptions.SmtpServerConfig = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Cyrinex.Expertis.Business.General.Correos.LoadSmtpServerInfo, objectDatosCorreos)
                frm.DatosInfo = mailOptions.SmtpServerConfig

                frm.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"
                ' An extra attachment chosen in the form is appended to every mail after a
                ' semicolon, so the generated PDF stays first in the list.
                If Length(visor.Adjunto) > 0 Then
                    For Each mail As EmailInfo In mailOptions.Mails
                        mail.FicheroAdjunto &= ";" & visor.Adjunto
                    Next
                End If
                ' With a single mail, the addresses typed in the form replace the original one and
                ' add CC and BCC; with several mails the typed addresses are not applied.
                If i = 1 Then
                    mailOptions.Mails(0).Email = visor.Para
                    If Length(visor.ParaCC) > 0 Then
                        mailOptions.Mails(0).EMailsCC = visor.ParaCC
                    End If
                    If Length(visor.ParaCCO) > 0 Then
                        mailOptions.Mails(0).EMailsCCO = visor.ParaCCO
                    End If
                End If

                If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim log As LogProcess = Cyrinex.Expertis.Application.ERP.FactElecCorreo.Correos.SendMail(mailOptions)
                    Cyrinex.Expertis.Application.ERP.FactElecCorreo.Correos.TratarMailLog(log)
                    Dim linea As New OfertaLinea
                    Dim dtlinea As DataTable
                    ' The OR filter reloads exactly the lines collected in the loop, which are all
                    ' marked Enviado and saved with one Update.
                    dtlinea = linea.Filter(fil, Nothing, Nothing)

                    If Not IsNothing(dtlinea) AndAlso dtlinea.Rows.Count > 0 Then
                        For Each rowOfertaLinea As DataRow In dtlinea.Select
                            rowOfertaLinea("Enviado") = True
                        Next
                        linea.Update(dtlinea)
                    End If

                    For Each info As EmailInfo In mailOptions.Mails

                        ' Splitting on semicolons puts the generated PDF at index 0, because any
                        ' extra attachment was appended after it.
                        Dim ficheros() As String = Split(info.FicheroAdjunto.Trim, ";")

                        If ficheros.Length > 0 Then
                            ' Esto funcionará si hay un único fichero. Si se añaden más ficheros de atchaments
                            ' habrá que mover esto a dentro del For EAch para borrar cada fichero.
                            If File.Exists(ficheros(0)) Then
                                File.Delete(ficheros(0))
                            End If
                        End If
                    Next

                    ' Fewer lines with an e-mail than input lines means some lines were skipped
                    ' for lacking an e-mail.
                    If fil.Count <> dtLineas.Rows.Count Then
                        ' Warns that only recipients with an e-mail received the offer.
                        ExpertisApp.GenerateMessage("Proceso finalizado. Sólo se han enviado a Proveedores que tienen definido el e-mail.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    ' The credentials form was cancelled, so nothing is sent, lines stay unflagged
                    ' and the PDFs remain on disk.
                    ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Releases the credentials form whether or not the mails were sent.
                frm.Dispose()
            Else
                ' The message form was cancelled before any SMTP configuration was loaded.
                ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            visor.Dispose()

        Else
            ' No line had a recipient with an e-mail address, so no report was exported and no
            ' form is shown.
            ExpertisApp.GenerateMessage("No se han configurado los e-mails de los proveedores de las lineas de la Oferta.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

End Module
