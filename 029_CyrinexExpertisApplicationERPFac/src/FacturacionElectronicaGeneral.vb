' Shared helpers for electronic invoicing. They build invoice file-name parts from dates and
' numbers, turn a LogProcess into a log table shown in the LogProcesos dialog, and pick and check
' a signing certificate from the current user's store. They also prepare and send invoice emails,
' create hidden .direc and .serie marker files, and keep the document-management (GD) records in
' step. The expected order is: the markers are created beside a pending invoice file,
' PrepararEnvioEmail fills the email array, and EnviarCorreos sends it.
' TareasPendientesEnvioCorreo then reads the send log, parses each sent file name to find the
' invoice, moves the file from Pendientes to Enviados, deletes the markers and updates the
' database. Option Compare Text makes every string = comparison here case-insensitive, including
' form names and document paths.
Option Compare Text

Imports System.Security.Cryptography
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports PDFSignDll.PDFFunctions
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE

Public Class FacturacionElectronicaGeneral

    ''' <summary>
    ''' Day, month and four-digit year with no separators, so day 7, month 9 and year yyyy give
    ''' "0709yyyy". GetFechaFacturaEnviada reads the same positions back: day from 0-1, month from
    ''' 2-3 and year from 4 on.
    ''' </summary>
    Const formatoFecha As String = "ddMMyyyy"

#Region "Methods Public"

    ''' <summary>
    ''' Returns only the year part of the date as text, for example "2024" when the year is 2024.
    ''' </summary>
    Public Shared Function GetYearOfDateString(ByVal fecha As Date) As String
        Return Convert.ToDateTime(fecha).Year.ToString
    End Function

    ''' <summary>
    ''' Produces the date prefix used in invoice and marker file names. TareasPendientesEnvioCorreo
    ''' searches for .direc files whose names start with this text.
    ''' </summary>
    Public Shared Function GetFormattedDate(ByVal fecha As Date) As String
        Return Convert.ToDateTime(fecha).ToString(formatoFecha)
    End Function

    ''' <summary>
    ''' Replaces both forward and back slashes with a single space, so "A/12\3" becomes "A 12 3".
    ''' GetEmailConfig repeats this replacement inline when it builds example subjects.
    ''' </summary>
    Public Shared Function TratarSimbolosEspeciales(ByVal texto As String) As String
        Return Replace(Replace(texto, "/", Space(1)), "\", Space(1))
    End Function

    ''' <summary>
    ''' Looks up the form registered for the program, then finds an open window with the same Name.
    ''' Only the first match is refreshed, and nothing happens when the form is not open.
    ''' </summary>
    Public Shared Sub ActionRefreshForm(ByVal ProgramID As System.Guid)
        Dim formPrograma As Form = ExpertisApp.GetForm(ProgramID)
        ' Si el formulario está abierto ...
        For Each openForm As Form In System.Windows.Forms.Application.OpenForms
            If formPrograma.Name = openForm.Name Then
                If TypeOf openForm Is SimpleMnto Then
                    ' Marks the loaded records as invalid before clicking Requery, so the form
                    ' reloads its data instead of keeping the cached rows.
                    CType(openForm, SimpleMnto).RecordsState = RecordsState.Invalid
                    CType(openForm, SimpleMnto).Requery.InvokeOnClick()

                ElseIf TypeOf openForm Is CIMnto Then
                    ' Clears the row selection before re-running the query, so no selection
                    ' survives the reload.
                    CType(openForm, CIMntoBase).UnCheckAllRecords()
                    CType(openForm, CIMntoBase).Execute()
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the SIISERIEFV parameter, which says whether invoice numbers in file names carry the
    ''' series as a prefix. When the parameter row is missing, the Boolean keeps its default and
    ''' False is returned.
    ''' </summary>
    Public Shared Function ConcatenarSerieFacturaVenta() As Boolean
        Dim concatenarSerie As Boolean
        Dim IdParametro As String() = {"SIISERIEFV"}
        Dim dtParam As DataTable = (New Parametro).Filter(New StringFilterItem("IDParametro", IdParametro(0)), Nothing, "Valor")
        If dtParam.Rows.Count <> 0 Then
            ' The stored Valor is converted implicitly to Boolean, so it must hold a value VB can
            ' convert.
            concatenarSerie = dtParam.Rows(0).Item("Valor")
        Else
            'No existe el parametro creado en la BBDD
        End If

        Return concatenarSerie
    End Function


    ''' <summary>
    ''' Grows the array by one slot and fills it. UBound needs CreatedElements to be an initialised
    ''' array; an empty array has upper bound -1, so the first element lands at index 0.
    ''' </summary>
    Public Shared Sub AddElementToLog(ByVal log As LogProcess, ByVal idElement As Integer, ByVal nElement As String)
        ReDim Preserve log.CreatedElements(UBound(log.CreatedElements) + 1)
        log.CreatedElements(UBound(log.CreatedElements)) = New CreateElement()
        log.CreatedElements(UBound(log.CreatedElements)).IDElement = idElement
        log.CreatedElements(UBound(log.CreatedElements)).NElement = nElement
    End Sub

    ''' <summary>
    ''' Same growth pattern as AddElementToLog, applied to Errors. Errors must also be an
    ''' initialised array, possibly empty, before the first call.
    ''' </summary>
    Public Shared Sub AddErrorToLog(ByVal log As LogProcess, ByVal element As String, ByVal errorMessage As String)
        ReDim Preserve log.Errors(UBound(log.Errors) + 1)
        log.Errors(UBound(log.Errors)) = New ClassErrors()
        log.Errors(UBound(log.Errors)).Elements = element
        log.Errors(UBound(log.Errors)).MessageError = errorMessage
    End Sub

#End Region
#Region "Methods Public Log"

    ''' <summary>
    ''' Returns the log table without showing it, so the caller decides when to display it. Rows for
    ''' created elements come first, followed by the rows for errors.
    ''' </summary>
    Public Shared Function TratarGenerarFacturasPdfLog(ByVal LogPrc As LogProcess) As DataTable
        Dim LogData As DataTable = CommonMembers.CrearLogDataSource

        Dim strMsg As String = ExpertisApp.Traslate("Fichero PDF de Factura creado correctamente:")
        TratarElementosCreados(LogPrc, strMsg, LogData)

        strMsg = ExpertisApp.Traslate("Fallo en el proceso de generación del fichero PDF de la factura:")
        TratarElementosConErrores(LogPrc, strMsg, LogData)

        Return LogData
    End Function

    Public Shared Function TratarGenerarFacturasXmlLog(ByVal LogPrc As LogProcess) As DataTable
        Dim LogData As DataTable = CommonMembers.CrearLogDataSource

        Dim strMsg As String = ExpertisApp.Traslate("Fichero XML de Factura/s de Cliente creado correctamente:")
        TratarElementosCreados(LogPrc, strMsg, LogData)

        strMsg = ExpertisApp.Traslate("Fallo en el proceso de generación del fichero XML de Factura/s de Cliente:")
        TratarElementosConErrores(LogPrc, strMsg, LogData)

        Return LogData
    End Function

    ''' <summary>
    ''' Unlike the PDF and XML variants, this builds the table and opens the log dialog at once.
    ''' </summary>
    Public Shared Sub TratarFirmasLog(ByVal LogPrc As LogProcess)
        Dim LogData As DataTable = CommonMembers.CrearLogDataSource

        Dim strMsg As String = ExpertisApp.Traslate("Fichero firmado correctamente:")
        TratarElementosCreados(LogPrc, strMsg, LogData)
        strMsg = ExpertisApp.Traslate("Fallo de Firma de fichero:")
        TratarElementosConErrores(LogPrc, strMsg, LogData)

        MostrarLog(LogData)
    End Sub

    Public Shared Sub TratarLogFacturasEliminadas(ByVal log As LogProcess)
        Dim LogData As DataTable = CommonMembers.CrearLogDataSource

        Dim strMsg As String = ExpertisApp.Traslate("Factura electrónica eliminada correctamente:")
        TratarElementosCreados(log, strMsg, LogData)

        strMsg = ExpertisApp.Traslate("Se ha producido un error en la eliminación de la factura electrónica:")
        TratarElementosConErrores(log, strMsg, LogData)

        MostrarLog(LogData)
    End Sub

    ''' <summary>
    ''' Adds one row per created element. A non-empty ExtraInfo replaces the default message;
    ''' TareasPendientesEnvioCorreo sets it to "Correo enviado a: ..." so the row shows who received
    ''' the mail. A Nothing array adds no rows.
    ''' </summary>
    Private Shared Sub TratarElementosCreados(ByVal logProceso As LogProcess, ByVal message As String, ByVal datosLog As DataTable)
        If logProceso.CreatedElements IsNot Nothing Then
            For Each newElement As CreateElement In logProceso.CreatedElements
                Dim logDataRow As DataRow = datosLog.NewRow
                If Length(newElement.ExtraInfo) Then
                    logDataRow("ElementsCreated") = newElement.ExtraInfo
                Else
                    logDataRow("ElementsCreated") = message & Space(1) & newElement.NElement
                End If

                datosLog.Rows.Add(logDataRow)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Each error fills three columns: the prefixed message, the bare element name as the location,
    ''' and the error text. These column names must exist in the table from
    ''' CommonMembers.CrearLogDataSource.
    ''' </summary>
    Private Shared Sub TratarElementosConErrores(ByVal logProceso As LogProcess, ByVal message As String, ByVal datosLog As DataTable)
        If logProceso.Errors IsNot Nothing Then
            For Each newElementError As ClassErrors In logProceso.Errors
                Dim logDataRow As DataRow = datosLog.NewRow
                logDataRow("ElementsCreated") = message & Space(1) & newElementError.Elements
                logDataRow("LocationError") = newElementError.Elements
                logDataRow("Message") = newElementError.MessageError
                datosLog.Rows.Add(logDataRow)
            Next
        End If
    End Sub

    Public Shared Sub MostrarLog(ByVal datosLog As DataTable)
        Dim f As New LogProcesos
        f.DataSource = datosLog
        ' Opens the dialog modally, so the calling process waits until the user closes the log.
        f.ShowDialog()
    End Sub

#End Region

#Region "Methods Public Certificados Digitales"

    ''' <summary>
    ''' When the "use last certificate" preference is on, tries the saved serial number first.
    ''' Otherwise, or when the serial is not found, the user picks from the dialog. A certificate
    ''' that fails verification is still returned, and the problem is only recorded in the log. The
    ''' serial is saved only when the certificate is accepted or verification is skipped.
    ''' </summary>
    Public Overloads Shared Function GetCertificateX509_2(ByVal log As LogProcess, Optional ByVal verificar As Boolean = True) As X509Certificate2
        Dim objStore As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        objStore.Open(OpenFlags.ReadOnly)

        Dim fromCollections As X509CertificateCollection = Nothing
        Dim cert As X509Certificate2 = Nothing

        ' verificamos la preferencia de usar el ultimo certificado digital seleccionado
        Dim PreferirUltimoCertificado As Boolean = ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf FacturaElec.GetUseLastCert, Nothing)

        If PreferirUltimoCertificado Then
            Dim lastCertID As String = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf FacturaElec.GetLastCerID, Nothing)

            If Length(lastCertID) > 0 Then
                ' Find returns an empty collection, not Nothing, when the saved serial is not
                ' installed; the selection dialog below is then shown as when no serial is saved.
                fromCollections = objStore.Certificates.Find(X509FindType.FindBySerialNumber, lastCertID, False)
            End If
        End If

        ' si como resulatdo del proceso anterior se obtuvo una colección nula o vacía se 
        ' pregunta al cliente por el certificado que desea utilizar
        If fromCollections Is Nothing OrElse fromCollections.Count = 0 Then
            ' Cancelling the dialog gives an empty collection. That leaves cert as Nothing and
            ' leads to the "no signature selected" log entry.
            fromCollections = X509Certificate2UI.SelectFromCollection(objStore.Certificates, ExpertisApp.Traslate("Certificados Instalados"), ExpertisApp.Traslate("Seleccione un Certificado"), X509SelectionFlag.SingleSelection)
        End If

        If Not fromCollections Is Nothing AndAlso fromCollections.Count > 0 Then
            ' SingleSelection allows at most one certificate, so item 0 is the user's choice or
            ' the serial-number match.
            cert = CType(fromCollections.Item(0), X509Certificate2)

            If verificar Then
                ' verificamos el certificado digital seleccionado
                Dim isVerify = VerificarCertificado(cert, False)

                If Length(isVerify) = 0 Then
                    ' guardamos el numero de serie del utlimo certificado seleccionado
                    If PreferirUltimoCertificado Then ExpertisApp.ExecuteTask(Of String)(AddressOf FacturaElec.SaveLastCerID, cert.SerialNumber)
                Else
                    AddErrorToLog(log, ExpertisApp.Traslate("Firma Digital"), isVerify)
                End If
            Else
                ' guardamos el numero de serie del utlimo certificado seleccionado
                If PreferirUltimoCertificado Then ExpertisApp.ExecuteTask(Of String)(AddressOf FacturaElec.SaveLastCerID, cert.SerialNumber)
            End If
        End If

        ' The store is closed before returning; the X509Certificate2 object already taken from it
        ' is still returned to the caller.
        objStore.Close()

        ' An error is logged only when no certificate was chosen. A failed verification has
        ' already added its own entry above.
        If cert Is Nothing Then
            AddErrorToLog(log, ExpertisApp.Traslate("Firma Digital"), ExpertisApp.Traslate("No se ha seleccionado una firma digital para el proceso."))
        End If

        Return cert
    End Function

    ''' <summary>
    ''' Turns the PDFSign verification status into text. The four accepted statuses, which include a
    ''' certificate close to expiry, return an empty string. Every other status returns a message,
    ''' so callers test for length 0 to mean valid.
    ''' </summary>
    Public Shared Function VerificarCertificado(ByVal Cert As X509Certificate2, Optional ByVal BlnReturnCorrectMessage As Boolean = True) As String
        Dim objPdfSign As New PDFSign
        Dim estadoCertificado As DigitalCertificateStatus = objPdfSign.VerifyDigitalCertificate(Cert)
        Select Case estadoCertificado
            Case DigitalCertificateStatus.Trusted, DigitalCertificateStatus.TimeStamped, DigitalCertificateStatus.NoProblem, DigitalCertificateStatus.CertificateAboutToBeExpired
                Return String.Empty
            Case Else
                ' The "|" placeholders are filled in order: issuer, two line breaks, then the
                ' status name.
                Return ExpertisApp.Traslate("Validación de Certificado: |.|||", Cert.Issuer, Environment.NewLine, Environment.NewLine, estadoCertificado.ToString)
        End Select
    End Function

#End Region

    ''' <summary>
    ''' Loads the SMTP settings tied to the FacturaVentaCabecera entity for the logged-in user.
    ''' </summary>
    Public Shared Function GetSmtpServerInfo() As SmtpServerInfo
        Return ExpertisApp.ExecuteTask(Of Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Business.General.Correos.LoadSmtpServerInfo, _
                                                                               New Business.General.Correos.DataCorreos("FacturaVentaCabecera", ExpertisApp.Token.UserID))
    End Function

    ''' <summary>
    ''' Sets up the send dialog. A configured subject or body always wins; otherwise defaults are
    ''' built from the invoice and the first company row. For a batch, the subject and recipient are
    ''' hidden and only an example subject is shown, because PrepararEnvioEmail builds each
    ''' invoice's subject and address itself. datEmpresa must have at least one row.
    ''' </summary>
    Public Shared Function GetEmailConfig(ByVal configuracionSmtp As SmtpServerInfo, ByVal esFacturae As Boolean, ByVal campoFactura As String, ByVal razonSocial As String, ByVal campoEmail As String, ByVal datEmpresa As DataTable, ByVal facturaUnica As Boolean) As frmSendMail
        Dim formSendMail As New frmSendMail

        ' montamos el Asunto del mensaje
        If Length(configuracionSmtp.Asunto) > 0 Then
            formSendMail.Asunto = configuracionSmtp.Asunto
        Else
            If facturaUnica Then
                Dim numeroFactura = Replace(Replace(campoFactura, "/", Space(1)), "\", Space(1))
                formSendMail.Asunto = ExpertisApp.Traslate("Factura: | / | / Emitida por: |", numeroFactura, razonSocial, datEmpresa.Rows(0).Item("DescEmpresa"))
            Else
                formSendMail.AsuntoTexto = "Asunto Ejem:"
                formSendMail.VerAsunto = False
                Dim numeroFactura = Replace(Replace(campoFactura, "/", Space(1)), "\", Space(1))
                ' Shown only as an example: with several invoices, the real subject is rebuilt per
                ' invoice from that invoice's number and customer.
                formSendMail.AsuntoEjemplo = ExpertisApp.Traslate("Factura: | / | / Emitida por: |", numeroFactura, razonSocial, datEmpresa.Rows(0).Item("DescEmpresa"))
            End If
        End If

        If Length(configuracionSmtp.Cuerpo) > 0 Then
            ' A configured body is passed as a message file reference rather than as literal text
            ' in Mensaje.
            formSendMail.FicheroMensaje = configuracionSmtp.Cuerpo
        Else

            formSendMail.Mensaje = CrearCuerpoMensaje(datEmpresa)
        End If
        formSendMail.VerAdjunto = False
        formSendMail.VerFichero = True

        If facturaUnica Then
            formSendMail.VerPara = True
            formSendMail.EditarPara = True
            formSendMail.Para = campoEmail
        Else
            formSendMail.VerPara = False
            formSendMail.EditarPara = False
        End If

        ' Any result other than OK counts as a cancel. The method then returns Nothing, so callers
        ' must check for it before reading the form's values.
        If formSendMail.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            formSendMail = Nothing
        End If
        Return formSendMail
    End Function

    ''' <summary>
    ''' Builds a plain-text body from the first company row. The row must have the columns
    ''' DescEmpresa, Direccion, CodPostal, Poblacion, Provincia, Telefono, Fax and EMail. Translated
    ''' lines go through Traslate, and address lines that need no translation use ParseFormatString.
    ''' </summary>
    Private Shared Function CrearCuerpoMensaje(ByVal datosEmpresa As DataTable) As String
        Dim strBodyMail As String
        strBodyMail = ExpertisApp.Traslate("Estimado Cliente,|", Environment.NewLine)
        strBodyMail = strBodyMail & ExpertisApp.Traslate("Adjunto a este correo encontrará un nuevo documento de factura enviado por parte de |.|||", datosEmpresa.Rows(0).Item("DescEmpresa"), Environment.NewLine, Environment.NewLine, Environment.NewLine)
        strBodyMail = strBodyMail & ExpertisApp.Traslate("Saludos Cordiales.||", Environment.NewLine, Environment.NewLine)
        strBodyMail = strBodyMail & ParseFormatString("||", datosEmpresa.Rows(0).Item("DescEmpresa"), Environment.NewLine)
        strBodyMail = strBodyMail & ParseFormatString("||", datosEmpresa.Rows(0).Item("Direccion"), Environment.NewLine)
        ' Produces a line like "postal code, town, then province in brackets" followed by a line
        ' break.
        strBodyMail = strBodyMail & ParseFormatString("| | (|)|", datosEmpresa.Rows(0).Item("CodPostal"), datosEmpresa.Rows(0).Item("Poblacion"), datosEmpresa.Rows(0).Item("Provincia"), Environment.NewLine)
        strBodyMail = strBodyMail & ExpertisApp.Traslate("Teléfono: ||", datosEmpresa.Rows(0).Item("Telefono"), Environment.NewLine)
        strBodyMail = strBodyMail & ExpertisApp.Traslate("Fax: ||", datosEmpresa.Rows(0).Item("Fax"), Environment.NewLine)
        strBodyMail = strBodyMail & ExpertisApp.Traslate("Mail: |", datosEmpresa.Rows(0).Item("EMail"))

        Return strBodyMail
    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns Object: the FrmPassword with the SMTP data
    ''' attached, or Nothing. Only a Cancel result clears the form; any other dialog result returns
    ''' it.
    ''' </summary>
    Public Shared Function GetEmailPassConfig(ByVal configuracionSmtp As SmtpServerInfo)
        Dim frm As New FrmPassword
        frm.DatosInfo = configuracionSmtp
        frm.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"

        If frm.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            frm = Nothing
        End If
        Return frm
    End Function

#Region "Gestión Fichero de seguridad"
    ''' <summary>
    ''' Creates an empty, hidden .direc marker only when the invoice row has an email and the file
    ''' does not exist yet. TareasPendientesEnvioCorreo expects the name to be
    ''' "&lt;ddMMyyyy&gt;_&lt;NFactura&gt;_&lt;email&gt;.direc" in the same folder as the invoice
    ''' file, and reads the address back from it.
    ''' </summary>
    Public Shared Sub GenerarFicheroDirec(ByVal factura As DataRow, ByVal pathFicheroDirec As String)
        If Length(factura("Email")) > 0 AndAlso Not File.Exists(pathFicheroDirec) Then
            Dim fs As FileStream = New FileStream(pathFicheroDirec, FileMode.Create)
            ' The attribute is set while the new zero-byte file is still open; closing the stream
            ' afterwards leaves it hidden.
            File.SetAttributes(pathFicheroDirec, FileAttributes.Hidden)
            fs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Creates the hidden .serie marker whenever it is missing. TareasPendientesEnvioCorreo expects
    ''' the name "&lt;ddMMyyyy&gt;_&lt;NFactura&gt;_&lt;IDContador&gt;.serie" and takes the series
    ''' from the text between the last "_" and ".serie".
    ''' </summary>
    Public Shared Sub GenerarFicheroSerie(ByVal factura As DataRow, ByVal pathFicheroSerie As String)
        If Not File.Exists(pathFicheroSerie) Then
            Dim fs As FileStream = New FileStream(pathFicheroSerie, FileMode.Create)
            File.SetAttributes(pathFicheroSerie, FileAttributes.Hidden)
            fs.Close()
        End If
    End Sub

#End Region

#Region "Gestión GD"
    ''' <summary>
    ''' Links a generated file to the invoice in document management. The links are found by Valor1
    ''' equal to the invoice id, compared as a string. When an existing document already points at
    ''' the same path, it is updated; otherwise a new document is added. When links exist but no
    ''' master document rows load, nothing is written.
    ''' </summary>
    Public Shared Sub AltaGDFactura(ByVal IntIDFactura As Integer, ByVal StrDescDoc As String, ByVal StrRutaFichero As String)
        Try
            Dim DtbDocumentoEntidad As DataTable
            DtbDocumentoEntidad = New DcmDocumentoEntidad().Filter(New FilterItem("Valor1", FilterOperator.Equal, IntIDFactura, FilterType.String), Nothing, Nothing)

            ' Created before the branch because the update path needs the same instance for Filter
            ' and Update.
            Dim MaestroDocumento As New DcmMaestroDocumento

            If (DtbDocumentoEntidad Is Nothing OrElse DtbDocumentoEntidad.Rows.Count = 0) Then
                'No existe Documento GD - Se inserta uno nuevo
                AddDocumentoGD(IntIDFactura, StrDescDoc, StrRutaFichero)

            Else
                'Existe Documento - Se obtiene y actualiza datos
                Dim filtroMaestroDocumento As New Filter(FilterUnionOperator.Or)
                Dim drDocumentoEntidad As DataRow

                ' The OR filter gathers every document linked through Valor1, so any of them can
                ' hold the matching path.
                For Each drDocumentoEntidad In DtbDocumentoEntidad.Select()
                    filtroMaestroDocumento.Add("IDDocumento", FilterOperator.Equal, drDocumentoEntidad("IDDocumento"))
                Next

                Dim DtbMaestroDocumento As DataTable
                DtbMaestroDocumento = MaestroDocumento.Filter(filtroMaestroDocumento, Nothing, Nothing)
                If Not (DtbMaestroDocumento Is Nothing) AndAlso (DtbMaestroDocumento.Rows.Count > 0) Then
                    Dim DrMaestroDoc As DataRow
                    ' Rows with a null URLDestino are skipped before comparing; the comparison
                    ' itself is case-insensitive under Option Compare Text.
                    DrMaestroDoc = DtbMaestroDocumento.AsEnumerable.Where(Function(d) Not d.IsNull("URLDestino") AndAlso d("URLDestino") = StrRutaFichero).FirstOrDefault

                    If Not (DrMaestroDoc Is Nothing) Then
                        DrMaestroDoc.Item("URL") = StrRutaFichero
                        DrMaestroDoc.Item("URLDestino") = StrRutaFichero

                        ' Saves the whole loaded table, but only the matched row was changed.
                        MaestroDocumento.Update(DtbMaestroDocumento)

                    Else
                        AddDocumentoGD(IntIDFactura, StrDescDoc, StrRutaFichero)
                    End If
                End If
            End If

        Catch ex As Exception
            'Error en inserción GD
        End Try
    End Sub

    Private Shared Sub AddDocumentoGD(ByVal idFactura As Integer, ByVal descDocumento As String, ByVal rutaDocumento As String)
        ' A one-row primary-key table holding the invoice id tells AddDocumentoDt which
        ' FacturaVentaCabecera record the new document belongs to.
        Dim dt As DataTable = (New FacturaVentaCabecera).PrimaryKeyTable
        Dim dr As DataRow = dt.NewRow
        dr("IDFactura") = idFactura
        dt.Rows.Add(dr)

        ' The same path is passed as both the source and destination URL, and the document is
        ' dated today.
        Dim entidad As New DcmMaestroDocumento.DataAddDocComplete(descDocumento, rutaDocumento, rutaDocumento,
                            DcmMaestroDocumento.EstadoAnotacion.Ninguna, -1, Date.Today.Date, dt, "FacturaVentaCabecera", Nothing, -1)
        ExpertisApp.ExecuteTask(Of DcmMaestroDocumento.DataAddDocComplete, DataTable)(AddressOf DcmMaestroDocumento.AddDocumentoDt, entidad)
    End Sub

#End Region

    ''' <summary>
    ''' emails is ByRef because ReDim Preserve allocates a new array that the caller must receive.
    ''' The caller has to start with an initialised, possibly empty, array. For a single invoice the
    ''' recipient and subject come from the dialog; for a batch they come from the invoice. Body,
    ''' attachment and message file always come from the shared dialog.
    ''' </summary>
    Public Shared Sub PrepararEnvioEmail(ByRef emails() As EmailInfo, ByVal campoFactura As String, ByVal emailFactura As String, ByVal razonSocial As String, ByVal frmMail As frmSendMail, ByVal pathFicheroPdteEnvio As String, ByVal descEmpresa As String, ByVal esFacturaUnica As Boolean)
        ' Añadimos una nueva factura a la colección de facturas
        ReDim Preserve emails(UBound(emails) + 1)
        emails(UBound(emails)) = New EmailInfo()

        If esFacturaUnica Then
            ' asignamos los valores del frmMail únicos para cada caso
            emails(UBound(emails)).Email = frmMail.Para
            emails(UBound(emails)).Asunto = frmMail.Asunto
        Else
            emails(UBound(emails)).Email = emailFactura
            Dim numeroFactura = TratarSimbolosEspeciales(campoFactura)
            emails(UBound(emails)).Asunto = ExpertisApp.Traslate("Factura: | / | / Emitida por: |", numeroFactura, razonSocial, descEmpresa)
        End If

        emails(UBound(emails)).Mensaje = frmMail.Mensaje
        emails(UBound(emails)).FicheroAdjunto = pathFicheroPdteEnvio
        emails(UBound(emails)).FicheroMensaje = frmMail.FicheroMensaje
    End Sub

    Public Shared Function EnviarCorreos(ByVal smtpInfo As SmtpServerInfo, ByVal emails() As EmailInfo) As LogProcess
        Dim ops As New MailOptionsInfo
        ops.SmtpServerConfig = smtpInfo
        ops.Mails = emails

        ' The returned log is what TareasPendientesEnvioCorreo reads. There, each created
        ' element's ExtraInfo is taken as the sent file's path and NElement as the recipient.
        Return Correos.SendMail(ops)
    End Function

    ''' <summary>
    ''' For each sent file that still exists, the method parses its name and takes the series from
    ''' the .serie marker. It then finds the invoice by number, date and series, moves the file to
    ''' Enviados, deletes the .direc marker and saves the recipient, new path and GD link. Take
    ''' "…\Pendientes\ddMMyyyy_A123_S.pdf" with a marker "ddMMyyyy_A123_A.serie". This gives
    ''' NFactura "A123" and series "A", and with concatenation on, the lookup uses "123".
    ''' </summary>
    Public Shared Sub TareasPendientesEnvioCorreo(ByVal logProceso As LogProcess, ByVal logEnvioCorreos As LogProcess, ByVal esFacturae As Boolean, ByVal esExpertisSAAS As Boolean)
        For Each newElement As CreateElement In logEnvioCorreos.CreatedElements

            If File.Exists(newElement.ExtraInfo) Then
                Dim nFacturaEnviada As String = GetNFacturaEnviada(newElement.ExtraInfo)
                Dim fechaFacturaEnviada As Date = GetFechaFacturaEnviada(newElement.ExtraInfo)
                Dim fechaStr As String = GetFechaFacturaEnviadaString(newElement.ExtraInfo)
                Dim patronFicheroSerie As String = GetFechaFacturaEnviadaString(newElement.ExtraInfo) & "_" & nFacturaEnviada
                Dim idContador As String = String.Empty

                'Obtenemos el idContador (Serie) de la ruta del fichero serie.
                Dim directorySerie As String = newElement.ExtraInfo.Substring(0, newElement.ExtraInfo.LastIndexOf("\"))
                ' The pattern matches "<date>_<number>_*.serie", so when several markers match,
                ' only the first one returned is used.
                Dim ficherosSerie As String() = Directory.GetFiles(directorySerie, (patronFicheroSerie & "_*" & ".serie"))
                If ficherosSerie.Count > 0 Then
                    Dim ficheroSerieFacturaOriginal = New FileInfo(ficherosSerie(0))

                    Dim nombreFichero As String = ficheroSerieFacturaOriginal.Name
                    ' The marker is deleted as soon as it is found, before the invoice lookup. A
                    ' later pass over the same file will therefore not find a series.
                    ficheroSerieFacturaOriginal.Delete()

                    ' Takes the text between the last "_" and ".serie", for example "A" from
                    ' "ddMMyyyy_A123_A.serie".
                    idContador = nombreFichero.Substring(nombreFichero.LastIndexOf("_") + 1, (nombreFichero.LastIndexOf(".serie") - nombreFichero.LastIndexOf("_") - 1))
                End If

                'Buscar en la BBDD la factura mediante el campo NFactura y FechaFactura
                Dim numeroFactura = nFacturaEnviada
                Dim concatenarSerie As Boolean = ConcatenarSerieFacturaVenta()
                'Si hay que concatenar Serie a Nfactura quitamos la serie del nºFactura
                If (concatenarSerie = True) Then
                    ' Drops as many leading characters as the series has. With no .serie marker,
                    ' idContador is empty, so the number stays unchanged and the series filter
                    ' below is omitted.
                    numeroFactura = nFacturaEnviada.Substring(idContador.Length)
                End If

                'Montamos el filtro
                Dim filtroFactura As New Filter
                filtroFactura.Add(New StringFilterItem("NFactura", numeroFactura))
                filtroFactura.Add(New DateFilterItem("FechaFactura", fechaFacturaEnviada))
                If (Length(idContador) <> 0) Then filtroFactura.Add(New StringFilterItem("IDContador", idContador))

                ' Sorted by date descending; only the first row is used afterwards.
                Dim datFactura As DataTable = (New FacturaVentaCabecera).Filter(filtroFactura, "FechaFactura DESC", Nothing)
                If datFactura.Rows.Count > 0 Then
                    'Mover la factura a la carpeta Enviados
                    Dim messageToMove As String
                    ' Swaps every "Pendientes" in the full path for "Enviados". Left then keeps
                    ' everything up to and including the last backslash, which is the target
                    ' folder.
                    Dim folderDest As String = Replace(newElement.ExtraInfo, "Pendientes", "Enviados")
                    folderDest = Left(folderDest, folderDest.LastIndexOf("\") + 1)
                    If (Not Directory.Exists(folderDest)) Then Directory.CreateDirectory(folderDest)

                    messageToMove = Replace(newElement.ExtraInfo, "Pendientes", "Enviados")
                    ' A failed move is only logged for the user to move the file by hand.
                    ' Processing continues, and the invoice record still receives the Enviados
                    ' path.
                    Dim movedOk As Boolean = MoverFichero(newElement.ExtraInfo, messageToMove)
                    If (Not movedOk) Then
                        AddErrorToLog(logEnvioCorreos, ExpertisApp.Traslate("Fichero Factura: | / | no se ha podido mover a la carpeta de Enviados.", nFacturaEnviada, newElement.ExtraInfo), ExpertisApp.Traslate("No se ha podido mover el fichero: | a la carpeta de: |.|Por favor mueva el fichero manualmente.", newElement.ExtraInfo, folderDest, Environment.NewLine))
                    End If

                    Dim directoryNewFormat = newElement.ExtraInfo.Substring(0, newElement.ExtraInfo.LastIndexOf("\"))

                    'Borramos el fichero de seguridad de la carpeta Pendientes
                    Dim ficheroSeguridad As New FileInfo(Directory.GetFiles(directoryNewFormat, (GetFormattedDate(fechaFacturaEnviada) & "_" & nFacturaEnviada & "_*" & ".direc"))(0))
                    Dim nombreFichero As String = ficheroSeguridad.Name
                    ficheroSeguridad.Delete()

                    If Not esExpertisSAAS Then
                        'Actualizar GD para no mostrar ruta en pendientes
                        ModificarGDFactura(datFactura.Rows(0).Item("IDFactura"), newElement.ExtraInfo)
                    End If

                    'Actualizamos en la BBDD el campo correo electrónico por el correo del cliente y el campo dirección por la ruta de Facturas ya enviadas
                    Dim infoABD As New FacturaVentaCabecera.DirectFactElecInfo
                    infoABD.DtFact = datFactura
                    ' XML e-invoices store their path in DirecFacturaXML and PDFs in
                    ' DirecFacturaPDF. The recipient always goes to DirecCorreoPDF.
                    infoABD.StrCampoDirec = IIf(esFacturae, "DirecFacturaXML", "DirecFacturaPDF")
                    infoABD.StrRuta = messageToMove
                    infoABD.StrCampoCorreo = "DirecCorreoPDF"
                    ' The email is the text between "<date>_<number>_" and ".direc" in the
                    ' marker's name. With the pattern "ddMMyyyy_A123", the part after
                    ' "ddMMyyyy_A123_" and before ".direc" is taken.
                    infoABD.StrCorreo = nombreFichero.Substring(patronFicheroSerie.Length + 1, (nombreFichero.LastIndexOf(".direc") - patronFicheroSerie.Length - 1))
                    ExpertisApp.ExecuteTask(Of FacturaVentaCabecera.DirectFactElecInfo)(AddressOf FacturaVentaCabecera.ActualizarDirecFactElec, infoABD)

                    'Añadimos información al log del correo enviado
                    If (logProceso IsNot Nothing) Then
                        ' logProceso.CreatedElements must be an array when logProceso is given.
                        ' Setting ExtraInfo makes TratarElementosCreados show the recipient
                        ' instead of the default message.
                        Dim elementProceso = logProceso.CreatedElements.Where(Function(e) Length(e.IDElement) > 0 AndAlso e.IDElement = datFactura.Rows(0).Item("IDFactura")).FirstOrDefault
                        If (elementProceso IsNot Nothing) Then
                            elementProceso.ExtraInfo = "Correo enviado a: " & newElement.NElement
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Takes the text between the last backslash and "_S.", then keeps what follows its last "_".
    ''' "…\ddMMyyyy_A123_S.pdf" gives "ddMMyyyy_A123" and then "A123".
    ''' </summary>
    Private Shared Function GetNFacturaEnviada(ByVal infoFactura As String) As String
        Dim fileName As String = infoFactura.Substring(infoFactura.LastIndexOf("\") + 1, infoFactura.LastIndexOf("_S.") - infoFactura.LastIndexOf("\") - 1)
        fileName = fileName.Substring(fileName.LastIndexOf("_") + 1)

        Return fileName
    End Function

    ''' <summary>
    ''' Reads the text before the first "_" of the file name as ddMMyyyy. For "07092023_…" this
    ''' gives day 7, month 9 and year 2023; a prefix not in that shape makes CInt or the Date
    ''' constructor throw.
    ''' </summary>
    Private Shared Function GetFechaFacturaEnviada(ByVal infoFactura As String) As Date
        Dim fileName As String = infoFactura.Substring(infoFactura.LastIndexOf("\") + 1)
        fileName = fileName.Substring(0, fileName.IndexOf("_"))
        Dim fecha As New Date(CInt(fileName.Substring(4)), CInt(fileName.Substring(2, 2)), CInt(fileName.Substring(0, 2)))

        Return fecha
    End Function

    ''' <summary>
    ''' Returns the same ddMMyyyy prefix as text, without converting it to a date, for use in
    ''' marker-file patterns.
    ''' </summary>
    Private Shared Function GetFechaFacturaEnviadaString(ByVal infoFactura As String) As String
        Dim fileName As String = infoFactura.Substring(infoFactura.LastIndexOf("\") + 1)
        fileName = fileName.Substring(0, fileName.IndexOf("_"))

        Return fileName
    End Function

    ''' <summary>
    ''' The second argument is the full destination file path, not a folder. Any exception counts as
    ''' a failed attempt. There are at most five tries with 1.5-second waits after each failure, so
    ''' about 7.5 seconds in all before returning False.
    ''' </summary>
    Private Shared Function MoverFichero(ByVal fileName As String, ByVal folderName As String) As Boolean
        Dim success As Boolean = False
        Dim retryTimes As Integer = 5

        ' Bucle para mover un fichero (si esta bloqueado por el sistema al enviarlo al servidor SMTP)
        While (retryTimes > 0 And Not success)
            Try
                File.Move(fileName, folderName)
                success = True
            Catch ex As Exception

            End Try

            If Not success Then
                System.Threading.Thread.Sleep(1500)
                retryTimes -= 1
            End If
        End While

        Return success
    End Function

    ''' <summary>
    ''' Unlike AltaGDFactura, the link lookup also filters by entity and field name. Only the first
    ''' link's document is checked, and only when its URL equals the pending path. Both URL and
    ''' URLDestino then have "Pendientes" replaced by "Enviados".
    ''' </summary>
    Private Shared Sub ModificarGDFactura(ByVal IntIDFactura As Integer, ByVal StrURL As String)
        'Buscamos los documentos en GD ...
        Dim filterDocEntidad As New Filter
        Dim dataDocumentoEntidad As DataTable

        filterDocEntidad.Add("Entidad", FilterOperator.Equal, "FacturaVentaCabecera")
        filterDocEntidad.Add("Campo1", FilterOperator.Equal, "IDFactura")
        filterDocEntidad.Add("Valor1", FilterOperator.Equal, IntIDFactura, FilterType.String)

        dataDocumentoEntidad = New DcmDocumentoEntidad().Filter(filterDocEntidad, Nothing, Nothing)
        If (dataDocumentoEntidad.Rows.Count > 0) Then
            Dim maestroDocumento As New DcmMaestroDocumento
            Dim filterMaestroDocumento As New Filter
            Dim dataMaestroDocumento As DataTable

            filterMaestroDocumento.Add("IDDocumento", FilterOperator.Equal, dataDocumentoEntidad.Rows(0).Item("IDDocumento"))
            filterMaestroDocumento.Add("URL", FilterOperator.Equal, StrURL)
            dataMaestroDocumento = maestroDocumento.Filter(filterMaestroDocumento, Nothing, Nothing)
            If (dataMaestroDocumento.Rows.Count) > 0 Then
                dataMaestroDocumento.Rows(0).Item("URL") = Replace(dataMaestroDocumento.Rows(0).Item("URL"), "Pendientes", "Enviados")
                dataMaestroDocumento.Rows(0).Item("URLDestino") = Replace(dataMaestroDocumento.Rows(0).Item("URLDestino"), "Pendientes", "Enviados")

                maestroDocumento.Update(dataMaestroDocumento)
            End If
        End If
    End Sub

    ''' <summary>
    ''' With verificarTodos, every certificate in the current user's store is checked and all
    ''' results are shown in one numbered message. Otherwise the user picks one certificate and gets
    ''' a single result.
    ''' </summary>
    Public Shared Sub VerificarCertificadosUsuario(ByVal verificarTodos As Boolean)
        Dim objStore As New X509Store(StoreName.My, StoreLocation.CurrentUser)
        objStore.Open(OpenFlags.ReadOnly)

        If verificarTodos Then
            Dim numCerti As Integer = 1
            Dim certiValidacion As String
            Dim messageValidacion As String = String.Empty
            For Each cert As X509Certificate2 In objStore.Certificates
                certiValidacion = VerificarCertificado(cert)
                ' A valid certificate gets an empty result, so its line ends right after the
                ' subject, as in "1.- Certificado: <subject>. ".
                certiValidacion = numCerti & ".- Certificado: " & cert.Subject & ". " & certiValidacion
                messageValidacion = messageValidacion & certiValidacion & Environment.NewLine

                numCerti += 1
            Next
            ExpertisApp.GenerateMessage(messageValidacion)

        Else
            ' Si tenemos más de uno Valido...
            Dim fromCollections As X509CertificateCollection = X509Certificate2UI.SelectFromCollection(objStore.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)

            If Not fromCollections Is Nothing AndAlso fromCollections.Count > 0 Then
                Dim certiValidacion As String
                certiValidacion = VerificarCertificado(CType(fromCollections.Item(0), X509Certificate2))

                If Length(certiValidacion) > 0 Then
                    ExpertisApp.GenerateMessage(certiValidacion)
                Else
                    ExpertisApp.GenerateMessage("No se han encontrado errores en la firma digital.")
                End If
            Else
                ' Cancelling the selection dialog gives an empty collection, which leads to this
                ' message.
                ExpertisApp.GenerateMessage("No se seleccionó ningún certificado del listado de certificados.")
            End If
        End If

        ' Closed on both paths; the selection dialog has already returned before this point.
        objStore.Close()
    End Sub
End Class
