' Manages electronic invoice files in PDF and XML form, kept under a Pendientes folder with one
' subfolder per year. For each type, three grids list unsigned files, signed files waiting to be
' sent (names ending in _S), and invoices whose sent path is stored on the sales invoice header.
' Actions sign the checked unsigned files or email the checked signed ones; after sending, each
' logged file moves to the matching Enviados path and its header is updated. LoadPath must run
' before Execute, since every file loader builds its paths from the two directory fields. Text
' comparison makes the = tests on invoice numbers ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE

''' <summary>
''' Form holding two tab groups, PDF and XML, each with pending, unsigned and sent grids; the outer
''' tab decides which file type's actions are visible and which grids a query reloads.
''' </summary>
Public Class CIFactElect
    Inherits CIMntoBase

    ''' <summary>
    ''' Electronic invoice settings, loaded once at form load by LoadDatos and replaced only when
    ''' the configuration dialog closes with OK.
    ''' </summary>
    Private MFacturaElecInfo As FacturaElecInfo

    ''' <summary>
    ''' Root folder for PDF invoices, read from the DirectorioFactElec parameter and normalised by
    ''' LoadPath to end in a backslash, so callers append "Pendientes" directly.
    ''' </summary>
    Private MStrDirFactPDF As String
    ''' <summary>
    ''' Root folder for XML invoices, taken from the first tbFicherosModeloDetalle row of file type
    ''' FACTURAE; it is also normalised to end in a backslash.
    ''' </summary>
    Private MStrDirFactXML As String

