' Prepares, sends, downloads and tracks documents exchanged with the GAIA platform through the
' ClsDI interface object, and keeps the matching ERP records and preferences in step. Outgoing
' invoices start at GenerarEnviarDocumentosGaia, which reaches GenerarEnviarFacturaGaia. That
' method picks a certificate, logs in and runs EnvioFacturaGAIA behind a progress form;
' EnvioFacturaGAIA renders, signs, registers the customer when needed, sends, and finally writes
' the platform ids back through UpdateGaiaDataExpertis. The download, accept, reject and send
' loops share one pattern: each item runs in its own Try, successes go to the log's
' CreatedElements and failures to Errors, each array grown one slot per entry, and TratarGAIALog
' turns such a log into a dialog. Manifest and bulk-party XML files are written under DirTempGAIA
' with fixed names, so each call replaces the previous file. Option Compare Text makes the =
' operator and Select Case string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports System.Xml
Imports System.IO
Imports Cyrinex.Expertis.Engine.UI
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports System.Security.Cryptography.X509Certificates
Imports LorraVel.ElvanorInterface

Partial Public Class GaiaNetExchange

    ''' <summary>
    ''' Passed as the receiver identifier when RegisterAutomaticBulkParty sends the BULK_PARTIES
    ''' file; it is the only place in this file that uses it.
    ''' </summary>
    Public Const CIFGaiaNetExchange As String = "B75012195"

#Region " Funciones compartidas Interface de Servicio de Gaia "

#Region " Preparar Fichero Manifest "

    ''' <summary>
    ''' Builds the manifest for one outgoing PDF_EMAIL message: a message block with file, uuid,
    ''' hash, parties, ttl and security, then a channels block whose PDF_EMAIL channel carries the
    ''' mail settings. It saves the manifest to DirTempGAIA\SendDoc_Manifest.xml and returns that
    ''' path, which DeleteSendDocument later removes. Every channel variable reads row 0 of
    ''' DataDoc.DtPreferences, so that table must hold at least one row. There is no Try here, so
    ''' any failure, such as a preference column that cannot convert to text, reaches the caller.
    ''' </summary>
    Public Shared Function PrepareSendDocumentManifest(ByVal DataDoc As GaiaDataDocumentInfo) As String

        ' The folder has to exist before the Exists/Delete check and before doc.Save, or Save
        ' throws DirectoryNotFoundException.
        If Not System.IO.Directory.Exists(DirTempGAIA) Then System.IO.Directory.CreateDirectory(DirTempGAIA)

        ' The file name is fixed, so every call overwrites the same manifest; a caller must finish
        ' with one manifest before asking for the next.
        If System.IO.File.Exists(DirTempGAIA & "\SendDoc_Manifest.xml") Then System.IO.File.Delete(DirTempGAIA & "\SendDoc_Manifest.xml")
        Dim StrManifest As String = DirTempGAIA & "\SendDoc_Manifest.xml"
        Dim doc As XmlDocument = New XmlDocument()

        Dim eGaiaNetExchange As System.Xml.XmlElement
        Dim eMessage As System.Xml.XmlElement
        Dim eFileName As System.Xml.XmlElement
        Dim eIteration As System.Xml.XmlElement
        Dim eMd5 As System.Xml.XmlElement
        Dim eProtocol As System.Xml.XmlElement
        Dim eSenderParty As System.Xml.XmlElement
        Dim eReceiverParty As System.Xml.XmlElement
        Dim eTTL As System.Xml.XmlElement
        Dim eSecurity As System.Xml.XmlElement
        Dim eChannels As System.Xml.XmlElement
        Dim eDefaultChannel As System.Xml.XmlElement
        Dim ePDFMailChannel As System.Xml.XmlElement
        Dim eUUID As System.Xml.XmlElement

        Dim ePDFMailChannelVariable As System.Xml.XmlElement
        Dim eResendDaysVariable As System.Xml.XmlElement
        Dim eResendTypeVariable As System.Xml.XmlElement
        Dim eSkipFooterVariable As System.Xml.XmlElement
        Dim eUserNameVariable As System.Xml.XmlElement
        Dim ePassWordVariable As System.Xml.XmlElement
        Dim ePortVariable As System.Xml.XmlElement
        Dim eSSLVariable As System.Xml.XmlElement
        Dim eHostVariable As System.Xml.XmlElement

        Dim aKeyPDFMailChannelVariable As System.Xml.XmlAttribute
        Dim aKeyResendDaysVariable As System.Xml.XmlAttribute
        Dim aKeyResendTypeVariable As System.Xml.XmlAttribute
        Dim aKeySkipFooterVariable As System.Xml.XmlAttribute
        Dim aKeyUserNameVariable As System.Xml.XmlAttribute
        Dim aKeyPassWordVariable As System.Xml.XmlAttribute
        Dim aKeyPortVariable As System.Xml.XmlAttribute
        Dim aKeySSLVariable As System.Xml.XmlAttribute
        Dim aKeyHostVariable As System.Xml.XmlAttribute

        ' The root element gets the same name that RegisterAutomaticBulkParty uses for its file,
        ' and a version attribute of 1.0.
        eGaiaNetExchange = doc.CreateNode(XmlNodeType.Element, "", "gneBulkPartiesRegister", "")
        eGaiaNetExchange.SetAttribute("version", "1.0")

        'Message
        eMessage = doc.CreateNode(XmlNodeType.Element, "", "message", "")
        ' Fichero is written exactly as stored in DataDoc; for invoices it is the full path of the
        ' signed .S.pdf built in EnvioFacturaGAIA.
        eFileName = doc.CreateNode(XmlNodeType.Element, "", "filename", "")
        eFileName.InnerText = DataDoc.Fichero
        eIteration = doc.CreateNode(XmlNodeType.Element, "", "iteration", "")
        eIteration.SetAttribute("number", "1")
        eUUID = doc.CreateNode(XmlNodeType.Element, "", "uuid", "")
        ' A fresh uuid is requested from ClsDI on every call, so two manifests for the same file
        ' still differ in this element.
        eUUID.InnerText = DataDoc.ClsDI.GenerateUUID()
        eMd5 = doc.CreateNode(XmlNodeType.Element, "", "md5", "")
        ' The md5 element takes whatever GetHash returns when called with the document path.
        eMd5.InnerText = LorraVel.ElvanorInterface2.GetHash(DataDoc.Fichero)
        eProtocol = doc.CreateNode(XmlNodeType.Element, "", "protocol", "")
        eProtocol.InnerText = "PDF_EMAIL"

        ' Sender party: identifier comes from DataDoc.CifEmpresa. Its channel value "default" must
        ' match the name of the empty default channel element built further down.
        eSenderParty = doc.CreateNode(XmlNodeType.Element, "", "party", "")
        Dim fR1 As XmlAttribute = doc.CreateAttribute("role")
        fR1.Value = "sender"
        eSenderParty.Attributes.Append(fR1)
        Dim fR2 As XmlAttribute = doc.CreateAttribute("identifier")
        fR2.Value = DataDoc.CifEmpresa
        eSenderParty.Attributes.Append(fR2)
        Dim fR3 As XmlAttribute = doc.CreateAttribute("channel")
        fR3.Value = "default"
        eSenderParty.Attributes.Append(fR3)

        ' Receiver party: identifier is the customer's CifCliente. Its channel value "PDF_EMAIL"
        ' must match the name of the channel element that carries the mail variables below, or the
        ' receiver points at a channel the manifest does not define.
        eReceiverParty = doc.CreateNode(XmlNodeType.Element, "", "party", "")
        Dim fR4 As XmlAttribute = doc.CreateAttribute("role")
        fR4.Value = "receiver"
        eReceiverParty.Attributes.Append(fR4)
        Dim fR5 As XmlAttribute = doc.CreateAttribute("identifier")
        fR5.Value = DataDoc.CifCliente
        eReceiverParty.Attributes.Append(fR5)
        Dim fR6 As XmlAttribute = doc.CreateAttribute("channel")
        fR6.Value = "PDF_EMAIL"
        eReceiverParty.Attributes.Append(fR6)

        ' Both ttl attributes carry the same fixed value, because this manifest always describes
        ' iteration 1 of the message.
        eTTL = doc.CreateNode(XmlNodeType.Element, "", "ttl", "")
        Dim fR7 As XmlAttribute = doc.CreateAttribute("original")
        fR7.Value = "86400"
        eTTL.Attributes.Append(fR7)
        Dim fR8 As XmlAttribute = doc.CreateAttribute("remaining")
        fR8.Value = "86400"
        eTTL.Attributes.Append(fR8)

        ' The security level is fixed for every manifest; DataDoc has no say in it.
        eSecurity = doc.CreateNode(XmlNodeType.Element, "", "security", "")
        Dim fR9 As XmlAttribute = doc.CreateAttribute("level")
        fR9.Value = "SIGNED_VERIFY"
        eSecurity.Attributes.Append(fR9)

        ' XmlDocument serialises children in append order, so this sequence fixes the order of the
        ' elements inside message: filename, iteration, uuid, md5, protocol, sender, receiver,
        ' ttl, security.
        eMessage.AppendChild(eFileName)
        eMessage.AppendChild(eIteration)
        eMessage.AppendChild(eUUID)
        eMessage.AppendChild(eMd5)
        eMessage.AppendChild(eProtocol)
        eMessage.AppendChild(eSenderParty)
        eMessage.AppendChild(eReceiverParty)
        eMessage.AppendChild(eTTL)
        eMessage.AppendChild(eSecurity)

        'Channels
        eChannels = doc.CreateNode(XmlNodeType.Element, "", "channels", "")
        eDefaultChannel = doc.CreateNode(XmlNodeType.Element, "", "channel", "")
        Dim fD1 As XmlAttribute = doc.CreateAttribute("name")
        fD1.Value = "default"
        eDefaultChannel.Attributes.Append(fD1)
        ePDFMailChannel = doc.CreateNode(XmlNodeType.Element, "", "channel", "")
        Dim fD2 As XmlAttribute = doc.CreateAttribute("name")
        fD2.Value = "PDF_EMAIL"
        ePDFMailChannel.Attributes.Append(fD2)

        ' Each variable element follows the same three steps: take a column of preferences row 0
        ' as inner text, add a key attribute, and append it to the PDF_EMAIL channel later. The
        ' column value is converted to text implicitly, so a DBNull column raises an exception
        ' here.
        ePDFMailChannelVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        ePDFMailChannelVariable.InnerText = DataDoc.DtPreferences.Rows(0)("TipoEnvioCorreo")
        aKeyPDFMailChannelVariable = doc.CreateAttribute("key")
        aKeyPDFMailChannelVariable.Value = "pdf_mail.template"
        ePDFMailChannelVariable.Attributes.Append(aKeyPDFMailChannelVariable)

        eResendDaysVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        eResendDaysVariable.InnerText = DataDoc.DtPreferences.Rows(0)("DiasReenvioCorreo")
        aKeyResendDaysVariable = doc.CreateAttribute("key")
        aKeyResendDaysVariable.Value = "pdf_mail.resend_days"
        eResendDaysVariable.Attributes.Append(aKeyResendDaysVariable)

        eResendTypeVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        ' TipoReenvioAviso is stored as an integer and GetGAIATipoEnvio turns it into the platform
        ' code. For example, the value of enumGAIATipoReenvioAviso.only_warn becomes "only_warn".
        eResendTypeVariable.InnerText = GetGAIATipoEnvio(DataDoc.DtPreferences.Rows(0)("TipoReenvioAviso"))
        aKeyResendTypeVariable = doc.CreateAttribute("key")
        aKeyResendTypeVariable.Value = "pdf_mail.resend_type"
        eResendTypeVariable.Attributes.Append(aKeyResendTypeVariable)

        eSkipFooterVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        ' The skip_footer key takes the ConGarantiasVideo column as it stands, with no mapping.
        eSkipFooterVariable.InnerText = DataDoc.DtPreferences.Rows(0)("ConGarantiasVideo")
        aKeySkipFooterVariable = doc.CreateAttribute("key")
        aKeySkipFooterVariable.Value = "pdf_mail.skip_footer"
        eSkipFooterVariable.Attributes.Append(aKeySkipFooterVariable)

        eUserNameVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        eUserNameVariable.InnerText = DataDoc.DtPreferences.Rows(0)("UserCorreo")
        aKeyUserNameVariable = doc.CreateAttribute("key")
        aKeyUserNameVariable.Value = "pdf_mail.username"
        eUserNameVariable.Attributes.Append(aKeyUserNameVariable)

        ePassWordVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        ePassWordVariable.InnerText = DataDoc.DtPreferences.Rows(0)("PassCorreo")
        aKeyPassWordVariable = doc.CreateAttribute("key")
        aKeyPassWordVariable.Value = "pdf_mail.password"
        ePassWordVariable.Attributes.Append(aKeyPassWordVariable)

        ePortVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        ePortVariable.InnerText = DataDoc.DtPreferences.Rows(0)("PuertoCorreo")
        aKeyPortVariable = doc.CreateAttribute("key")
        aKeyPortVariable.Value = "pdf_mail.port"
        ePortVariable.Attributes.Append(aKeyPortVariable)

        eSSLVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        eSSLVariable.InnerText = DataDoc.DtPreferences.Rows(0)("UseSSLCorreo")
        aKeySSLVariable = doc.CreateAttribute("key")
        aKeySSLVariable.Value = "pdf_mail.ssl"
        eSSLVariable.Attributes.Append(aKeySSLVariable)

        eHostVariable = doc.CreateNode(XmlNodeType.Element, "", "variable", "")
        eHostVariable.InnerText = DataDoc.DtPreferences.Rows(0)("HostCorreo")
        aKeyHostVariable = doc.CreateAttribute("key")
        aKeyHostVariable.Value = "pdf_mail.host"
        eHostVariable.Attributes.Append(aKeyHostVariable)

        'Channels Build
        ePDFMailChannel.AppendChild(ePDFMailChannelVariable)
        ePDFMailChannel.AppendChild(eResendDaysVariable)
        ePDFMailChannel.AppendChild(eResendTypeVariable)
        ePDFMailChannel.AppendChild(eSkipFooterVariable)
        ePDFMailChannel.AppendChild(eUserNameVariable)
        ePDFMailChannel.AppendChild(ePassWordVariable)
        ePDFMailChannel.AppendChild(ePortVariable)
        ePDFMailChannel.AppendChild(eSSLVariable)
        ePDFMailChannel.AppendChild(eHostVariable)
        ' The default channel is appended with no variables. Only the PDF_EMAIL channel holds the
        ' nine mail variables, in the order appended just above.
        eChannels.AppendChild(eDefaultChannel)
        eChannels.AppendChild(ePDFMailChannel)

        'Build Manifest Docs
        eGaiaNetExchange.AppendChild(eMessage)
        ' Message must come before channels under the root; the two blocks are appended in that
        ' order.
        eGaiaNetExchange.AppendChild(eChannels)
        ' The root is attached only after the whole tree is built. Unlike the bulk-party file, no
        ' XML declaration node is added, so the saved manifest starts directly with the root
        ' element.
        doc.AppendChild(eGaiaNetExchange)

        ' Save writes to the fixed path computed above, replacing the file deleted at the start of
        ' the method.
        doc.Save(StrManifest)

        Return StrManifest
    End Function