#Region " ------- Métodos privados -------  "

    ''' <summary>
    ''' Registers the form-level actions, grouped by separators into send, sign and configuration.
    ''' The initial state suits the PDF tab: PDF sending starts disabled until the pending tab is
    ''' chosen, and the XML send and sign entries start hidden. TbcTipoFichero_Click and
    ''' TbcFicherosPDF_Click later toggle these entries by their exact captions, so a caption
    ''' renamed here must be renamed there as well.
    ''' </summary>
    Private Sub LoadFormActions()
        FormActions.Add("Enviar Facturas Electrónicas PDF", New ActionProcedure(AddressOf AccionEnviarFactElecPDF), ExpertisApp.GetIcon("outbox.ico"))
        FormActions.Add("Enviar Facturas Electrónicas XML", New ActionProcedure(AddressOf AccionEnviarFactElecXML), ExpertisApp.GetIcon("outbox.ico"))
        'Deshabilitamos las Acciones
        UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas PDF").Enabled = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas XML").Visible = Janus.Windows.UI.InheritableBoolean.False
        AddSeparator()
        FormActions.Add("Comprobar y Firmar ficheros PDF", New ActionProcedure(AddressOf AccionComprobarFirmarFactPDF), ExpertisApp.GetIcon("briefcase2_view.ico"))
        FormActions.Add("Comprobar y Firmar ficheros XML", New ActionProcedure(AddressOf AccionComprobarFirmarFactXML), ExpertisApp.GetIcon("briefcase2_view.ico"))
        'Deshabilitamos las Acciones
        UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros XML").Visible = Janus.Windows.UI.InheritableBoolean.False
        AddSeparator()
        FormActions.Add("Configuración Facturas Electrónicas", New ActionProcedure(AddressOf AccionConfigElec), ExpertisApp.GetIcon("server_preferences.ico"))
    End Sub

    ''' <summary>
    ''' Adds an "Abrir Factura" entry to the three PDF grids only; the XML grids get no such action.
    ''' </summary>
    Private Sub LoadGridActions()
        GrdPendientesPDF.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFacturaVenta), ExpertisApp.GetIcon("xFacturaVenta.ico"))
        GrdSinFirmarPDF.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFacturaVenta), ExpertisApp.GetIcon("xFacturaVenta.ico"))
        GrdEnviadosPDF.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFacturaVenta), ExpertisApp.GetIcon("xFacturaVenta.ico"))
    End Sub

    ''' <summary>
    ''' Opens the sales invoice form filtered on the current row. Control.Focus tries to move focus
    ''' and returns whether it succeeded, so the grids are tried in a fixed order and the first one
    ''' that accepts focus decides the filter. The pending and unsigned grids filter by the invoice
    ''' number in Factura; the sent grid filters by IDFactura.
    ''' </summary>
    Private Sub AccionAbrirFacturaVenta()
        If GrdPendientesPDF.Focus() Then
            ExpertisApp.OpenForm("MFACTV", New FilterItem("NFactura", FilterOperator.Equal, GrdPendientesPDF.GetValue("Factura")))
        ElseIf GrdSinFirmarPDF.Focus() Then
            ExpertisApp.OpenForm("MFACTV", New FilterItem("NFactura", FilterOperator.Equal, GrdSinFirmarPDF.GetValue("Factura")))
        ElseIf GrdEnviadosPDF.Focus() Then
            ExpertisApp.OpenForm("MFACTV", New FilterItem("IDFactura", FilterOperator.Equal, GrdEnviadosPDF.GetValue("IDFactura")))
        End If
    End Sub

    ''' <summary>
    ''' Resolves both root directories. It must run before any grid loader or CambiarDirecCorreo,
    ''' because all of them concatenate subfolder names onto these fields.
    ''' </summary>
    Private Sub LoadPath()
        Dim OParametro As Parametro

        OParametro = New Parametro
        'Obtenemos la ruta donde se almacenan las facturas
        MStrDirFactPDF = OParametro.DirectorioFactElec
        ' The separator is appended only when missing, so a later concatenation such as root &
        ' "Pendientes" is correct whether or not the stored setting already ends in one.
        If Strings.Right(MStrDirFactPDF, 1) <> "\" Then
            MStrDirFactPDF = MStrDirFactPDF & "\"
        End If
        Dim oDe As New DataEngine
        ' Only the first FACTURAE row is used. If there is no such row, Rows(0) fails and the form
        ' does not finish loading.
        MStrDirFactXML = oDe.Filter("tbFicherosModeloDetalle", New FilterItem("IDTipoFichero", FilterOperator.Equal, "FACTURAE")).Rows(0).Item("RutaFichero")
        If Strings.Right(MStrDirFactXML, 1) <> "\" Then
            MStrDirFactXML = MStrDirFactXML & "\"
        End If
    End Sub

    Private Sub LoadDatos()
        ' Loads the settings through the application task runner; the result is only handed to,
        ' and taken back from, the configuration dialog.
        MFacturaElecInfo = ExpertisApp.ExecuteTask(Of Object, FacturaElecInfo)(AddressOf FacturaElec.LoadFacturaElecInfo, New Object)
    End Sub

    ''' <summary>
    ''' Passes the current settings to the parameter dialog and stores what it returns only on OK,
    ''' so cancelling leaves the previous object in the field.
    ''' </summary>
    Private Sub AccionConfigElec()
        Dim FPE As FrmParamFactElec
        FPE = New FrmParamFactElec
        FPE.FacturaElecParamInfo = MFacturaElecInfo
        If FPE.ShowDialog() = DialogResult.OK Then
            MFacturaElecInfo = FPE.FacturaElecParamInfo
        End If
    End Sub

    ''' <summary>
    ''' Emails the checked signed PDFs listed in the pending grid. The flow is: confirm, load SMTP
    ''' settings, show a preview with all recipients, ask for mail account credentials, build one
    ''' mail per invoice, and send under a progress form. It then moves the sent files, processes
    ''' the mail log and reloads the pending grid. Declining or cancelling at any dialog stops
    ''' without sending.
    ''' </summary>
    Private Sub AccionEnviarFactElecPDF()
        Dim Dt As DataTable
        Dim Rows() As DataRow
        Dim DtDatosEmp As DataTable

        Dt = GrdPendientesPDF.DataSource

        ' Row states are committed before filtering. Select then returns only the checked rows,
        ' sorted by Factura, which sets the order of both the recipient list and the mails built
        ' below.
        Dt.AcceptChanges()
        Rows = Dt.Select("Check = 1", "Factura")

        If Rows.Length > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea enviar electrónicamente a sus destinatarios los ficheros seleccionados?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' SMTP settings are looked up for the FacturaVentaCabecera entity and the current
                ' user; their subject and body pre-fill the preview.
                Dim Filtro As New Cyrinex.Expertis.Business.General.Correos.DataCorreos("FacturaVentaCabecera", ExpertisApp.Token.UserID)
                Dim Datos As SmtpServerInfo

                Datos = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Cyrinex.Expertis.Business.General.Correos.LoadSmtpServerInfo, Filtro)

                ''CADENA DE ENVÍO
                Dim FormMail As New frmSendMail

                ''Dar de alta un mail por cada factura
                For Each r As DataRow In Rows
                    ' Recipients are joined with "; " into one display string, which ends with a
                    ' separator. The string is only shown, read-only since EditarPara is False;
                    ' the real per-invoice addresses are read from DirecElec again when the mails
                    ' are built.
                    FormMail.Para &= r("DirecElec") & "; "
                Next

                ' Company data is read from the first row only. It feeds the default body and the
                ' fallback subject of each mail.
                DtDatosEmp = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

                ''Asunto
                If Length(Datos.Asunto) > 0 Then
                    ' A configured subject pre-fills the preview. If the subject is empty after
                    ' the dialog, each mail gets its own invoice-based subject instead.
                    FormMail.Asunto = Datos.Asunto
                End If

                ''Cuerpo
                If Length(Datos.Cuerpo) > 0 Then
                    ' A configured body is passed as FicheroMensaje and no text body is generated.
                    ' Otherwise Mensaje gets a default text, signed with the company's name,
                    ' address and contact data from the first company row.
                    FormMail.FicheroMensaje = Datos.Cuerpo
                Else
                    Dim StrTexto As String

                    StrTexto = "Estimado Cliente," & vbCrLf
                    StrTexto &= "Adjunto a este correo encontrará un nuevo documento de factura enviado por parte de " & DtDatosEmp.Rows(0)("DescEmpresa") & vbCrLf & vbCrLf & vbCrLf
                    StrTexto &= "Saludos Cordiales." & vbCrLf
                    StrTexto &= DtDatosEmp.Rows(0)("DescEmpresa") & vbCrLf & vbCrLf
                    StrTexto &= DtDatosEmp.Rows(0)("Direccion") & vbCrLf
                    ' The PDF variant writes the province in parentheses after the town; the XML
                    ' variant separates it with a comma.
                    StrTexto &= DtDatosEmp.Rows(0)("CodPostal") & " " & DtDatosEmp.Rows(0)("Poblacion") & " (" & DtDatosEmp.Rows(0)("Provincia") & ")" & vbCrLf
                    StrTexto &= "Teléfono: " & DtDatosEmp.Rows(0)("Telefono") & vbCrLf
                    StrTexto &= "Fax: " & DtDatosEmp.Rows(0)("Fax") & vbCrLf
                    StrTexto &= "Mail: " & DtDatosEmp.Rows(0)("EMail")
                    FormMail.Mensaje = StrTexto
                End If

                ' The preview shows the message file and the recipient list but hides the
                ' attachment field.
                FormMail.VerAdjunto = False
                FormMail.VerFichero = True
                FormMail.VerPara = True
                FormMail.EditarPara = False
                ' Only OK continues. The preview's Asunto, Mensaje and FicheroMensaje, possibly
                ' edited by the user, become the source for every mail.
                If FormMail.ShowDialog() = DialogResult.OK Then

                    Dim LogPrc As LogProcess

                    Dim FormPassw As FrmPassword
                    FormPassw = New FrmPassword
                    FormPassw.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"
                    ' The loaded SMTP settings go into the credentials dialog. Its DatosInfo, now
                    ' holding the user's entries, becomes the server configuration used for
                    ' sending.
                    FormPassw.DatosInfo = Datos
                    If FormPassw.ShowDialog() = DialogResult.OK Then

                        Dim infoMail As New MailOptionsInfo
                        infoMail.SmtpServerConfig = FormPassw.DatosInfo

                        ''Dar de alta un mail por cada factura
                        Dim IndiceMail As Integer
                        ' The Mails array grows by one per selected row through ReDim Preserve, so
                        ' index n holds the mail for the n-th checked row. With three checked rows
                        ' the array ends with indexes 0 to 2.
                        IndiceMail = 0
                        For Each r As DataRow In Rows
                            ReDim Preserve infoMail.Mails(IndiceMail)
                            infoMail.Mails(IndiceMail) = New EmailInfo
                            ' A null DirecElec, which the loader leaves when no .direc file
                            ' matched the invoice, becomes an empty address.
                            infoMail.Mails(IndiceMail).Email = Nz(r("DirecElec"), String.Empty)

                            If Length(FormMail.Asunto) > 0 Then
                                infoMail.Mails(IndiceMail).Asunto = FormMail.Asunto
                            Else
                                ' The fallback subject for each invoice is "Factura: " followed by
                                ' the invoice number, the customer name (empty if null) and the
                                ' issuing company.
                                infoMail.Mails(IndiceMail).Asunto = "Factura: " & r("Factura") & " / " & Nz(r("RazonSocial"), String.Empty) & " / Emitida por: " & DtDatosEmp.Rows(0)("DescEmpresa")
                            End If

                            infoMail.Mails(IndiceMail).Mensaje = FormMail.Mensaje
                            ' The attachment is the full path of the signed file in the Pendientes
                            ' tree. TareasPendientesPDF treats each logged ExtraInfo as a path of
                            ' this same form.
                            infoMail.Mails(IndiceMail).FicheroAdjunto = r("NombreFichero")
                            infoMail.Mails(IndiceMail).FicheroMensaje = FormMail.FicheroMensaje
                            IndiceMail += 1
                        Next

                        Dim StrMsg As String
                        Dim StrTitle As String

                        StrMsg = "Se están enviando electrónicamente las facturas..."
                        StrTitle = "Enviado Facturas"

                        ' The progress form runs FactElecCorreo.Correos.SendMail through the
                        ' EnviarFacturasPDF delegate, with infoMail as its only argument, and
                        ' returns the process log.
                        LogPrc = New FrmProgresoProceso().Start(New EnviarFacturasPDF(AddressOf FactElecCorreo.Correos.SendMail), New Object() {infoMail}, StrMsg, StrTitle)

                        ' Files are moved and headers updated from the log first, and the log then
                        ' goes to TratarMailLog. Only the pending grid is reloaded here; the sent
                        ' grid refreshes on the next query.
                        TareasPendientesPDF(LogPrc)

                        FactElecCorreo.Correos.TratarMailLog(LogPrc)

                        LoadDatosFicherosPDF()
                    End If

                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe Seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Follows the same flow as AccionEnviarFactElecPDF, applied to the XML pending grid. The
    ''' differences are the address layout of the default body, the delegate type used for sending,
    ''' and the post-send step, which calls TareasPendientesXML and reloads the XML grid.
    ''' </summary>
    Private Sub AccionEnviarFactElecXML()
        Dim Dt As DataTable
        Dim Rows() As DataRow
        Dim DtDatosEmp As DataTable

        Dt = GrdPendientesXML.DataSource

        Dt.AcceptChanges()
        Rows = Dt.Select("Check = 1", "Factura")

        If Rows.Length > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea enviar electrónicamente a sus destinatarios los ficheros seleccionados?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim Filtro As New Cyrinex.Expertis.Business.General.Correos.DataCorreos("FacturaVentaCabecera", ExpertisApp.Token.UserID)
                Dim Datos As SmtpServerInfo

                Datos = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Cyrinex.Expertis.Business.General.Correos.LoadSmtpServerInfo, Filtro)

                ''CADENA DE ENVÍO
                Dim FormMail As New frmSendMail

                ''Dar de alta un mail por cada factura
                For Each r As DataRow In Rows
                    FormMail.Para &= r("DirecElec") & "; "
                Next

                DtDatosEmp = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

                ''Asunto
                If Length(Datos.Asunto) > 0 Then
                    FormMail.Asunto = Datos.Asunto
                End If

                ''Cuerpo
                If Length(Datos.Cuerpo) > 0 Then
                    FormMail.FicheroMensaje = Datos.Cuerpo
                Else
                    Dim StrTexto As String

                    StrTexto = "Estimado Cliente," & vbCrLf
                    StrTexto &= "Adjunto a este correo encontrará un nuevo documento de factura enviado por parte de " & DtDatosEmp.Rows(0)("DescEmpresa") & vbCrLf & vbCrLf & vbCrLf
                    StrTexto &= "Saludos Cordiales." & vbCrLf
                    StrTexto &= DtDatosEmp.Rows(0)("DescEmpresa") & vbCrLf
                    StrTexto &= DtDatosEmp.Rows(0)("Direccion") & vbCrLf
                    StrTexto &= DtDatosEmp.Rows(0)("CodPostal") & " " & DtDatosEmp.Rows(0)("Poblacion") & ", " & DtDatosEmp.Rows(0)("Provincia") & vbCrLf
                    StrTexto &= "Teléfono: " & DtDatosEmp.Rows(0)("Telefono") & vbCrLf
                    StrTexto &= "Fax: " & DtDatosEmp.Rows(0)("Fax") & vbCrLf
                    StrTexto &= "Mail: " & DtDatosEmp.Rows(0)("EMail")
                    FormMail.Mensaje = StrTexto
                End If

                FormMail.VerAdjunto = False
                FormMail.VerPara = True
                FormMail.EditarPara = False
                FormMail.VerFichero = True
                If FormMail.ShowDialog() = DialogResult.OK Then

                    Dim LogPrc As LogProcess

                    Dim FormPassw As FrmPassword
                    FormPassw = New FrmPassword
                    FormPassw.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"
                    FormPassw.DatosInfo = Datos
                    If FormPassw.ShowDialog() = DialogResult.OK Then

                        Dim infoMail As New MailOptionsInfo
                        infoMail.SmtpServerConfig = FormPassw.DatosInfo

                        ''Dar de alta un mail por cada factura
                        Dim IndiceMail As Integer
                        IndiceMail = 0
                        For Each r As DataRow In Rows
                            ReDim Preserve infoMail.Mails(IndiceMail)
                            infoMail.Mails(IndiceMail) = New EmailInfo
                            infoMail.Mails(IndiceMail).Email = Nz(r("DirecElec"), String.Empty)

                            If Length(FormMail.Asunto) > 0 Then
                                infoMail.Mails(IndiceMail).Asunto = FormMail.Asunto
                            Else
                                infoMail.Mails(IndiceMail).Asunto = "Factura: " & r("Factura") & " / " & Nz(r("RazonSocial"), String.Empty) & " / Emitida por: " & DtDatosEmp.Rows(0)("DescEmpresa")
                            End If

                            infoMail.Mails(IndiceMail).Mensaje = FormMail.Mensaje
                            infoMail.Mails(IndiceMail).FicheroAdjunto = r("NombreFichero")
                            infoMail.Mails(IndiceMail).FicheroMensaje = FormMail.FicheroMensaje
                            IndiceMail += 1
                        Next

                        Dim StrMsg As String
                        Dim StrTitle As String

                        StrMsg = "Se están enviando electrónicamente las facturas..."
                        StrTitle = "Enviado Facturas"

                        ' Sends through the same SendMail routine as the PDF path; only the
                        ' delegate type differs.
                        LogPrc = New FrmProgresoProceso().Start(New EnviarFacturasXML(AddressOf FactElecCorreo.Correos.SendMail), New Object() {infoMail}, StrMsg, StrTitle)

                        TareasPendientesXML(LogPrc)

                        FactElecCorreo.Correos.TratarMailLog(LogPrc)

                        LoadDatosFicherosXML()
                    End If

                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe Seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Signs the checked unsigned PDFs. The selected rows are copied into a new table so the
    ''' signing routine receives only them. The signature log is then processed and the unsigned
    ''' grid reloaded; the pending grid of signed files is not reloaded here.
    ''' </summary>
    Private Sub AccionComprobarFirmarFactPDF()
        Dim Dt As DataTable
        Dim Rows() As DataRow

        Dt = GrdSinFirmarPDF.DataSource

        Dt.AcceptChanges()
        ' No sort order is given, so signing follows the table's row order.
        Rows = Dt.Select("Check = 1")

        If Rows.Length > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea lanzar la comprobación y firma de los ficheros pdf pendientes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim Data As DataTable
                ' Clone copies only the schema. Adding each ItemArray creates independent rows and
                ' leaves the grid's table untouched, and AcceptChanges marks the copies as
                ' unchanged.
                Data = Dt.Clone
                For Each r As DataRow In Rows
                    Data.Rows.Add(r.ItemArray())
                Next
                Data.AcceptChanges()

                Dim LogPrc As LogProcess

                Dim StrMsg As String
                Dim StrTitle As String

                StrMsg = "La Comprobación y Firma de pdfs se está realizando."
                StrTitle = "Lanzando Comprobación / Firma Pdfs"

                ' The arguments are the copied table and the name of its column holding each
                ' file's full path, matching the FirmarFicherosPDF delegate signature.
                LogPrc = New FrmProgresoProceso().Start(New FirmarFicherosPDF(AddressOf FacturacionElectronica.FirmarFicherosPDF), New Object() {Data, "NombreFichero"}, StrMsg, StrTitle)

                FacturacionElectronica.TratarFirmasLog(LogPrc)

                LoadDatosFicherosSinFirmarPDF()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe Seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' XML counterpart of AccionComprobarFirmarFactPDF; it reads the unsigned XML grid and calls
    ''' FirmarFicherosXML.
    ''' </summary>
    Private Sub AccionComprobarFirmarFactXML()
        Dim Dt As DataTable
        Dim Rows() As DataRow

        Dt = GrdSinFirmarXML.DataSource

        Dt.AcceptChanges()
        Rows = Dt.Select("Check = 1")

        If Rows.Length > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea lanzar la comprobación y firma de los ficheros Xml pendientes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim Data As DataTable
                Data = Dt.Clone
                For Each r As DataRow In Rows
                    Data.Rows.Add(r.ItemArray())
                Next
                Data.AcceptChanges()

                Dim LogPrc As LogProcess

                Dim StrMsg As String
                Dim StrTitle As String

                StrMsg = "La Comprobación y Firma de Xmls se está realizando."
                StrTitle = "Lanzando Comprobación / Firma Xmls"

                LogPrc = New FrmProgresoProceso().Start(New FirmarFicherosXML(AddressOf FacturacionElectronica.FirmarFicherosXML), New Object() {Data, "NombreFichero"}, StrMsg, StrTitle)

                FacturacionElectronica.TratarFirmasLog(LogPrc)

                LoadDatosFicherosSinFirmarXML()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe Seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Collects matching files from each immediate subfolder of Directorio, which in practice are
    ''' the year folders. Files lying directly in Directorio, and in deeper levels, are not
    ''' searched. StrFiles receives the matches of StrNomFich and StrDirec the matches of
    ''' StrNomFichDirec, in the folder order GetDirectories returns.
    ''' </summary>
    Private Function LoadFicherosDirec(ByVal Directorio As String, ByVal StrNomFich As String, ByVal StrNomFichDirec As String) As DataDirecFicheros
        Dim StrDirAux() As String
        Dim StrDirecOK() As String
        Dim StrFicherosOK() As String
        Dim DataFicheros As DataDirecFicheros

        StrDirAux = IO.Directory.GetDirectories(Directorio)

        ' ReDim to -1 gives empty arrays rather than Nothing, so callers read a Length of 0 when
        ' no folder or file exists.
        ReDim DataFicheros.StrDirec(-1)
        ReDim DataFicheros.StrFiles(-1)

        For Each Dir As String In StrDirAux
            StrFicherosOK = IO.Directory.GetFiles(Dir, StrNomFich)
            StrDirecOK = IO.Directory.GetFiles(Dir, StrNomFichDirec)

            For Each Fich As String In StrFicherosOK
                ' Each match grows the array by one: ReDim to the current Length adds a slot,
                ' which is then filled at Length - 1.
                ReDim Preserve DataFicheros.StrFiles(DataFicheros.StrFiles.Length)
                DataFicheros.StrFiles(DataFicheros.StrFiles.Length - 1) = Fich
            Next

            For Each Dir2 As String In StrDirecOK
                ReDim Preserve DataFicheros.StrDirec(DataFicheros.StrDirec.Length)
                DataFicheros.StrDirec(DataFicheros.StrDirec.Length - 1) = Dir2
            Next
        Next

        Return DataFicheros
    End Function

    ''' <summary>
    ''' Builds the pending PDF table from the signed files, *_S.pdf, under Pendientes, pairing each
    ''' with its .direc file to get the recipient. Pendientes is created if missing, so the scan
    ''' also works on a first run.
    ''' </summary>
    Private Sub LoadDatosFicherosPDF()
        Dim StrFicheros() As String
        Dim StrFichDirec() As String
        Dim Dt As DataTable
        Dim IncProgress As Integer

        If Not IO.Directory.Exists(MStrDirFactPDF & "Pendientes") Then
            IO.Directory.CreateDirectory(MStrDirFactPDF & "Pendientes")
        End If

        Dim DataFicheros As DataDirecFicheros = LoadFicherosDirec(MStrDirFactPDF & "Pendientes\", "*_S.pdf", "*.direc")
        StrFicheros = DataFicheros.StrFiles
        StrFichDirec = DataFicheros.StrDirec

        ' The send action reads DirecElec, Factura, RazonSocial and NombreFichero from these
        ' columns; the address editor reads FicheroDirec and FechaCreacion.
        Dt = New DataTable("FactElec")
        Dt.Columns.Add("Check", GetType(Boolean))
        Dt.Columns.Add("FechaCreacion", GetType(Date))
        Dt.Columns.Add("NombreFichero", GetType(String))
        Dt.Columns.Add("DirecElec", GetType(String))
        Dt.Columns.Add("Factura", GetType(String))
        Dt.Columns.Add("FicheroDirec", GetType(String))
        Dt.Columns.Add("RazonSocial", GetType(String))
        Dt.Columns.Add("FechaCreacionPDF", GetType(Date))

        IncProgress = 100 / IIf(StrFicheros.Length > 0, StrFicheros.Length, 1)

        For n As Integer = 0 To StrFicheros.Length - 1
            Dim Fila As DataRow

            Fila = Dt.NewRow
            ' Every row starts unchecked, so nothing is sent until the user marks rows.
            Fila("Check") = False
            ' The invoice number lies between the first underscore and the last "_S.". Because
            ' IndexOf searches the full path, the folder part must contain no underscore. For
            ' example, a file named DDMMYYYY_A100_S.pdf yields A100.
            Fila("Factura") = StrFicheros(n).Substring(StrFicheros(n).IndexOf("_") + 1, StrFicheros(n).LastIndexOf("_S.") - StrFicheros(n).IndexOf("_") - 1)

            Dim dtFact As DataTable
            Dim BE As New FacturaVentaCabecera()

            ' RazonSocial comes from the first header with that invoice number and stays null when
            ' none is found.
            dtFact = BE.Filter(New FilterItem("NFactura", FilterOperator.Equal, Fila("Factura")))
            If Not dtFact Is Nothing AndAlso dtFact.Rows.Count > 0 Then
                Fila("RazonSocial") = dtFact.Rows(0)("RazonSocial")
            End If

            Dim FechaCreacion As Date

            ' The first eight characters of the file name are read as day, month and year, at
            ' offsets +1, +3 and +5 after the last backslash, with lengths 2, 2 and 4. Non-digits
            ' or an impossible date in those positions make the conversion or the Date constructor
            ' fail.
            FechaCreacion = New Date(StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 5, 4), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 3, 2), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 1, 2))
            Fila("FechaCreacion") = FechaCreacion
            Fila("NombreFichero") = StrFicheros(n)
            ' Looks for the .direc file whose name, from after the last backslash to the first
            ' underscore, equals the invoice number. The address is the text between "Factura_"
            ' and ".direc", so A100_<address>.direc gives <address>. The first match wins; rows
            ' without a match keep FicheroDirec and DirecElec null.
            For n1 As Integer = 0 To StrFichDirec.Length - 1
                If StrFichDirec(n1).Substring(StrFichDirec(n1).LastIndexOf("\") + 1, StrFichDirec(n1).IndexOf("_") - StrFichDirec(n1).LastIndexOf("\") - 1) = Fila("Factura") Then
                    Fila("FicheroDirec") = StrFichDirec(n1)
                    Fila("DirecElec") = StrFichDirec(n1).Substring(StrFichDirec(n1).IndexOf(Fila("Factura") & "_") + Length(Fila("Factura") & "_"), StrFichDirec(n1).LastIndexOf(".direc") - StrFichDirec(n1).IndexOf(Fila("Factura") & "_") - Length(Fila("Factura") & "_"))
                    Exit For
                End If
            Next
            'PDF
            Fila("FechaCreacionPDF") = IO.File.GetCreationTime(Fila("NombreFichero"))

            Dt.Rows.Add(Fila)
        Next

        Dt.AcceptChanges()

        GrdPendientesPDF.AddCheckColumnToDataSource(Dt)
        GrdPendientesPDF.DataSource = Dt
        GrdPendientesPDF.KeyField = "IDFactura"
    End Sub

    ''' <summary>
    ''' XML counterpart of LoadDatosFicherosPDF. Signed files are *_S.xsig, no customer name is
    ''' looked up, and the file's creation time goes to FechaCreacionXML.
    ''' </summary>
    Private Sub LoadDatosFicherosXML()
        Dim StrFicheros() As String
        Dim StrFichDirec() As String
        Dim Dt As DataTable
        Dim IncProgress As Integer

        If Not IO.Directory.Exists(MStrDirFactXML & "Pendientes") Then
            IO.Directory.CreateDirectory(MStrDirFactXML & "Pendientes")
        End If

        Dim DataFicheros As DataDirecFicheros = LoadFicherosDirec(MStrDirFactXML & "Pendientes\", "*_S.xsig", "*.direc")
        StrFicheros = DataFicheros.StrFiles
        StrFichDirec = DataFicheros.StrDirec

        Dt = New DataTable("FactElec")
        Dt.Columns.Add("Check", GetType(Boolean))
        Dt.Columns.Add("FechaCreacion", GetType(Date))
        Dt.Columns.Add("NombreFichero", GetType(String))
        Dt.Columns.Add("DirecElec", GetType(String))
        Dt.Columns.Add("Factura", GetType(String))
        Dt.Columns.Add("FicheroDirec", GetType(String))
        Dt.Columns.Add("FechaCreacionXML", GetType(Date))

        IncProgress = 100 / IIf(StrFicheros.Length > 0, StrFicheros.Length, 1)

        For n As Integer = 0 To StrFicheros.Length - 1
            Dim Fila As DataRow

            Fila = Dt.NewRow
            Fila("Check") = False
            Fila("Factura") = StrFicheros(n).Substring(StrFicheros(n).IndexOf("_") + 1, StrFicheros(n).LastIndexOf("_S.") - StrFicheros(n).IndexOf("_") - 1)
            Dim FechaCreacion As Date

            FechaCreacion = New Date(StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 5, 4), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 3, 2), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 1, 2))
            Fila("FechaCreacion") = FechaCreacion
            Fila("NombreFichero") = StrFicheros(n)
            For n1 As Integer = 0 To StrFichDirec.Length - 1
                If StrFichDirec(n1).Substring(StrFichDirec(n1).LastIndexOf("\") + 1, StrFichDirec(n1).IndexOf("_") - StrFichDirec(n1).LastIndexOf("\") - 1) = Fila("Factura") Then
                    Fila("FicheroDirec") = StrFichDirec(n1)
                    Fila("DirecElec") = StrFichDirec(n1).Substring(StrFichDirec(n1).IndexOf(Fila("Factura") & "_") + Length(Fila("Factura") & "_"), StrFichDirec(n1).LastIndexOf(".direc") - StrFichDirec(n1).IndexOf(Fila("Factura") & "_") - Length(Fila("Factura") & "_"))
                    Exit For
                End If
            Next
            Fila("FechaCreacionXML") = IO.File.GetCreationTime(Fila("NombreFichero"))

            Dt.Rows.Add(Fila)
        Next

        Dt.AcceptChanges()

        GrdPendientesXML.AddCheckColumnToDataSource(Dt)
        GrdPendientesXML.DataSource = Dt
        GrdPendientesXML.KeyField = "IDFactura"
    End Sub

    ''' <summary>
    ''' Lists the unsigned PDFs: every *.pdf in the year folders except names containing "_S.pdf".
    ''' It does not create Pendientes itself; it relies on LoadDatosFicherosPDF, which the query
    ''' handler calls first.
    ''' </summary>
    Private Sub LoadDatosFicherosSinFirmarPDF()
        Dim StrFicheros() As String
        Dim StrFichDirec() As String
        Dim IncProgress As Integer
        Dim Dt As DataTable

        Dim DataFicheros As DataDirecFicheros = LoadFicherosDirec(MStrDirFactPDF & "Pendientes\", "*.pdf", "*.direc")
        StrFicheros = DataFicheros.StrFiles
        StrFichDirec = DataFicheros.StrDirec

        Dt = New DataTable("FactElec")
        Dt.Columns.Add("Check", GetType(Boolean))
        Dt.Columns.Add("FechaCreacion", GetType(Date))
        Dt.Columns.Add("NombreFichero", GetType(String))
        Dt.Columns.Add("DirecElec", GetType(String))
        Dt.Columns.Add("Factura", GetType(String))
        Dt.Columns.Add("FicheroDirec", GetType(String))
        Dt.Columns.Add("FechaCreacionPDF", GetType(Date))

        IncProgress = 100 / IIf(StrFicheros.Length > 0, StrFicheros.Length, 1)

        For n As Integer = 0 To StrFicheros.Length - 1
            Dim Fila As DataRow

            If Not StrFicheros(n).Contains("_S.pdf") Then
                Fila = Dt.NewRow
                Fila("Check") = False
                ' Here the invoice number runs from the first underscore to the last dot, so
                ' DDMMYYYY_A100.pdf yields A100.
                Fila("Factura") = StrFicheros(n).Substring(StrFicheros(n).IndexOf("_") + 1, StrFicheros(n).LastIndexOf(".") - StrFicheros(n).IndexOf("_") - 1)
                Dim FechaCreacion As Date

                FechaCreacion = New Date(StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 5, 4), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 3, 2), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 1, 2))
                Fila("FechaCreacion") = FechaCreacion
                Fila("NombreFichero") = StrFicheros(n)
                For n1 As Integer = 0 To StrFichDirec.Length - 1
                    If StrFichDirec(n1).Substring(StrFichDirec(n1).LastIndexOf("\") + 1, StrFichDirec(n1).IndexOf("_") - StrFichDirec(n1).LastIndexOf("\") - 1) = Fila("Factura") Then
                        Fila("FicheroDirec") = StrFichDirec(n1)
                        Fila("DirecElec") = StrFichDirec(n1).Substring(StrFichDirec(n1).IndexOf(Fila("Factura") & "_") + Length(Fila("Factura") & "_"), StrFichDirec(n1).LastIndexOf(".direc") - StrFichDirec(n1).IndexOf(Fila("Factura") & "_") - Length(Fila("Factura") & "_"))
                        Exit For
                    End If
                Next
                Fila("FechaCreacionPDF") = IO.File.GetCreationTime(Fila("NombreFichero"))

                Dt.Rows.Add(Fila)
            End If
        Next

        Dt.AcceptChanges()

        GrdSinFirmarPDF.AddCheckColumnToDataSource(Dt)
        GrdSinFirmarPDF.DataSource = Dt
        GrdSinFirmarPDF.KeyField = "IDFactura"
    End Sub

    ''' <summary>
    ''' XML counterpart of LoadDatosFicherosSinFirmarPDF. It scans *.xml, skips names containing
    ''' "_S.xsig", and creates Pendientes itself if missing.
    ''' </summary>
    Private Sub LoadDatosFicherosSinFirmarXML()
        Dim StrFicheros() As String
        Dim StrFichDirec() As String
        Dim IncProgress As Integer
        Dim Dt As DataTable

        If Not IO.Directory.Exists(MStrDirFactXML & "Pendientes") Then
            IO.Directory.CreateDirectory(MStrDirFactXML & "Pendientes")
        End If

        Dim DataFicheros As DataDirecFicheros = LoadFicherosDirec(MStrDirFactXML & "Pendientes\", "*.xml", "*.direc")
        StrFicheros = DataFicheros.StrFiles
        StrFichDirec = DataFicheros.StrDirec

        Dt = New DataTable("FactElec")
        Dt.Columns.Add("Check", GetType(Boolean))
        Dt.Columns.Add("FechaCreacion", GetType(Date))
        Dt.Columns.Add("NombreFichero", GetType(String))
        Dt.Columns.Add("DirecElec", GetType(String))
        Dt.Columns.Add("Factura", GetType(String))
        Dt.Columns.Add("FicheroDirec", GetType(String))
        Dt.Columns.Add("FechaCreacionXML", GetType(Date))

        IncProgress = 100 / IIf(StrFicheros.Length > 0, StrFicheros.Length, 1)

        For n As Integer = 0 To StrFicheros.Length - 1
            Dim Fila As DataRow

            If Not StrFicheros(n).Contains("_S.xsig") Then
                Fila = Dt.NewRow
                Fila("Check") = False
                Fila("Factura") = StrFicheros(n).Substring(StrFicheros(n).IndexOf("_") + 1, StrFicheros(n).LastIndexOf(".") - StrFicheros(n).IndexOf("_") - 1)
                Dim FechaCreacion As Date

                FechaCreacion = New Date(StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 5, 4), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 3, 2), StrFicheros(n).Substring(StrFicheros(n).LastIndexOf("\") + 1, 2))
                Fila("FechaCreacion") = FechaCreacion
                Fila("NombreFichero") = StrFicheros(n)
                For n1 As Integer = 0 To StrFichDirec.Length - 1
                    If StrFichDirec(n1).Substring(StrFichDirec(n1).LastIndexOf("\") + 1, StrFichDirec(n1).IndexOf("_") - StrFichDirec(n1).LastIndexOf("\") - 1) = Fila("Factura") Then
                        Fila("FicheroDirec") = StrFichDirec(n1)
                        Fila("DirecElec") = StrFichDirec(n1).Substring(StrFichDirec(n1).IndexOf(Fila("Factura") & "_") + Length(Fila("Factura") & "_"), StrFichDirec(n1).LastIndexOf(".direc") - StrFichDirec(n1).IndexOf(Fila("Factura") & "_") - Length(Fila("Factura") & "_"))
                        Exit For
                    End If
                Next
                Fila("FechaCreacionXML") = IO.File.GetCreationTime(Fila("NombreFichero"))

                Dt.Rows.Add(Fila)
            End If
        Next

        Dt.AcceptChanges()

        GrdSinFirmarXML.AddCheckColumnToDataSource(Dt)
        GrdSinFirmarXML.DataSource = Dt
        GrdSinFirmarXML.KeyField = "IDFactura"
    End Sub

    ''' <summary>
    ''' Lists sent PDF invoices from the invoice headers rather than from disk. It takes the header
    ''' rows with DirecFacturaPDF set, which is the field name TareasPendientesPDF passes to
    ''' ActualizarDirecFactElec.
    ''' </summary>
    Private Sub LoadDatosFicherosEnviadosPDF()
        Dim Dt As DataTable, BeFact As DataTable
        Dim BE As New FacturaVentaCabecera()

        'Filtrarnos las Facturas Emitidas
        BeFact = BE.Filter(New IsNullFilterItem("DirecFacturaPDF", False))

        Dt = New DataTable("FactElec")
        Dt.Columns.Add("Factura", GetType(String))
        Dt.Columns.Add("FechaCreacion", GetType(Date))
        Dt.Columns.Add("NombreFichero", GetType(String))
        Dt.Columns.Add("FicheroDirec", GetType(String))
        Dt.Columns.Add("CorreoElec", GetType(String))
        Dt.Columns.Add("IDFactura", GetType(Integer))
        Dt.Columns.Add("Cliente", GetType(String))

        For Each r As DataRow In BeFact.Select
            Dim Fila As DataRow

            Fila = Dt.NewRow
            Fila("Factura") = r("NFactura")
            Dim FechaCreacion As Date

            ' The date comes from the file name of the stored path, DDMMYYYY at its start, as in
            ' the pending loaders. CStr is needed because the field arrives as Object.
            FechaCreacion = New Date(CStr(r("DirecFacturaPDF")).Substring(CStr(r("DirecFacturaPDF")).LastIndexOf("\") + 5, 4), CStr(r("DirecFacturaPDF")).Substring(CStr(r("DirecFacturaPDF")).LastIndexOf("\") + 3, 2), CStr(r("DirecFacturaPDF")).Substring(CStr(r("DirecFacturaPDF")).LastIndexOf("\") + 1, 2))
            Fila("FechaCreacion") = FechaCreacion
            Fila("NombreFichero") = r("DirecFacturaPDF")
            ' The recipient is the address saved on the header in DirecCorreoPDF, since the .direc
            ' file was deleted when the invoice was sent.
            Fila("CorreoElec") = r("DirecCorreoPDF")
            Fila("Cliente") = r("RazonSocial")
            Fila("IDFactura") = r("IDFactura")
            Dt.Rows.Add(Fila)
        Next

        Dt.AcceptChanges()
        GrdEnviadosPDF.DataSource = Dt
        GrdEnviadosPDF.KeyField = "IDFactura"
    End Sub

    ''' <summary>
    ''' XML counterpart, listing the headers with DirecFacturaXML set; it fills only the invoice
    ''' number, date and path.
    ''' </summary>
    Private Sub LoadDatosFicherosEnviadosXML()
        Dim Dt As DataTable, BeFact As DataTable
        Dim BE As New FacturaVentaCabecera()

        'Filtrarnos las Facturas Emitidas
        BeFact = BE.Filter(New IsNullFilterItem("DirecFacturaXML", False))

        Dt = New DataTable("FactElec")
        Dt.Columns.Add("Factura", GetType(String))
        Dt.Columns.Add("FechaCreacion", GetType(Date))
        Dt.Columns.Add("NombreFichero", GetType(String))
        Dt.Columns.Add("FicheroDirec", GetType(String))

        For Each r As DataRow In BeFact.Select
            Dim Fila As DataRow

            Fila = Dt.NewRow
            Fila("Factura") = r("NFactura")
            Dim FechaCreacion As Date

            FechaCreacion = New Date(CStr(r("DirecFacturaXML")).Substring(CStr(r("DirecFacturaXML")).LastIndexOf("\") + 5, 4), CStr(r("DirecFacturaXML")).Substring(CStr(r("DirecFacturaXML")).LastIndexOf("\") + 3, 2), CStr(r("DirecFacturaXML")).Substring(CStr(r("DirecFacturaXML")).LastIndexOf("\") + 1, 2))
            Fila("FechaCreacion") = FechaCreacion
            Fila("NombreFichero") = r("DirecFacturaXML")
            Dt.Rows.Add(Fila)
        Next

        Dt.AcceptChanges()
        GrdEnviadosXML.DataSource = Dt
        GrdEnviadosXML.KeyField = "IDFactura"
    End Sub

    ''' <summary>
    ''' Runs after a PDF send, for each created element in the log whose path still exists on disk.
    ''' It moves the file to the same path with Pendientes replaced by Enviados, deletes the
    ''' invoice's .direc file, and records the new path and the address on the invoice header.
    ''' Elements whose file no longer exists are skipped.
    ''' </summary>
    Private Sub TareasPendientesPDF(ByVal LogPrc As LogProcess)
        Dim BE As FacturaVentaCabecera
        Dim FileFact As IO.FileInfo
        Dim StrNombreFichero As String
        Dim StrRuta As String
        Dim StrFactura As String
        Dim DatosFact As FacturaVentaCabecera.DirectFactElecInfo

        For Each c As CreateElement In LogPrc.CreatedElements
            If IO.File.Exists(c.ExtraInfo) Then
                StrRuta = Replace(c.ExtraInfo, "Pendientes", "Enviados")
                ' The target year folder is created on first use. File.Move fails if a file with
                ' the same name already exists there.
                If Not IO.Directory.Exists(Strings.Left(StrRuta, StrRuta.LastIndexOf("\"))) Then
                    IO.Directory.CreateDirectory(Strings.Left(StrRuta, StrRuta.LastIndexOf("\")))
                End If
                IO.File.Move(c.ExtraInfo, StrRuta)

                ' Uses the same invoice-number parsing as the pending loader. It works on the
                ' original path string, which stays usable even though the file itself has already
                ' moved.
                StrFactura = c.ExtraInfo.Substring(c.ExtraInfo.IndexOf("_") + 1, c.ExtraInfo.LastIndexOf("_S.") - c.ExtraInfo.IndexOf("_") - 1)

                ' Searches the original year folder for files matching <invoice>*.direc and takes
                ' the first. Its name is kept to supply the address, and the file is then deleted.
                FileFact = New IO.FileInfo(IO.Directory.GetFiles(c.ExtraInfo.Substring(0, c.ExtraInfo.LastIndexOf("\")), StrFactura & "*.direc")(0))
                StrNombreFichero = FileFact.Name
                FileFact.Delete()

                BE = New FacturaVentaCabecera()
                Dim Dt As DataTable

                ' Headers are ordered newest first by FechaFactura. For PDF, only that first row
                ' is passed to ModificarGDFactura, together with the path as logged.
                Dt = BE.Filter(New FilterItem("NFactura", FilterOperator.Equal, StrFactura), "FechaFactura DESC")

                If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                    FacturacionElectronica.ModificarGDFactura(Dt.Rows(0).Item("IDFactura"), c.ExtraInfo)
                End If

                ' Dt is passed as it is. ActualizarDirecFactElec receives the names of the header
                ' fields to write, DirecFacturaPDF and DirecCorreoPDF, together with the Enviados
                ' path and the address.
                DatosFact = New FacturaVentaCabecera.DirectFactElecInfo
                DatosFact.DtFact = Dt
                DatosFact.StrCampoDirec = "DirecFacturaPDF"
                DatosFact.StrRuta = StrRuta
                DatosFact.StrCampoCorreo = "DirecCorreoPDF"
                ' The address is the part of the .direc file name between its first underscore and
                ' ".direc": A100_<address>.direc gives <address>.
                DatosFact.StrCorreo = StrNombreFichero.Substring(StrNombreFichero.IndexOf("_") + 1, StrNombreFichero.LastIndexOf(".direc") - StrNombreFichero.IndexOf("_") - 1)

                ExpertisApp.ExecuteTask(Of FacturaVentaCabecera.DirectFactElecInfo)(AddressOf FacturaVentaCabecera.ActualizarDirecFactElec, DatosFact)
            End If
        Next

    End Sub

    ''' <summary>
    ''' XML counterpart of TareasPendientesPDF, with two differences. ModificarGDFactura is called
    ''' for every header row with the invoice number, not only the newest, and the path is stored in
    ''' DirecFacturaXML.
    ''' </summary>
    Private Sub TareasPendientesXML(ByVal LogPrc As LogProcess)
        Dim BE As FacturaVentaCabecera
        Dim FileFact As IO.FileInfo
        Dim StrNombreFichero As String
        Dim StrRuta As String
        Dim StrFactura As String
        Dim DatosFact As FacturaVentaCabecera.DirectFactElecInfo

        For Each c As CreateElement In LogPrc.CreatedElements
            If IO.File.Exists(c.ExtraInfo) Then
                StrRuta = Replace(c.ExtraInfo, "Pendientes", "Enviados")
                If Not IO.Directory.Exists(Strings.Left(StrRuta, StrRuta.LastIndexOf("\"))) Then
                    IO.Directory.CreateDirectory(Strings.Left(StrRuta, StrRuta.LastIndexOf("\")))
                End If
                IO.File.Move(c.ExtraInfo, StrRuta)

                StrFactura = c.ExtraInfo.Substring(c.ExtraInfo.IndexOf("_") + 1, c.ExtraInfo.LastIndexOf("_S.") - c.ExtraInfo.IndexOf("_") - 1)

                FileFact = New IO.FileInfo(IO.Directory.GetFiles(c.ExtraInfo.Substring(0, c.ExtraInfo.LastIndexOf("\")), StrFactura & "*.direc")(0))
                StrNombreFichero = FileFact.Name
                FileFact.Delete()

                BE = New FacturaVentaCabecera()
                Dim Dt As DataTable

                Dt = BE.Filter(New FilterItem("NFactura", FilterOperator.Equal, StrFactura), "FechaFactura DESC")

                If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                    Dim Row As DataRow
                    ' Every header sharing the invoice number is passed, in the newest-first order
                    ' of the filter.
                    For Each Row In Dt.Select
                        FacturacionElectronica.ModificarGDFactura(Row.Item("IDFactura"), c.ExtraInfo)
                    Next
                End If

                DatosFact = New FacturaVentaCabecera.DirectFactElecInfo
                DatosFact.DtFact = Dt
                DatosFact.StrCampoDirec = "DirecFacturaXML"
                DatosFact.StrRuta = StrRuta
                DatosFact.StrCampoCorreo = "DirecCorreoPDF"
                DatosFact.StrCorreo = StrNombreFichero.Substring(StrNombreFichero.IndexOf("_") + 1, StrNombreFichero.LastIndexOf(".direc") - StrNombreFichero.IndexOf("_") - 1)

                ExpertisApp.ExecuteTask(Of FacturaVentaCabecera.DirectFactElecInfo)(AddressOf FacturaVentaCabecera.ActualizarDirecFactElec, DatosFact)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shared click logic for all six grids. A click on a cell or record selector of the
    ''' AbrirFichero column opens the row's file with its associated program. A click on the
    ''' DirecElec column header edits the current row's recipient address.
    ''' </summary>
    Private Sub AbrirFichero(ByVal GridClick As Janus.Windows.GridEX.GridEX)
        Dim Coord As Janus.Windows.GridEX.GridArea
        Dim Column As Janus.Windows.GridEX.GridEXColumn

        Coord = GridClick.HitTest()

        ' HitTest and ColumnFromPoint read the pointer position, so the branch taken depends on
        ' where the click landed.
        If Coord = Janus.Windows.GridEX.GridArea.Cell OrElse Coord = Janus.Windows.GridEX.GridArea.RecordSelector Then
            Column = GridClick.ColumnFromPoint()

            If Not Column Is Nothing Then
                Select Case Column.Key
                    Case "AbrirFichero"
                        Process.Start(GridClick.GetValue("NombreFichero"))
                End Select
            End If
        ElseIf Coord = Janus.Windows.GridEX.GridArea.Header Then
            Column = GridClick.ColumnFromPoint()

            If Not Column Is Nothing Then
                Select Case Column.Key
                    Case "DirecElec"
                        Dim FormMail As New FrmDirecMail
                        Dim Direccion As String

                        Direccion = Nz(GridClick.GetValue("DirecElec"), String.Empty)

                        FormMail.DireccionCorreo = Direccion

                        If FormMail.ShowDialog() = DialogResult.OK Then
                            ' The change is applied only for a non-empty address that differs from
                            ' the current one. Execute then reloads the grids so the renamed
                            ' .direc file is picked up.
                            If Length((FormMail.DireccionCorreo)) > 0 Then
                                If FormMail.DireccionCorreo <> Direccion Then
                                    CambiarDirecCorreo(GridClick, Nz(GridClick.GetValue("FicheroDirec"), String.Empty), Direccion, FormMail.DireccionCorreo)
                                    'cargar los ficheros y los enviados
                                    Execute()
                                End If
                            End If
                        End If
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores a new recipient by renaming the invoice's hidden .direc file, whose name carries the
    ''' address. With no existing file, an empty hidden one is created as Pendientes\&lt;year of
    ''' FechaCreacion&gt;\&lt;Factura&gt;_&lt;address&gt;.direc under the root of the active
    ''' file-type tab. Otherwise a file is written under the name obtained by replacing the old
    ''' address with the new one, the lines are copied across, and the old file is deleted. Either
    ''' way the grid row is updated and all checks are cleared.
    ''' </summary>
    Private Sub CambiarDirecCorreo(ByVal GridClick As Janus.Windows.GridEX.GridEX, ByVal StrFicheroDirec As String, ByVal StrCorreoAntiguo As String, ByVal StrCorreoNuevo As String)
        Dim StrFich As String
        Dim StrFichCambio As String
        Dim StrLine As String
        Dim SrFile As IO.StreamReader
        Dim SrWrFile As IO.StreamWriter

        If Length(StrFicheroDirec) = 0 Then
            ' The root is chosen by the outer tab: the PDF directory for TbFichPDF, the XML
            ' directory otherwise.
            StrFich = IIf(((TbcTipoFichero.SelectedTab).Key = "TbFichPDF"), MStrDirFactPDF, MStrDirFactXML)
            StrFich &= "Pendientes\" & CDate(GridClick.GetValue("FechaCreacion")).Year & "\" & GridClick.GetValue("Factura") & "_" & StrCorreoNuevo & ".direc"
            ' File.Create returns an open stream; closing it at once leaves an empty file that can
            ' then be marked Hidden.
            IO.File.Create(StrFich).Close()
            IO.File.SetAttributes(StrFich, IO.FileAttributes.Hidden)
            GridClick.SetValue("FicheroDirec", StrFich)
            GridClick.SetValue("DirecElec", StrCorreoNuevo)
        Else
            ' Replace acts on the whole path, so the old address should appear only in the
            ' file-name part.
            StrFichCambio = Replace(StrFicheroDirec, StrCorreoAntiguo, StrCorreoNuevo)
            SrWrFile = New IO.StreamWriter(StrFichCambio)
            SrFile = New IO.StreamReader(StrFicheroDirec)
            StrLine = SrFile.ReadLine()
            ' Lines are copied one by one, and copying stops once Length of the line just read is
            ' zero.
            While Length(StrLine) > 0
                SrWrFile.WriteLine(StrLine)
                StrLine = SrFile.ReadLine()
            End While
            SrWrFile.Close()
            SrFile.Close()
            ' The new file is hidden to match the created .direc files, and the old one is removed
            ' only after both streams are closed.
            IO.File.SetAttributes(StrFichCambio, IO.FileAttributes.Hidden)
            IO.File.Delete(StrFicheroDirec)
            GridClick.SetValue("FicheroDirec", StrFichCambio)
            GridClick.SetValue("DirecElec", StrCorreoNuevo)
        End If
        GridClick.UnCheckAllRecords()
    End Sub

#End Region

    ''' <summary>
    ''' Each activation hides the base form's filter, search, print, export and bulk-check commands;
    ''' marking is handled instead through CmdMarcar and CmdDesmarcar.
    ''' </summary>
    Private Sub CIFactElec_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        UiCommandManager1.CommandBars(0).Commands("ClearFilter").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("CheckAll").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("UncheckAll").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("ShowAllCheckedItems").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' The order matters. Paths come first, since the loaders and CambiarDirecCorreo use them.
    ''' Actions come next, since the tab handlers toggle them by caption. Then the settings load,
    ''' and Execute runs last to fill the grids.
    ''' </summary>
    Private Sub CIFactElec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadPath()
        LoadFormActions()
        LoadGridActions()
        LoadDatos()
        Execute()
    End Sub

    ''' <summary>
    ''' CmdMarcar and CmdDesmarcar set Check on every row of the unsigned or pending grid of the
    ''' visible tabs. The sent tabs are ignored, since their tables have no Check column. After each
    ''' change the table is committed and rebound so the grid shows the new values. Empty grids are
    ''' left as they are.
    ''' </summary>
    Private Sub UICommandManager1_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick
        Select Case e.Command.Key
            Case "CmdMarcar" 'Marcar Todos
                Select Case (TbcTipoFichero.SelectedTab).Key
                    Case "TbFichPDF"
                        Select Case (TbcFicherosPDF.SelectedTab).Key
                            Case "TabSinFirmarPDF"
                                If GrdSinFirmarPDF.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdSinFirmarPDF.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = True
                                    Next
                                    Dt.AcceptChanges()
                                    GrdSinFirmarPDF.DataSource = Dt
                                End If
                            Case "TabPendientesPDF"
                                If GrdPendientesPDF.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdPendientesPDF.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = True
                                    Next
                                    Dt.AcceptChanges()
                                    GrdPendientesPDF.DataSource = Dt
                                End If
                        End Select
                    Case "TbFichXML"
                        Select Case (TbcFicherosXML.SelectedTab).Key
                            Case "TabSinFirmarXML"
                                If GrdSinFirmarXML.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdSinFirmarXML.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = True
                                    Next
                                    Dt.AcceptChanges()
                                    GrdSinFirmarXML.DataSource = Dt
                                End If
                            Case "TabPendientesXML"
                                If GrdPendientesXML.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdPendientesXML.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = True
                                    Next
                                    Dt.AcceptChanges()
                                    GrdPendientesXML.DataSource = Dt
                                End If
                        End Select
                End Select
            Case "CmdDesmarcar"
                Select Case (TbcTipoFichero.SelectedTab).Key
                    Case "TbFichPDF"
                        Select Case (TbcFicherosPDF.SelectedTab).Key
                            Case "TabSinFirmarPDF"
                                If GrdSinFirmarPDF.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdSinFirmarPDF.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = False
                                    Next
                                    Dt.AcceptChanges()
                                    GrdSinFirmarPDF.DataSource = Dt
                                End If
                            Case "TabPendientesPDF"
                                If GrdPendientesPDF.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdPendientesPDF.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = False
                                    Next
                                    Dt.AcceptChanges()
                                    GrdPendientesPDF.DataSource = Dt
                                End If
                        End Select
                    Case "TbFichXML"
                        Select Case (TbcFicherosXML.SelectedTab).Key
                            Case "TabSinFirmarXML"
                                If GrdSinFirmarXML.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdSinFirmarXML.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = False
                                    Next
                                    Dt.AcceptChanges()
                                    GrdSinFirmarXML.DataSource = Dt
                                End If
                            Case "TabPendientesXML"
                                If GrdPendientesXML.RecordCount > 0 Then
                                    Dim Dt As DataTable
                                    Dt = GrdPendientesXML.DataSource
                                    For Each r As DataRow In Dt.Select
                                        r("Check") = False
                                    Next
                                    Dt.AcceptChanges()
                                    GrdPendientesXML.DataSource = Dt
                                End If
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' All six grids share one handler; AbrirFichero works out from the pointer position what was
    ''' clicked.
    ''' </summary>
    Private Sub GrdPendientes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdPendientesPDF.Click, GrdPendientesXML.Click, _
                                                                                                 GrdSinFirmarXML.Click, GrdSinFirmarPDF.Click, _
                                                                                                GrdEnviadosPDF.Click, GrdEnviadosXML.Click
        AbrirFichero(CType(sender, Janus.Windows.GridEX.GridEX))
    End Sub

    ''' <summary>
    ''' Switching file type shows only that type's send and sign actions. It then runs the inner-tab
    ''' handler with the matching inner tab control as sender, so the enabled state and the primary
    ''' grid follow that tab's current selection.
    ''' </summary>
    Private Sub TbcTipoFichero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbcTipoFichero.Click
        Select Case (TbcTipoFichero.SelectedTab).Key
            Case "TbFichPDF"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas PDF").Visible = Janus.Windows.UI.InheritableBoolean.True
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros PDF").Visible = Janus.Windows.UI.InheritableBoolean.True
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas XML").Visible = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros XML").Visible = Janus.Windows.UI.InheritableBoolean.False
                TbcFicherosPDF_Click(TbcFicherosPDF, e)
            Case "TbFichXML"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas PDF").Visible = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros PDF").Visible = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas XML").Visible = Janus.Windows.UI.InheritableBoolean.True
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros XML").Visible = Janus.Windows.UI.InheritableBoolean.True
                TbcFicherosPDF_Click(TbcFicherosXML, e)
        End Select
    End Sub

    ''' <summary>
    ''' Serves both inner tab controls. It enables only the action that fits the selected tab
    ''' (sending for the pending grid, signing for the unsigned grid, neither for the sent grid) and
    ''' makes that grid the form's primary object.
    ''' </summary>
    Private Sub TbcFicherosPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbcFicherosPDF.Click, TbcFicherosXML.Click
        ' Casting the sender to the engine's Tab type reads the selected tab of whichever control
        ' raised the click.
        Select Case CType(sender, Cyrinex.Expertis.Engine.UI.Tab).SelectedTab.Key
            Case "TabPendientesPDF"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas PDF").Enabled = Janus.Windows.UI.InheritableBoolean.True
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros PDF").Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(GrdPendientesPDF, True)
            Case "TabSinFirmarPDF"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas PDF").Enabled = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros PDF").Enabled = Janus.Windows.UI.InheritableBoolean.True
                SetCIPrimaryObject(GrdSinFirmarPDF, True)
            Case "TabEnviadosPDF"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas PDF").Enabled = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros PDF").Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(GrdEnviadosPDF, True)
            Case "TabPendientesXML"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas XML").Enabled = Janus.Windows.UI.InheritableBoolean.True
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros XML").Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(GrdPendientesXML, True)
            Case "TabSinFirmarXML"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas XML").Enabled = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros XML").Enabled = Janus.Windows.UI.InheritableBoolean.True
                SetCIPrimaryObject(GrdSinFirmarXML, True)
            Case "TabEnviadosXML"
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Enviar Facturas Electrónicas XML").Enabled = Janus.Windows.UI.InheritableBoolean.False
                UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Comprobar y Firmar ficheros XML").Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(GrdEnviadosXML, True)
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the three grids of the active file type only; the other type's grids keep their
    ''' previous content until their tab is active at a later query. The primary object is then set
    ''' to the grid of the visible inner tab, passing False, whereas the tab handler passes True.
    ''' </summary>
    Private Sub CIFactElect_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) _
    Handles Me.QueryExecuting
        Select Case (TbcTipoFichero.SelectedTab).Key
            Case "TbFichPDF"
                LoadDatosFicherosPDF()
                LoadDatosFicherosSinFirmarPDF()
                LoadDatosFicherosEnviadosPDF()
                Select Case (TbcFicherosPDF.SelectedTab).Key
                    Case "TabSinFirmarPDF"
                        SetCIPrimaryObject(GrdSinFirmarPDF, False)
                    Case "TabPendientesPDF"
                        SetCIPrimaryObject(GrdPendientesPDF, False)
                    Case "TabEnviadosPDF"
                        SetCIPrimaryObject(GrdEnviadosPDF, False)
                End Select
            Case "TbFichXML"
                LoadDatosFicherosXML()
                LoadDatosFicherosSinFirmarXML()
                LoadDatosFicherosEnviadosXML()
                Select Case (TbcFicherosXML.SelectedTab).Key
                    Case "TabSinFirmarXML"
                        SetCIPrimaryObject(GrdSinFirmarXML, False)
                    Case "TabPendientesXML"
                        SetCIPrimaryObject(GrdPendientesXML, False)
                    Case "TabEnviadosXML"
                        SetCIPrimaryObject(GrdEnviadosXML, False)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Whenever the records state leaves edit mode, it is set back. If that assignment raises this
    ''' event again, the test finds EditMode and does nothing.
    ''' </summary>
    Private Sub CIFactElect_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordStateChanged
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.EditMode Then
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.EditMode
        End If
    End Sub

    ''' <summary>
    ''' Result of LoadFicherosDirec. StrFiles holds the invoice files found and StrDirec the .direc
    ''' files; both start as empty arrays rather than Nothing.
    ''' </summary>
    Private Structure DataDirecFicheros
        Public StrFiles() As String
        Public StrDirec() As String
    End Structure

    ''' <summary>
    ''' These delegate types let FrmProgresoProceso.Start invoke the shared send routine. The
    ''' arguments travel as an Object array whose single element is the MailOptionsInfo.
    ''' </summary>
    Private Delegate Function EnviarFacturasPDF(ByVal data As MailOptionsInfo) As LogProcess
    Private Delegate Function EnviarFacturasXML(ByVal data As MailOptionsInfo) As LogProcess
    ''' <summary>
    ''' Signing delegates. The progress form passes the copied DataTable and the name of the column
    ''' holding the file paths, and each returns the LogProcess that TratarFirmasLog then reads.
    ''' </summary>
    Private Delegate Function FirmarFicherosPDF(ByVal Data As DataTable, ByVal StrCampoFichero As String) As LogProcess
    Private Delegate Function FirmarFicherosXML(ByVal Data As DataTable, ByVal StrCampoFichero As String) As LogProcess
End Class