#End Region

#Region " Borrar Fichero Manifest "

    ''' <summary>
    ''' Deletes the file whose path PrepareSendDocumentManifest returned. File.Delete raises no
    ''' error when the file itself is already gone.
    ''' </summary>
    Public Shared Sub DeleteSendDocument(ByVal FileManifest As String)
        System.IO.File.Delete(FileManifest)
    End Sub

#End Region

#Region " Obtener Documento/s Gaia "

    Private Delegate Function GetDocs(ByVal filter As LorraVel.FilterList) As Object

    ''' <summary>
    ''' Downloads each listed document through ClsDI.Receive into RutaDoc\IDDocumento plus a format
    ''' extension, and returns a log with one entry per document. Failures never stop the loop: a
    ''' negative response keeps the platform's Resp.Text, and an exception records a fixed retry
    ''' message instead. IDDocumento goes through CInt for the log, so ids are expected to be
    ''' integer text.
    ''' </summary>
    Public Shared Function GetDocumentGaia(ByVal DataDoc As GaiaGetDocument) As LogProcessGAIA
        Dim Log As New LogProcessGAIA
        Dim nErrors As Integer = 0 : Dim nCreated As Integer = 0
        For Each StrDoc As GaiaInfoDoc In DataDoc.Documentos
            Try
                ' Example: RutaDoc "C:\Docs", IDDocumento "123" and format "UBL20" give
                ' "C:\Docs\123.xml". A format outside the three handled cases gives an empty
                ' target path.
                Dim strNewFichero As String = PrepareDocumentGaia(StrDoc.RutaDoc & "\" & StrDoc.IDDocumento, StrDoc.FormatoDoc)

                Dim Resp As LorraVel.MessageResponse = DataDoc.ClsDI.Receive(StrDoc.IDDocumento, strNewFichero)

                If Resp.Successful Then
                    ' ReDim Preserve grows the array by one slot while keeping earlier entries, so
                    ' nCreated is both the count and the next free index. After two successes the
                    ' array holds indexes 0 and 1 and nCreated is 2.
                    ReDim Preserve Log.CreatedElements(nCreated)
                    Log.CreatedElements(nCreated) = New ClassElementGAIA
                    Log.CreatedElements(nCreated).IDElement = CInt(StrDoc.IDDocumento)
                    Log.CreatedElements(nCreated).NElement = CInt(StrDoc.IDDocumento)
                    Log.CreatedElements(nCreated).DescElement = "Documento descargado correctamente de GAIA."

                    nCreated += 1
                Else
                    ' Errors keeps its own counter, so successes and failures each fill a dense
                    ' array with no gaps.
                    ReDim Preserve Log.Errors(nErrors)
                    Log.Errors(nErrors) = New ClassElementGAIA
                    Log.Errors(nErrors).NElement = CInt(StrDoc.IDDocumento)
                    Log.Errors(nErrors).IDElement = CInt(StrDoc.IDDocumento)
                    Log.Errors(nErrors).DescElement = "Error en la descarga del documento de GAIA."
                    Log.Errors(nErrors).MessageError = Resp.Text

                    nErrors += 1
                End If
            Catch ex As Exception
                ReDim Preserve Log.Errors(nErrors)
                Log.Errors(nErrors) = New ClassElementGAIA
                Log.Errors(nErrors).NElement = CInt(StrDoc.IDDocumento)
                Log.Errors(nErrors).IDElement = CInt(StrDoc.IDDocumento)
                Log.Errors(nErrors).DescElement = "Error en la descarga del documento de GAIA."
                Log.Errors(nErrors).MessageError = "No se ha podido Descargar el Documento, inténtelo mas tarde."

                nErrors += 1
            End Try
        Next

        Return Log
    End Function

    ''' <summary>
    ''' Maps a platform format code to a file extension and appends it to the given path. Under
    ''' Option Compare Text, "pdf_email" matches the PDF_EMAIL case too. Any other code returns
    ''' String.Empty.
    ''' </summary>
    Private Shared Function PrepareDocumentGaia(ByVal Fichero As String, ByVal Formato As String) As String
        Dim strReturn As String = String.Empty

        Select Case Formato
            Case "PDF_EMAIL" : strReturn = Fichero & ".pdf"
            Case "Q43" : strReturn = Fichero & ".q43"
            Case "UBL20" : strReturn = Fichero & ".xml"
        End Select

        Return strReturn
    End Function

    ''' <summary>
    ''' Returns a copy of the table without the rows whose DocFormat is BULK_PARTIES or PREFERENCES.
    ''' Clone copies only the schema, and each kept row is re-added from its ItemArray, so the
    ''' result shares no rows with DtGAIA.
    ''' </summary>
    Public Shared Function TratarDocumentsGAIA(ByVal DtGAIA As DataTable) As DataTable
        Dim DtReturn As DataTable = DtGAIA.Clone

        ' These two formats are the ones this file sends for party registration and preferences,
        ' so the filter keeps only business documents in the result.
        For Each DrGAIA As DataRow In DtGAIA.Select("DocFormat <> 'BULK_PARTIES' AND DocFormat <> 'PREFERENCES'")
            DtReturn.Rows.Add(DrGAIA.ItemArray)
        Next

        ' AcceptChanges turns the freshly added rows from Added to Unchanged, so a later Update or
        ' GetChanges on the result sees no pending inserts.
        If DtReturn.Rows.Count > 0 Then DtReturn.AcceptChanges()

        Return DtReturn
    End Function

    ''' <summary>
    ''' Exports the certificate's public part (X509ContentType.Cert carries no private key) to
    ''' C:\Temp\Certificado.cert, then zips the document and that certificate file into C:\Temp at
    ''' compression level 9. It returns the zip path. On any exception it shows a message box and
    ''' returns String.Empty.
    ''' </summary>
    Public Shared Function CompressDocumentGaia(ByVal ClsDI As LorraVel.ElvanorInterface, ByVal StrNomFichero As String, ByVal Certificate As System.Security.Cryptography.X509Certificates.X509Certificate2) As String
        Try
            Dim bytes As Byte() = Certificate.Export(System.Security.Cryptography.X509Certificates.X509ContentType.Cert)
            ' C:\Temp is used as is and never created, so a missing folder makes FileStream throw
            ' and the method falls into the Catch.
            Dim f As New FileStream("C:\Temp\Certificado.cert", FileMode.Create)
            f.Write(bytes, 0, bytes.Length)
            f.Close()

            Dim Files(1) As FileInfo
            Files(0) = New FileInfo(StrNomFichero)
            Files(1) = New FileInfo("C:\Temp\Certificado.cert")
            ' The Substring starts at the last backslash, so the separator is kept. For example
            ' "D:\out\f.pdf" yields "\f.pdf" and the path becomes "C:\Temp\" + "\f.pdf" + ".zip".
            ' A name with no backslash gives LastIndexOf -1, Substring throws, and the Catch
            ' returns String.Empty.
            Dim strReturn As String = "C:\Temp\" & StrNomFichero.Substring(StrNomFichero.LastIndexOf("\"), StrNomFichero.Length - StrNomFichero.LastIndexOf("\")) & ".zip"
            ' The zip name is rebuilt here with the same expression as strReturn. The two must
            ' stay identical, so that the returned path names the file actually created.
            Dim ZipOut As ZipOutputStream = New ZipOutputStream(File.Create("C:\Temp\" & StrNomFichero.Substring(StrNomFichero.LastIndexOf("\"), StrNomFichero.Length - StrNomFichero.LastIndexOf("\")) & ".zip"))
            ' In SharpZipLib, levels run from 0 (store) to 9 (maximum compression).
            ZipOut.SetLevel(9)

            Dim streamin As FileStream = File.OpenRead(Files(0).FullName)
            Dim zent1 As ZipEntry = New ZipEntry(Files(0).Name)
            zent1.DateTime = Now()
            ' The entry size is set from the source length before PutNextEntry, so the local
            ' header records it.
            zent1.Size = streamin.Length
            ZipOut.PutNextEntry(zent1)
            ' 2 ^ 12 is 4096, and a VB array bound is the last index, so the buffer holds 4097
            ' bytes.
            Dim buffer1((2 ^ 12)) As Byte
            Dim len1 As Integer = 1
            ' len1 starts at 1 only so the loop body runs once. The final Read returns 0, Write is
            ' then called with a zero count and writes nothing, and the loop ends.
            While len1 > 0
                len1 = streamin.Read(buffer1, 0, buffer1.Length)
                ZipOut.Write(buffer1, 0, len1)
            End While
            streamin.Close()

            Dim streamin2 As FileStream = File.OpenRead(Files(1).FullName)
            Dim zent2 As ZipEntry = New ZipEntry(Files(1).Name)
            zent2.DateTime = Now()
            zent2.Size = streamin2.Length
            ZipOut.PutNextEntry(zent2)
            Dim buffer2((2 ^ 12)) As Byte
            Dim len2 As Integer = 1
            While len2 > 0
                len2 = streamin2.Read(buffer2, 0, buffer2.Length)
                ZipOut.Write(buffer2, 0, len2)
            End While
            streamin2.Close()

            ' Finish writes the zip central directory, which a reader needs to list the entries;
            ' Close then closes the underlying file created by File.Create.
            ZipOut.Finish()
            ZipOut.Close()

            Return strReturn
        Catch ex As Exception
            ' The failure reaches the user only through this message box; callers see just the
            ' empty return value.
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha podido comprimir el documento: " & ex.Message, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Extracts every named zip entry into C:\Temp and returns the full path of the last entry
    ''' written. It returns String.Empty when nothing was written or when any exception occurs.
    ''' Entries whose resolved path falls outside C:\Temp are skipped without error.
    ''' </summary>
    Public Shared Function DeCompressDocumentGaia(ByVal ClsDI As LorraVel.ElvanorInterface, ByVal StrNomFichero As String, ByVal Certificate As System.Security.Cryptography.X509Certificates.X509Certificate2) As String
        Try
            ' Using closes the zip stream, and with it the file opened by File.OpenRead, even when
            ' Return runs from inside the block.
            Using ZipInput As ZipInputStream = New ZipInputStream(File.OpenRead(StrNomFichero))
            Dim entry As ZipEntry = ZipInput.GetNextEntry
            Dim fileName As String = String.Empty
            While Not (entry Is Nothing)
                ' GetFullPath keeps the trailing separator, so the StartsWith test below rejects a
                ' sibling folder such as "C:\TempOther\x".
                Dim baseDir As String = Path.GetFullPath("C:\Temp\")
                Dim targetPath As String = String.Empty
                ' Combine plus GetFullPath resolves ".." segments. For example, "..\x.txt" becomes
                ' "C:\x.txt", which fails the StartsWith check. A rooted entry name makes Combine
                ' return that name itself, and the same check then excludes it.
                If [Global].Length(entry.Name) > 0 Then targetPath = Path.GetFullPath(Path.Combine(baseDir, entry.Name))
                ' Entries with an empty name, and entries whose resolved path leaves the base
                ' folder, are neither written nor counted as the result.
                If [Global].Length(entry.Name) > 0 AndAlso targetPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
                    Using streamwriter As FileStream = File.Create(targetPath)
                    Dim size As Long = entry.Size
                    Dim buffer((2 ^ 12)) As Byte
                    ' Reads the current entry until Read returns 0, which marks the end of that
                    ' entry's data. The entry.Size assigned to size above is overwritten by the
                    ' first Read and serves only as an initial value.
                    While True
                        size = ZipInput.Read(buffer, 0, buffer.Length)
                        If size > 0 Then
                            streamwriter.Write(buffer, 0, size)
                        Else
                            Exit While
                        End If
                    End While
                    End Using
                    ' fileName is replaced for each written entry. For a zip holding a document
                    ' and then a certificate, the certificate's path is returned.
                    fileName = targetPath
                End If
                entry = ZipInput.GetNextEntry
            End While

            Return fileName
            End Using
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Private Delegate Function CompressDoc(ByVal ClsDI As LorraVel.ElvanorInterface2, ByVal StrNomFichero As String, ByVal Certificate As System.Security.Cryptography.X509Certificates.X509Certificate2) As String

#End Region

#Region " Certificado GAIA "

    ''' <summary>
    ''' Opens the current user's personal ("My") store read-only and shows the platform selection
    ''' dialog in single-selection mode. Returns the chosen certificate, or Nothing when the user
    ''' cancels or selects nothing.
    ''' </summary>
    Public Shared Function GetCertificateGaia() As X509Certificate2
        Dim CertStore As New X509Store("My", StoreLocation.CurrentUser)
        CertStore.Open(OpenFlags.ReadOnly)


        ' The store is closed right after the dialog returns; the selected certificate object
        ' stays usable after Close.
        Dim Certs As X509CertificateCollection = X509Certificate2UI.SelectFromCollection(CertStore.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
        CertStore.Close()
        ' Cancel yields an empty collection rather than Nothing; the test handles both cases.
        If Not Certs Is Nothing AndAlso Certs.Count > 0 Then
            Dim Cert As X509Certificate2

            Cert = Certs(0)

            Return Cert
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Sets the thumbprint of either the given certificate or one chosen by the user on ClsDI.
    ''' Returns True once it is set, and False when no certificate is available or when
    ''' setThumbprint throws; the exception case also shows a message box.
    ''' </summary>
    Public Shared Function SetCertThumbprintGAIA(ByRef ClsDI As LorraVel.ElvanorInterface2, Optional ByVal Cert As X509Certificate2 = Nothing) As Boolean

        Dim CurrPrint As X509Certificate2

        Try
            ' An explicit certificate skips the selection dialog entirely, which lets batch
            ' callers reuse a certificate already picked.
            If Not Cert Is Nothing Then CurrPrint = Cert Else CurrPrint = GetCertificateGaia()
            If Not CurrPrint Is Nothing Then
                ClsDI.setThumbprint(CurrPrint.Thumbprint)

                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha podido establecer la huella digital del Certificado en las comunicaciones con GAIA.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Return False
        End Try

    End Function

#End Region

#Region " Aceptar o Rechazar Documento Gaia "

    ''' <summary>
    ''' Calls ClsDI.Accept for each id in turn and collects the outcomes in a log. The log is shown
    ''' through TratarGAIALog rather than returned. A failure on one id is logged and the loop moves
    ''' on to the next.
    ''' </summary>
    Public Shared Sub AcceptDocument(ByVal DataDocs As GaiaChangeDocumentStatus)
        Dim Log As New LogProcessGAIA
        Dim nErrors As Integer = 0 : Dim nCreated As Integer = 0
        For Each IDDoc As String In DataDocs.IDDocumentos
            Try
                ' A negative response is logged with the platform's Resp.Text, while an exception
                ' below gets a fixed retry message.
                Dim Resp As LorraVel.StringResponse = DataDocs.ClsDI.Accept(IDDoc)

                If Resp.Successful Then
                    ReDim Preserve Log.CreatedElements(nCreated)
                    Log.CreatedElements(nCreated) = New ClassElementGAIA
                    Log.CreatedElements(nCreated).IDElement = CInt(IDDoc)
                    Log.CreatedElements(nCreated).NElement = CInt(IDDoc)
                    Log.CreatedElements(nCreated).DescElement = "Documento Aceptado correctamente en GAIA."

                    nCreated += 1
                Else
                    ReDim Preserve Log.Errors(nErrors)
                    Log.Errors(nErrors) = New ClassElementGAIA
                    Log.Errors(nErrors).NElement = CInt(IDDoc)
                    Log.Errors(nErrors).IDElement = CInt(IDDoc)
                    Log.Errors(nErrors).DescElement = "Error en la aceptación del Documento."
                    Log.Errors(nErrors).MessageError = Resp.Text

                    nErrors += 1
                End If
            Catch ex As Exception
                ReDim Preserve Log.Errors(nErrors)
                Log.Errors(nErrors) = New ClassElementGAIA
                Log.Errors(nErrors).NElement = CInt(IDDoc)
                Log.Errors(nErrors).IDElement = CInt(IDDoc)
                Log.Errors(nErrors).DescElement = "Error en la aceptación del Documento."
                Log.Errors(nErrors).MessageError = "No se ha podido aceptar el Documento, inténtelo mas tarde."

                nErrors += 1
            End Try
        Next

        ' Shows the modal log dialog only when at least one success or error was recorded.
        TratarGAIALog(Log)
    End Sub

    ''' <summary>
    ''' Mirror of AcceptDocument that calls ClsDI.Reject. It uses the same per-id logging, failures
    ''' do not stop the loop, and the result goes to the same dialog.
    ''' </summary>
    Public Shared Sub RejectDocument(ByVal DataDocs As GaiaChangeDocumentStatus)
        Dim Log As New LogProcessGAIA
        Dim nErrors As Integer = 0 : Dim nCreated As Integer = 0
        For Each IDDoc As String In DataDocs.IDDocumentos
            Try
                Dim Resp As LorraVel.StringResponse = DataDocs.ClsDI.Reject(IDDoc)

                If Resp.Successful Then
                    ReDim Preserve Log.CreatedElements(nCreated)
                    Log.CreatedElements(nCreated) = New ClassElementGAIA
                    Log.CreatedElements(nCreated).IDElement = CInt(IDDoc)
                    Log.CreatedElements(nCreated).NElement = CInt(IDDoc)
                    Log.CreatedElements(nCreated).DescElement = "Documento Rechazado correctamente en GAIA."

                    nCreated += 1
                Else
                    ReDim Preserve Log.Errors(nErrors)
                    Log.Errors(nErrors) = New ClassElementGAIA
                    Log.Errors(nErrors).NElement = CInt(IDDoc)
                    Log.Errors(nErrors).IDElement = CInt(IDDoc)
                    Log.Errors(nErrors).DescElement = "Error en el rechazo del Documento."
                    Log.Errors(nErrors).MessageError = Resp.Text

                    nErrors += 1
                End If
            Catch ex As Exception
                ReDim Preserve Log.Errors(nErrors)
                Log.Errors(nErrors) = New ClassElementGAIA
                Log.Errors(nErrors).NElement = CInt(IDDoc)
                Log.Errors(nErrors).IDElement = CInt(IDDoc)
                Log.Errors(nErrors).DescElement = "Error en el rechazo del Documento."
                Log.Errors(nErrors).MessageError = "No se ha podido rechazar el Documento, inténtelo mas tarde."

                nErrors += 1
            End Try
        Next

        TratarGAIALog(Log)
    End Sub

#End Region

#Region " Firmar Documentos "

    ''' <summary>
    ''' This signature must match FacturacionElectronicaPdf.FirmarPDFs for AddressOf to bind in
    ''' SignDocumentPDFGAIA.
    ''' </summary>
    Private Delegate Function FirmarDoc(ByVal DatosFirma As SignatureInfo, ByVal Cert As X509Certificate2, ByVal urlServidorTimeStamp As String) As String

    ''' <summary>
    ''' Signs the PDF described by DatosFirma through FirmarPDFs, run by FrmProgressGAIA.Start. An
    ''' empty returned string means success. Any other text is shown as a warning and makes the
    ''' function return False, so callers only see a Boolean.
    ''' </summary>
    Public Shared Function SignDocumentPDFGAIA(ByVal DatosFirma As SignatureInfo, ByVal Cert As X509Certificate2, ByVal urlServidorTimeStamp As String) As Boolean

        Dim MiFirma As New FirmarDoc(AddressOf FacturacionElectronicaPdf.FirmarPDFs)


        Dim PgProgress As New FrmProgressGAIA
        ' The object array is passed positionally, so its order must follow the FirmarDoc
        ' parameters: signature data, certificate, timestamp server.
        Dim StrResponse As String = PgProgress.Start(MiFirma, New Object() {DatosFirma, Cert, urlServidorTimeStamp}, "Firmando Documento Seleccionado...")

        If StrResponse.Length > 0 Then
            ExpertisApp.GenerateMessage(StrResponse, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If

    End Function

#End Region

#Region " Login Gaia "

    Private Delegate Function Logear(ByVal username As String, ByVal password As String) As LorraVel.StringResponse

#End Region

#Region " Preferencias de Correo Gaia "

    Private Delegate Function SendPreferences(ByVal filename As String, ByVal sender As String, ByVal receiver As String, ByVal channel As String, ByVal role As String) As LorraVel.StringResponse

#End Region

#Region " Alta de Letter Bulk Party "

    Private Delegate Function SendBulkParty(ByVal filename As String, ByVal sender As String, ByVal receiver As String, ByVal channel As String, ByVal role As String) As LorraVel.StringResponse

    ''' <summary>
    ''' Writes DirTempGAIA\BULK_PARTIES.xml with an XML declaration and a single party element (id
    ''' from CifCliente, name in CDATA, email). It sends that file with format BULK_PARTIES from
    ''' CifEmpresa to CIFGaiaNetExchange and deletes it afterwards. Returns the platform response,
    ''' or Nothing if Send throws; EnvioFacturaGAIA checks for Nothing before reading Successful.
    ''' </summary>
    Public Shared Function RegisterAutomaticBulkParty(ByVal DataDoc As GaiaDataDocumentInfo) As LorraVel.StringResponse
        If Not System.IO.Directory.Exists(DirTempGAIA) Then System.IO.Directory.CreateDirectory(DirTempGAIA)

        ' The fixed file name means each registration overwrites the previous one; the file is
        ' removed again after the Send call.
        If System.IO.File.Exists(DirTempGAIA & "\BULK_PARTIES.xml") Then System.IO.File.Delete(DirTempGAIA & "\BULK_PARTIES.xml")
        Dim StrManifest As String = DirTempGAIA & "\BULK_PARTIES.xml"

        'Crear Fichero xml 
        Dim doc As New XmlDocument
        ' The declaration node is appended before the root so the saved file begins with an XML
        ' declaration, unlike the send manifest.
        Dim declaration As XmlNode = doc.CreateNode(XmlNodeType.XmlDeclaration, "", "", "")
        doc.AppendChild(declaration)
        Dim nodeCustomerToSend As XmlNode = doc.CreateNode(XmlNodeType.Element, "", "gneBulkPartiesRegister", "")
        Dim nodePartie1 As XmlElement = doc.CreateNode(XmlNodeType.Element, "", "party", "")
        nodePartie1.SetAttribute("id", DataDoc.CifCliente)
        Dim nodeName1 As XmlElement = doc.CreateNode(XmlNodeType.Element, "", "name", "")
        ' Wrapping the customer name in CDATA keeps characters such as & or < in company names
        ' from needing escapes.
        Dim nodeCdata1 As XmlNode = doc.CreateNode(XmlNodeType.CDATA, "", "DATA", "")
        nodeCdata1.InnerText = DataDoc.DescCliente
        Dim nodeEmail1 As XmlElement = doc.CreateNode(XmlNodeType.Element, "", "emailAddress", "")
        nodeEmail1.InnerText = DataDoc.EMailCliente
        nodeName1.AppendChild(nodeCdata1)
        nodePartie1.AppendChild(nodeName1)
        nodePartie1.AppendChild(nodeEmail1)
        nodeCustomerToSend.AppendChild(nodePartie1)

        doc.AppendChild(nodeCustomerToSend)

        doc.Save(StrManifest)

        Dim Resp As LorraVel.StringResponse

        Try
            ' The last argument is a single space rather than an empty string; the sender and
            ' receiver order is company first, then the fixed identifier.
            Resp = DataDoc.ClsDI.Send(StrManifest, DataDoc.CifEmpresa, CIFGaiaNetExchange, "BULK_PARTIES", " ")

            System.IO.File.Delete(StrManifest)

            Return Resp
        Catch ex As Exception
            ' The file is deleted on the exception path too, so no BULK_PARTIES.xml is left behind
            ' either way.
            System.IO.File.Delete(StrManifest)

            Return Nothing
        End Try
    End Function

#End Region

#Region " Obtener Hístorial del Documento Gaia "

    Private Delegate Function GetHistDoc(ByVal documentId As Integer) As LorraVel.EventListResponse

    ''' <summary>
    ''' Parses the Manifest XML text (not a file path) and turns each child of an "updates" element
    ''' directly under the first node into one history row. Each row holds the date and time, the
    ''' old and new super and inner statuses, and their descriptions from GetGAIAEstadosDoc. The
    ''' first node must be the root element; if it is a declaration, it has no children and no rows
    ''' are produced.
    ''' </summary>
    Public Shared Function GetDocumentGAIAHistory(ByVal DataDoc As GaiaDataDocumentInfo, ByVal Manifest As String) As DataTable
        Dim DtReturn As DataTable = GetDtGAIAHistorialDocData()

        Dim DtEstados As DataTable = GetGAIAEstadosDoc()

        Dim doc As XmlDocument = New XmlDocument()
        ' A Nothing resolver stops LoadXml from fetching external DTDs or entities referenced by
        ' the text.
        doc.XmlResolver = Nothing

        Try
            Dim NodoMessage As XmlNode
            doc.LoadXml(Manifest)

            For Each NodoMessage In doc.FirstChild.ChildNodes

                ' Under Option Compare Text this matches "updates" in any letter case.
                If NodoMessage.Name = "updates" Then

                    For Each nodoUpdate As XmlNode In NodoMessage.ChildNodes


                        Dim DrNwHistory As DataRow = DtReturn.NewRow

                        DrNwHistory("IDDocumento") = DataDoc.IntDoc
                        ' Timestamp text is the date attribute, " - ", then the time attribute. A
                        ' missing attribute gives Nothing and throws, which ends the loop in the
                        ' Catch.
                        DrNwHistory("TimeStamp") = nodoUpdate.Attributes("date").Value & " - " & nodoUpdate.Attributes("time").Value

                        ' nodoUpdate("superStatus") returns the first child element with that
                        ' name, and its old and new attributes fill the prior and current columns.
                        DrNwHistory("SuperStatusPrior") = nodoUpdate("superStatus").Attributes("old").Value
                        DrNwHistory("SuperStatusCurrent") = nodoUpdate("superStatus").Attributes("new").Value

                        DrNwHistory("InnerStatusPrior") = nodoUpdate("innerStatus").Attributes("old").Value
                        DrNwHistory("InnerStatusCurrent") = nodoUpdate("innerStatus").Attributes("new").Value

                        ' Descriptions are looked up by the super and inner pair. For example, new
                        ' values CLOSED and ACCEPTED give "Documento Aceptado". A pair with no
                        ' matching row leaves the description column DBNull.
                        Dim DrFoundEstado As DataRow() = DtEstados.Select("StatusSuper = '" & DrNwHistory("SuperStatusCurrent") & "' AND StatusInner = '" & DrNwHistory("InnerStatusCurrent") & "'")
                        If DrFoundEstado.Length > 0 Then DrNwHistory("DescEstadoActual") = DrFoundEstado(0)("DescEstado")

                        DrFoundEstado = DtEstados.Select("StatusSuper = '" & DrNwHistory("SuperStatusPrior") & "' AND StatusInner = '" & DrNwHistory("InnerStatusPrior") & "'")
                        If DrFoundEstado.Length > 0 Then DrNwHistory("DescEstadoAnterior") = DrFoundEstado(0)("DescEstado")

                        DtReturn.Rows.Add(DrNwHistory)

                    Next

                End If


            Next

            Return DtReturn
        Catch ex As Exception

        End Try


    End Function

#End Region

#Region " Preparar Fichero Enviar Documento "

    Private Delegate Function SendDoc(ByVal filename As String, ByVal manifest As String) As Object

#End Region

#End Region

#Region " Generar y Enviar Documentos a Plataforma Gaia "

    ''' <summary>
    ''' Entry point for sending documents. An empty or missing table only shows a warning. Of the
    ''' protocol cases, UBL20 combined with the FacturaVentaCabecera entity hands the rows to
    ''' GenerarEnviarFacturaGaia, passing Formato through unchanged.
    ''' </summary>
    Public Sub GenerarEnviarDocumentosGaia(ByVal DtDatos As DataTable, ByVal Entity As String, ByVal Formato As enumGAIAProtocol)
        If Not DtDatos Is Nothing AndAlso DtDatos.Rows.Count > 0 Then
            Select Case Formato
                Case enumGAIAProtocol.Q43
                Case enumGAIAProtocol.UBL20

                    Select Case Entity
                        Case "FacturaVentaCabecera"
                            GenerarEnviarFacturaGaia(DtDatos, Formato)

                    End Select

                Case enumGAIAProtocol.PDF_EMAIL
                Case enumGAIAProtocol.PDF_X400
            End Select
        Else
            ExpertisApp.GenerateMessage("No hay datos para procesar documentos para enviar a la Plataforma GAIA.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Batch body run behind the progress form, once per invoice row. It deletes leftover files,
    ''' exports report IFVELEC for that IDFactura to a PDF, signs it into a .S.pdf, registers the
    ''' customer as a bulk party when needed, sends it, and logs the outcome. After the loop, the
    ''' platform ids of the successful sends are written back to
    ''' FacturaVentaCabecera.IDDocumentoGAIA. Failures at any step are logged per invoice, and the
    ''' loop continues.
    ''' </summary>
    Private Function EnvioFacturaGAIA(ByVal ClsDI As LorraVel.ElvanorInterface2, ByVal DtDatosOrigen As DataTable, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal Formato As enumGAIAProtocol) As LogProcessGAIA
        Dim StrOutDirWork As String = DirTempGAIA & "\"
        Dim FormatDateOut As String = "ddMMyyyy"
        Dim StrDateNameOut As String = Format(Today, FormatDateOut)
        ' The Cif of the first company-data row, with Nz turning a null into an empty string, is
        ' passed to every GaiaDataDocumentInfo in the batch as its third constructor argument.
        Dim StrNameBatch As String = CStr([Global].Nz(ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing).Rows(0)("Cif"), String.Empty))

        Dim ClUpdate As GaiaUpdateDocumentInfo

        If Not System.IO.Directory.Exists(StrOutDirWork) Then
            System.IO.Directory.CreateDirectory(StrOutDirWork)
        End If

        ' The timestamp server address is read once and handed to every signing call.
        Dim urlServidorTimeStamp As String = (New Parametro()).ServidorTimeStampCert

        Dim Log As New LogProcessGAIA
        Dim nErrors As Integer = 0 : Dim nCreated As Integer = 0
        ' Preferences are loaded once per batch and shared by every document's
        ' GaiaDataDocumentInfo.
        Dim DtGaiaPreferences As DataTable = GetGaiaPreferences()

        ' A single SignatureInfo is reused. Its source and destination paths are overwritten at
        ' the start of each iteration's Try, before signing.
        Dim SigInfo As New Cyrinex.Expertis.Business.General.SignatureInfo

        ' Select with no filter returns every row as an array. The loop therefore works on a
        ' snapshot and is unaffected by changes to the table while it runs.
        For Each DrFactura As DataRow In DtDatosOrigen.Select
            'Si Existen Ficheros en Memoria Borrarlos
            If System.IO.File.Exists(StrOutDirWork & StrDateNameOut & "_" & DrFactura("NFactura") & ".pdf") Then
                System.IO.File.Delete((StrOutDirWork & StrDateNameOut & "_" & DrFactura("NFactura") & ".pdf"))
            End If
            If System.IO.File.Exists(StrOutDirWork & StrDateNameOut & "_" & DrFactura("NFactura") & ".S.pdf") Then
                System.IO.File.Delete((StrOutDirWork & StrDateNameOut & "_" & DrFactura("NFactura") & ".S.pdf"))
            End If

            ' File names follow DirTempGAIA\ddMMyyyy_NFactura. For example, invoice F100 exported
            ' on a given day gives "<day>_F100.pdf", and after signing "<day>_F100.S.pdf". These
            ' are the same names the deletion block above checks.
            Dim repStockArticulos As Expertis.Engine.UI.Report = New Expertis.Engine.UI.Report("IFVELEC")
            Dim Fil As Expertis.Engine.Filter = New Expertis.Engine.Filter()
            Fil.Add("IDFactura", FilterOperator.Equal, DrFactura("IDFactura"))
            repStockArticulos.Filter.Add(Fil)
            repStockArticulos.ExportOptions.ExportType = ReportExportDestinationType.DiskFile
            repStockArticulos.ExportOptions.FormatType = ReportExportFormatType.PortableDocFormat
            ' DiskFileName is set without an extension. The code below assumes the export adds
            ' ".pdf" to it.
            repStockArticulos.ExportOptions.ExportToDiskFile.DiskFileName = StrOutDirWork & StrDateNameOut & "_" & DrFactura("NFactura")

            Try

                ' OpenReport runs the export. If it throws, the Catch logs ex.Message against this
                ' invoice and the loop continues.
                ExpertisApp.OpenReport(repStockArticulos)

                Dim StrPDF As String = repStockArticulos.ExportOptions.ExportToDiskFile.DiskFileName + ".pdf"

                SigInfo.FicheroFirmarOrigen = repStockArticulos.ExportOptions.ExportToDiskFile.DiskFileName + ".pdf"
                SigInfo.FicheroFirmarDestino = repStockArticulos.ExportOptions.ExportToDiskFile.DiskFileName + ".S.pdf"

                ' When signing fails, the unsigned PDF is not removed here. It stays until the
                ' deletion block at the top of the loop runs again for the same invoice and day.
                Dim Firmado As Boolean = SignDocumentPDFGAIA(SigInfo, Cert, urlServidorTimeStamp)

                If Not Firmado Then

                    ReDim Preserve Log.Errors(nErrors)
                    Log.Errors(nErrors) = New ClassElementGAIA
                    ' On the error paths NElement holds NFactura and IDElement holds IDFactura.
                    ' These entries are only shown in the dialog, never written back.
                    Log.Errors(nErrors).NElement = DrFactura("NFactura")
                    Log.Errors(nErrors).IDElement = DrFactura("IDFactura")
                    Log.Errors(nErrors).DescElement = "Fallo en el proceso de generación del documento"
                    Log.Errors(nErrors).MessageError = "No se ha podido Firmar el fichero: " & DrFactura("NFactura")

                    nErrors += 1

                Else
                    ' After a good signature only the signed .S.pdf is kept. On a failed send it
                    ' stays in the temp folder, and on success both files are removed.
                    System.IO.File.Delete(SigInfo.FicheroFirmarOrigen)

                    StrPDF = SigInfo.FicheroFirmarDestino

                    ' The signed file is what gets sent. Formato, the customer Cif and the Sender
                    ' role travel with it into SendDocumentGaia.
                    Dim GaiaDataDoc As New GaiaDataDocumentInfo(ClsDI, SigInfo.FicheroFirmarDestino, StrNameBatch, DrFactura("CifCliente"), Formato, enumGAIARole.Sender, Cert)

                    GaiaDataDoc.DtPreferences = DtGaiaPreferences

                    GaiaDataDoc.DescCliente = DrFactura("DescCliente")
                    GaiaDataDoc.EMailCliente = DrFactura("EMail")

                    ' A customer with no GAIAEmail is registered as a bulk party first. GAIAEmail
                    ' is then set to the invoice EMail only when the registration succeeds, so
                    ' later sends for that customer skip this step.
                    If [Global].Length(DrFactura("GAIAEmail")) = 0 Then
                        Dim RespBulk As LorraVel.StringResponse = RegisterAutomaticBulkParty(GaiaDataDoc)
                        If Not RespBulk Is Nothing AndAlso RespBulk.Successful Then UpdateClienteDataGAIA(DrFactura("IDCliente"), DrFactura("EMail"))
                    End If

                    ' The send reads preferences and customer data from GaiaDataDoc, which is why
                    ' DtPreferences, DescCliente and EMailCliente are filled before this call.
                    Dim Result As LorraVel.StringResponse = SendDocumentGaia(GaiaDataDoc)

                    If Result.Successful Then
                        ReDim Preserve Log.CreatedElements(nCreated)
                        Log.CreatedElements(nCreated) = New ClassElementGAIA
                        ' Here IDElement is the platform id read from GaiaDataDoc.IntDoc after the
                        ' send, and NElement is IDFactura. UpdateGaiaDataExpertis relies on this
                        ' layout: it loads the invoice by NElement and stores IDElement in
                        ' IDDocumentoGAIA.
                        Log.CreatedElements(nCreated).IDElement = GaiaDataDoc.IntDoc
                        Log.CreatedElements(nCreated).NElement = DrFactura("IDFactura")
                        Log.CreatedElements(nCreated).DescElement = "Creado y enviado correctamente a GAIA"

                        nCreated += 1

                        If System.IO.File.Exists(SigInfo.FicheroFirmarOrigen) Then System.IO.File.Delete(SigInfo.FicheroFirmarOrigen)
                        If System.IO.File.Exists(SigInfo.FicheroFirmarDestino) Then System.IO.File.Delete(SigInfo.FicheroFirmarDestino)
                    Else
                        ReDim Preserve Log.Errors(nErrors)
                        Log.Errors(nErrors) = New ClassElementGAIA
                        Log.Errors(nErrors).NElement = DrFactura("NFactura")
                        Log.Errors(nErrors).IDElement = DrFactura("IDFactura")
                        Log.Errors(nErrors).DescElement = "No se ha podido enviar el fichero: " & SigInfo.FicheroFirmarDestino & " a la plataforma GAIA."
                        Log.Errors(nErrors).MessageError = Result.Text

                        nErrors += 1
                    End If
                End If

            Catch ex As Exception

                ' Any exception from report export, signing, registration or sending ends up here
                ' with its own message.
                ReDim Preserve Log.Errors(nErrors)
                Log.Errors(nErrors) = New ClassElementGAIA
                Log.Errors(nErrors).NElement = DrFactura("NFactura")
                Log.Errors(nErrors).IDElement = DrFactura("IDFactura")
                Log.Errors(nErrors).DescElement = "Fallo en el proceso de generación del documento"
                Log.Errors(nErrors).MessageError = ex.Message

                nErrors += 1

            End Try

        Next

        ' Entity name and column name tell UpdateGaiaDataExpertis which business class to load and
        ' which field receives the platform id.
        ClUpdate = New GaiaUpdateDocumentInfo("FacturaVentaCabecera", "IDDocumentoGAIA")

        ' Runs once after the whole batch, and only over CreatedElements, so invoices that failed
        ' keep their previous IDDocumentoGAIA.
        UpdateGaiaDataExpertis(ClUpdate, Log)

        Return Log
    End Function

    ''' <summary>
    ''' Creates a new ClsDI, asks the user for a certificate and logs in with it. Only after a
    ''' successful login does it run EnvioFacturaGAIA behind the progress form, then show the
    ''' resulting log with the dialog's buttons enabled. A failed login ends the method with no log
    ''' shown.
    ''' </summary>
    Public Sub GenerarEnviarFacturaGaia(ByVal DtDatosOrigen As DataTable, ByVal Formato As enumGAIAProtocol)
        Dim ClsDI As New LorraVel.ElvanorInterface2
        Dim Cert As X509Certificate2 = GetCertificateGaia()

        If Not Cert Is Nothing Then
            ' The certificate is passed to LoginGaia here and then to the batch, so the same
            ' certificate is used for login, signing and sending.
            Dim LonResp As LoginGaiaResponse = LoginGaia(ClsDI, Cert, True)

            If LonResp.Logeado Then
                'Envio
                Dim MiEnvio As New Envio(AddressOf EnvioFacturaGAIA)

                Dim PgProgress As New FrmProgressGAIA
                ' The argument array order must follow the Envio delegate: ClsDI, rows,
                ' certificate, format.
                Dim Log As LogProcessGAIA = PgProgress.Start(MiEnvio, New Object() {ClsDI, DtDatosOrigen, Cert, Formato}, "Generando Documento y Enviando a Plataforma GAIA...")

                TratarGAIALog(Log, True)
            End If

        Else
            ' Cancelling the certificate dialog stops the whole process before any login or file
            ' work.
            ExpertisApp.GenerateMessage("No se ha seleccionado un Certificado para el proceso.|Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbCrLf)
        End If

    End Sub

#Region " Delegados Expertis Gaia "

    ''' <summary>
    ''' This signature must match EnvioFacturaGAIA so that AddressOf can bind it in
    ''' GenerarEnviarFacturaGaia.
    ''' </summary>
    Private Delegate Function Envio(ByVal ClsDI As LorraVel.ElvanorInterface2, ByVal DtDatosOrigen As DataTable, ByVal Cert As X509Certificate2, ByVal Formato As enumGAIAProtocol) As LogProcessGAIA

#End Region

#Region " Update de Datos EMail Cliente GAIA "

    ''' <summary>
    ''' Loads the customer by primary key, stores the email in GAIAEmail and saves the row. An
    ''' unknown id changes nothing. EnvioFacturaGAIA uses a non-empty GAIAEmail as the sign that
    ''' bulk-party registration has already been done.
    ''' </summary>
    Public Shared Sub UpdateClienteDataGAIA(ByVal IDCliente As String, ByVal EmailCliente As String)
        Dim Cliente As New Cliente()
        Dim DtCliente As DataTable = Cliente.SelOnPrimaryKey(IDCliente)

        If Not DtCliente Is Nothing AndAlso DtCliente.Rows.Count > 0 Then
            DtCliente.Rows(0)("GAIAEmail") = EmailCliente

            Cliente.Update(DtCliente)
        End If
    End Sub

#End Region

#End Region

#Region " Actualizar campos BD de Expertis tras tratamiento "

    ''' <summary>
    ''' For each created log entry, loads the entity row whose key is NElement, writes IDElement
    ''' into the IDFieldGAIA column, and saves it. FacturaVentaCabecera is the only entity mapped. A
    ''' log with no created entries leaves the database untouched.
    ''' </summary>
    Public Sub UpdateGaiaDataExpertis(ByVal DtData As GaiaUpdateDocumentInfo, ByVal Log As LogProcessGAIA)
        If [Global].Length(Log.CreatedElements) > 0 Then
            Dim Entidad As BusinessHelper

            Select Case DtData.Entity
                Case "FacturaVentaCabecera" : Entidad = New FacturaVentaCabecera()
            End Select

            For Each ElementLog As ClassElementGAIA In Log.CreatedElements
                Dim dt As DataTable = Entidad.SelOnPrimaryKey(ElementLog.NElement)

                ' Rows(0) assumes the key found a row; each entry is saved separately, one Update
                ' per element.
                dt.Rows(0)(DtData.IDFieldGAIA) = ElementLog.IDElement

                Entidad.Update(dt)
            Next
        End If
    End Sub

#End Region

#Region " Comunes Log GAIA "

    ''' <summary>
    ''' Shared schema for the log dialog. All four columns are strings, so integer ids from the log
    ''' are stored as text.
    ''' </summary>
    Public Shared Function CrearLogDataSourceGAIA() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("IDElement", GetType(String))
        dt.Columns.Add("NElement", GetType(String))
        dt.Columns.Add("DescElement", GetType(String))
        dt.Columns.Add("MessageError", GetType(String))

        Return dt
    End Function

    ''' <summary>
    ''' Flattens a log into one table and shows it in the LogDataGAIA dialog. Success rows fill
    ''' IDElement, NElement and DescElement. Error rows fill NElement, DescElement and MessageError
    ''' and leave IDElement empty, which is how the two kinds can be told apart. With no rows at
    ''' all, no dialog opens.
    ''' </summary>
    Public Shared Sub TratarGAIALog(ByVal LogPrc As LogProcessGAIA, Optional ByVal VerBotones As Boolean = False)
        Dim DtData As DataTable = CrearLogDataSourceGAIA()

        If Not LogPrc.CreatedElements Is Nothing Then
            For Each ElementLog As ClassElementGAIA In LogPrc.CreatedElements
                Dim dr As DataRow = DtData.NewRow

                dr("IDElement") = ElementLog.IDElement
                dr("NElement") = ElementLog.NElement
                dr("DescElement") = ElementLog.DescElement

                DtData.Rows.Add(dr)
            Next
        End If

        ' Errors follow the successes, so the dialog lists all successes first.
        If Not LogPrc.Errors Is Nothing Then
            For Each ElementLog As ClassElementGAIA In LogPrc.Errors
                Dim dr As DataRow = DtData.NewRow

                dr("NElement") = ElementLog.NElement
                dr("DescElement") = ElementLog.DescElement
                dr("MessageError") = ElementLog.MessageError

                DtData.Rows.Add(dr)
            Next
        End If

        ' VerBotones is only forwarded to the form. Only the invoice batch passes True; accept and
        ' reject use the default False.
        If DtData.Rows.Count > 0 Then
            Dim frm As New LogDataGAIA
            frm.VerButtons = VerBotones
            frm.DataSource = DtData

            frm.ShowDialog()
        End If
    End Sub

#End Region

#Region " Estados de documentos GAIA "

    ''' <summary>
    ''' Builds the fixed table of nine platform states (IDEstado 0 to 8), keyed by the StatusSuper
    ''' and StatusInner pair, each with a short and a long Spanish description.
    ''' GetDocumentGAIAHistory and GetGAIAEstadoDoc look rows up by that pair.
    ''' </summary>
    Public Shared Function GetGAIAEstadosDoc() As DataTable
        Dim DtReturn As New DataTable

        DtReturn.Columns.Add("IDEstado", GetType(Integer))
        DtReturn.Columns.Add("StatusSuper", GetType(String))
        DtReturn.Columns.Add("StatusInner", GetType(String))
        DtReturn.Columns.Add("DescEstado", GetType(String))
        DtReturn.Columns.Add("DescEstadoLarga", GetType(String))

        Dim DrEstado0 As DataRow = DtReturn.NewRow()
        DrEstado0("IDEstado") = 0
        DrEstado0("StatusSuper") = "UNKNOWN"
        DrEstado0("StatusInner") = "UNKNOWN"
        DrEstado0("DescEstado") = "Problemas en Servidor"
        DrEstado0("DescEstadoLarga") = "Existe una referencia al Documento en la plataforma, pero este no se puede identificar circunstancialmente por problemas de infraestructura."
        DtReturn.Rows.Add(DrEstado0)

        Dim DrEstado1 As DataRow = DtReturn.NewRow()
        DrEstado1("IDEstado") = 1
        DrEstado1("StatusSuper") = "NEW"
        DrEstado1("StatusInner") = "NEW"
        DrEstado1("DescEstado") = "Nuevo / Procesando en Servidor"
        DrEstado1("DescEstadoLarga") = "El Documento está siendo procesado. Se ha instanciado su registro pero todavía no ha terminado la transacción de inserción del mismo."
        DtReturn.Rows.Add(DrEstado1)

        ' Inner NEW appears with both super NEW and super OPEN, so both parts of the pair are
        ' needed to pick a single row.
        Dim DrEstado2 As DataRow = DtReturn.NewRow()
        DrEstado2("IDEstado") = 2
        DrEstado2("StatusSuper") = "OPEN"
        DrEstado2("StatusInner") = "NEW"
        DrEstado2("DescEstado") = "Nuevo / Disponible para Descarga"
        DrEstado2("DescEstadoLarga") = "El Documento se encuentra subido a la plataforma y listo para ser Descargado."
        DtReturn.Rows.Add(DrEstado2)

        Dim DrEstado3 As DataRow = DtReturn.NewRow()
        DrEstado3("IDEstado") = 3
        DrEstado3("StatusSuper") = "OPEN"
        DrEstado3("StatusInner") = "DOWNLOADED"
        DrEstado3("DescEstado") = "Descargado / Pendiente de Conf.-Rechazo"
        DrEstado3("DescEstadoLarga") = "El Documento ha sido descargado por el Receptor, a la espera de que el mismo confirme su aceptación o rechazo."
        DtReturn.Rows.Add(DrEstado3)

        Dim DrEstado4 As DataRow = DtReturn.NewRow()
        DrEstado4("IDEstado") = 4
        DrEstado4("StatusSuper") = "CLOSED"
        DrEstado4("StatusInner") = "ACCEPTED"
        DrEstado4("DescEstado") = "Documento Aceptado"
        DrEstado4("DescEstadoLarga") = "El Documento ha sido aceptado por el receptor."
        DtReturn.Rows.Add(DrEstado4)

        Dim DrEstado5 As DataRow = DtReturn.NewRow()
        DrEstado5("IDEstado") = 5
        DrEstado5("StatusSuper") = "CLOSED"
        DrEstado5("StatusInner") = "DECLINED"
        DrEstado5("DescEstado") = "Documento Rechazado"
        DrEstado5("DescEstadoLarga") = "El Documento ha sido rechazado por el receptor."
        DtReturn.Rows.Add(DrEstado5)

        Dim DrEstado6 As DataRow = DtReturn.NewRow()
        DrEstado6("IDEstado") = 6
        DrEstado6("StatusSuper") = "CLOSED"
        DrEstado6("StatusInner") = "MODIFIED"
        DrEstado6("DescEstado") = "Documento Modificado / Cerrado"
        DrEstado6("DescEstadoLarga") = "El Documento ha sido modificado, por lo que se cierra."
        DtReturn.Rows.Add(DrEstado6)

        Dim DrEstado7 As DataRow = DtReturn.NewRow()
        DrEstado7("IDEstado") = 7
        DrEstado7("StatusSuper") = "CLOSED"
        DrEstado7("StatusInner") = "ERROR"
        DrEstado7("DescEstado") = "Error / Documento Cerrado"
        DrEstado7("DescEstadoLarga") = "Ha habido un error en la transacción por lo que el documento ha sido cerrado."
        DtReturn.Rows.Add(DrEstado7)

        Dim DrEstado8 As DataRow = DtReturn.NewRow()
        DrEstado8("IDEstado") = 8
        DrEstado8("StatusSuper") = "CLOSED"
        DrEstado8("StatusInner") = "REJECTED"
        DrEstado8("DescEstado") = "Error / Documento Rechazado"
        DrEstado8("DescEstadoLarga") = "Ha habido un error en la transacción por lo que el documento ha sido rechazado."
        DtReturn.Rows.Add(DrEstado8)

        ' Marks all rows Unchanged, so the table holds no pending additions.
        DtReturn.AcceptChanges()

        Return DtReturn
    End Function

    ''' <summary>
    ''' Returns {DescEstado, DescEstadoLarga} for the first row matching both statuses, or Nothing
    ''' when no row matches. For example, ("OPEN", "DOWNLOADED") returns {"Descargado / Pendiente de
    ''' Conf.-Rechazo", and its long text}.
    ''' </summary>
    Public Shared Function GetGAIAEstadoDoc(ByVal DtDatos As DataTable, ByVal StatusSuper As String, ByVal StatusInner As String) As String()
        Dim ArResultado As String()
        ' The statuses are inserted into the filter between single quotes, so they are compared as
        ' string literals.
        Dim DrFounded As DataRow() = DtDatos.Select("StatusSuper = '" & StatusSuper & "' AND StatusInner = '" & StatusInner & "'")
        If DrFounded.Length > 0 Then
            ArResultado = New String() {DrFounded(0)("DescEstado"), DrFounded(0)("DescEstadoLarga")}

            Return ArResultado
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region " Clases "

    ''' <summary>
    ''' Result of a login attempt. GenerarEnviarFacturaGaia proceeds only when Logeado is True. Both
    ''' flags start False, and the parameterless constructor leaves NIFLogin as Nothing.
    ''' </summary>
    Public Class LoginGaiaResponse

        Public Logeado As Boolean = False
        Public NIFLogin As String
        Public Cancelado As Boolean = False

        Public Sub New()

        End Sub

        Public Sub New(ByVal Logeado As Boolean, ByVal NIFLogin As String)
            Me.Logeado = Logeado
            Me.NIFLogin = NIFLogin
        End Sub

    End Class


#End Region

#Region " DataTable Devolución Documentos Gaia "
    ''' <summary>
    ''' Empty schema for documents on the ERP side. Unlike its neighbours, it is an instance method.
    ''' </summary>
    Public Function GetDTExpertisDocData() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("IDDocumento", GetType(String))
        dt.Columns.Add("IDDocumentoGAIA", GetType(String))
        dt.Columns.Add("Entidad", GetType(String))
        dt.Columns.Add("TipoDescarga", GetType(Integer))
        dt.Columns.Add("PartyOrigen", GetType(String))

        Return dt
    End Function

    ''' <summary>
    ''' Empty schema for documents listed from the platform. DocFormat is the column
    ''' TratarDocumentsGAIA filters on, and the StatusSuper and StatusInner pair is the key for
    ''' GetGAIAEstadoDoc.
    ''' </summary>
    Public Shared Function GetDtGAIADocData() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("IDDocumento", GetType(String))
        dt.Columns.Add("DocRole", GetType(String))
        dt.Columns.Add("DocFormat", GetType(String))
        dt.Columns.Add("PartySender", GetType(String))
        dt.Columns.Add("PartyReceiver", GetType(String))
        dt.Columns.Add("StatusSuper", GetType(String))
        dt.Columns.Add("StatusInner", GetType(String))
        dt.Columns.Add("EstadoDoc", GetType(String))
        dt.Columns.Add("EstadoDocLarga", GetType(String))
        dt.Columns.Add("TimeStampCreated", GetType(String))
        dt.Columns.Add("TimeStampChanged", GetType(String))
        dt.Columns.Add("History", GetType(String))
        dt.Columns.Add("Año", GetType(Integer))

        Return dt
    End Function

    ''' <summary>
    ''' Schema filled by GetDocumentGAIAHistory. IDDocumento is an Integer here, while it is a
    ''' String in the other document tables.
    ''' </summary>
    Public Shared Function GetDtGAIAHistorialDocData() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("IDDocumento", GetType(Integer))
        dt.Columns.Add("DescEstadoActual", GetType(String))
        dt.Columns.Add("DescEstadoAnterior", GetType(String))
        dt.Columns.Add("SuperStatusCurrent", GetType(String))
        dt.Columns.Add("SuperStatusPrior", GetType(String))
        dt.Columns.Add("InnerStatusCurrent", GetType(String))
        dt.Columns.Add("InnerStatusPrior", GetType(String))
        dt.Columns.Add("TimeStamp", GetType(String))

        Return dt
    End Function

#End Region

#Region " Otras acciones GAIA "

    ''' <summary>
    ''' Opens a fixed web address through Process.Start, which hands it to the system's default
    ''' handler.
    ''' </summary>
    Public Shared Sub GoWebGAIA()
        Dim pInfo As New System.Diagnostics.ProcessStartInfo()
        pInfo.FileName = "http://www.gaianetexchange.com/drupal/socios"
        System.Diagnostics.Process.Start(pInfo)
    End Sub

    ''' <summary>
    ''' Opens the form registered under the key "CICTRLGAIA".
    ''' </summary>
    Public Shared Sub OpenControlGAIA()
        ExpertisApp.OpenForm("CICTRLGAIA")
    End Sub

#End Region

#Region " Correo GAIA "

#Region " Cargar cuerpo correo por defecto "

    ''' <summary>
    ''' Builds the default HTML mail body from row 0 of the company data: a greeting paragraph
    ''' naming the company, a closing, then a signature block with address, phone, fax and email.
    ''' Lines are joined with &lt;br/&gt; for the HTML, and vbNewLine only affects the raw text.
    ''' </summary>
    Public Shared Function LoadCuerpoCorreoDefecto() As String
        Dim dtFirma As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

        Dim StrFirma As String = "Estimado Cliente, <br/>" & vbNewLine

        StrFirma &= "<p>Adjunto a este correo encontrará un nuevo documento enviado a través de la plataforma GAIA Net Exchange, por parte de " & dtFirma.Rows(0)("DescEmpresa") & ".</p>" & vbNewLine

        StrFirma &= "<p>Saludos Cordiales.</p>" & vbNewLine

        StrFirma &= "<hr/>" & vbNewLine
        StrFirma &= dtFirma.Rows(0)("DescEmpresa") & "<br/>" & vbNewLine
        StrFirma &= dtFirma.Rows(0)("CodPostal") & " " & dtFirma.Rows(0)("Poblacion") & ", " & dtFirma.Rows(0)("Provincia") & "<br/>" & vbNewLine
        StrFirma &= "Teléfono: " & dtFirma.Rows(0)("Telefono") & "<br/>" & vbNewLine
        StrFirma &= "Fax: " & dtFirma.Rows(0)("Fax") & "<br/>" & vbNewLine
        StrFirma &= "Mail: " & dtFirma.Rows(0)("EMail") & "<br/>" & vbNewLine

        Return StrFirma
    End Function

    ''' <summary>
    ''' Default subject line that names the company from row 0 of the same company data used for the
    ''' body.
    ''' </summary>
    Public Shared Function LoadAsuntoCorreoDefecto() As String
        Dim dtData As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

        Dim StrAsunto As String = "Aviso de Nuevo Documento de " & dtData.Rows(0)("DescEmpresa") & " / Plataforma GAIA Net Exchange"

        Return StrAsunto
    End Function

#End Region

    ''' <summary>
    ''' Scans the current user's trusted root store and returns True as soon as one certificate's
    ''' Issuer text contains the fixed CN string; returns False otherwise. The store is closed after
    ''' the scan.
    ''' </summary>
    Public Shared Function GetStatusRootCertGAIA() As Boolean
        Dim blnFound As Boolean = False
        Dim store As New X509Store(StoreName.Root, StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadOnly)

        Dim collection As X509Certificate2Enumerator = store.Certificates.GetEnumerator
        Dim currentCert As X509Certificate2
        While collection.MoveNext
            currentCert = collection.Current
            ' String.Contains is an ordinal, case-sensitive comparison and is not affected by
            ' Option Compare Text, so the issuer text must match letter for letter.
            If currentCert.Issuer.Contains("CN=Gaia Net Exchange S.L.") Then
                blnFound = True
                Exit While
            End If
        End While
        store.Close()

        Return blnFound
    End Function

    ''' <summary>
    ''' Returns the saved GAIA preferences. When Filter gives nothing or no rows, it falls back to
    ''' AddNewForm, because PrepareSendDocumentManifest reads row 0 of this table.
    ''' </summary>
    Public Shared Function GetGaiaPreferences() As DataTable
        Dim byF As New GAIAPreferencias

        Dim dt As DataTable = byF.Filter()

        ' Both a Nothing table and an empty one take the fallback path.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            dt = byF.AddNewForm
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Hands the edited preferences table straight to the business class's Update.
    ''' </summary>
    Public Shared Sub SaveGAIAPreferences(ByVal DtPreferences As DataTable)
        Dim byF As New GAIAPreferencias

        byF.Update(DtPreferences)
    End Sub

    ''' <summary>
    ''' Builds the four resend options, each pairing a Spanish label, the code sent to the platform
    ''' and the enumGAIATipoReenvioAviso value stored in preferences. GetGAIATipoEnvio converts the
    ''' stored value to the code through this table.
    ''' </summary>
    Public Shared Function GetGAIADtTipoReenvioAviso() As DataTable
        Dim DtData As New DataTable

        DtData.Columns.Add("DescTipo", GetType(String))
        DtData.Columns.Add("TipoGAIA", GetType(String))
        DtData.Columns.Add("EnumValue", GetType(Integer))

        Dim DrResend_and_warn As DataRow = DtData.NewRow()
        DrResend_and_warn("DescTipo") = "Reenviar y notificar al emisor"
        DrResend_and_warn("TipoGAIA") = "resend_and_warn"
        DrResend_and_warn("EnumValue") = enumGAIATipoReenvioAviso.resend_and_warn
        DtData.Rows.Add(DrResend_and_warn)

        Dim DrOnly_resend As DataRow = DtData.NewRow()
        DrOnly_resend("DescTipo") = "Sólo reenviar"
        DrOnly_resend("TipoGAIA") = "only_resend"
        DrOnly_resend("EnumValue") = enumGAIATipoReenvioAviso.only_resend
        DtData.Rows.Add(DrOnly_resend)

        Dim DrOnly_warn As DataRow = DtData.NewRow()
        DrOnly_warn("DescTipo") = "Sólo notificar"
        DrOnly_warn("TipoGAIA") = "only_warn"
        DrOnly_warn("EnumValue") = enumGAIATipoReenvioAviso.only_warn
        DtData.Rows.Add(DrOnly_warn)

        Dim DrNone As DataRow = DtData.NewRow()
        DrNone("DescTipo") = "Ninguno"
        DrNone("TipoGAIA") = "none"
        DrNone("EnumValue") = enumGAIATipoReenvioAviso.none
        DtData.Rows.Add(DrNone)

        Return DtData
    End Function

    ''' <summary>
    ''' Looks up the platform code for a stored resend type by its enum value. For example, the
    ''' value of enumGAIATipoReenvioAviso.resend_and_warn returns "resend_and_warn".
    ''' </summary>
    Public Shared Function GetGAIATipoEnvio(ByVal TipoEnvio As Integer) As String
        Dim DtData As DataTable = GetGAIADtTipoReenvioAviso()
        ' The integer is concatenated into the filter text, so a value of 2 yields "EnumValue =
        ' 2", a numeric comparison against the Integer column.
        Dim DrFounded As DataRow() = DtData.Select("EnumValue = " & TipoEnvio)
        If DrFounded.Length > 0 Then
            Return DrFounded(0)("TipoGAIA")
        Else

        End If
    End Function

#End Region

End Class
