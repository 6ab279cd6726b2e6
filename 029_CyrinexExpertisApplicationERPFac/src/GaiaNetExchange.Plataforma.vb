''' <summary>
''' What GaiaNetExchange's screens and processes ask of the platform: the login, the list of
''' documents, the sending of a document with its manifest, and the registering of a customer and
''' of the company's preferences. Each call to the platform runs behind the GAIA progress window
''' through the delegates declared in GaiaNetExchange.vb.
''' </summary>
Partial Public Class GaiaNetExchange

    ''' <summary>The folder where the manifests, customers' files and invoices to send are prepared: the user's temp folder.</summary>
    Private Shared ReadOnly DirTempGAIA As String = Path.GetTempPath().TrimEnd(Path.DirectorySeparatorChar)

    ''' <summary>
    ''' Logs in to GAIA as the user gives in the login dialog (the company's Cif and the GAIAPASS
    ''' parameter offered); Automatico logs in with those stored values without the dialog when both
    ''' are there. A certificate given is set first as the one that signs what is sent. A login the
    ''' platform refuses shows its reason.
    ''' </summary>
    Public Shared Function LoginGaia(ByVal ClsDI As ElvanorInterface2, ByVal Cert As X509Certificate2, ByVal Automatico As Boolean) As LoginGaiaResponse
        Dim Resp As New LoginGaiaResponse
        Dim Datos As GaiaLoginInfo = Nothing

        If Not Cert Is Nothing AndAlso Not SetCertThumbprintGAIA(ClsDI, Cert) Then Return Resp

        If Automatico Then
            Dim DtEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
            Dim DtParam As DataTable = New Parametro().SelOnPrimaryKey("GAIAPASS")
            If DtEmpresa.Rows.Count > 0 AndAlso DtParam.Rows.Count > 0 AndAlso Length(DtEmpresa.Rows(0)("Cif")) > 0 AndAlso Length(DtParam.Rows(0)("Valor")) > 0 Then
                Datos = New GaiaLoginInfo(CStr(DtEmpresa.Rows(0)("Cif")), CStr(DtParam.Rows(0)("Valor")))
            End If
        End If
        If Datos Is Nothing Then
            Dim Frm As New frmLoginGAIA
            If Frm.ShowDialog() <> DialogResult.OK Then
                Resp.Cancelado = True
                Return Resp
            End If
            Datos = Frm.DatosLogin
        End If

        Dim MiLogin As New Logear(AddressOf ClsDI.login)
        Dim Respuesta As StringResponse = CType(New FrmProgressGAIA().Start(MiLogin, New Object() {Datos.User, Datos.Password}, "Conectando con la plataforma GAIA..."), StringResponse)
        If Respuesta.Successful Then
            Resp.Logeado = True
            Resp.NIFLogin = Datos.User
        Else
            ExpertisApp.GenerateMessage("No se ha podido conectar con la plataforma GAIA:|", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine & Respuesta.Text)
        End If

        Return Resp
    End Function

    ''' <summary>
    ''' The documents of the logged-in party that the filter asks for ("*" any value, document 0
    ''' any), in GetDtGAIADocData's layout with each status's descriptions; empty, after showing the
    ''' platform's reason, when the platform can't list them.
    ''' </summary>
    Public Shared Function GetListDocumentsGaia(ByVal DataFilter As FilterGAIAInfo) As DataTable
        Dim DtReturn As DataTable = GetDtGAIADocData()
        Dim DtEstados As DataTable = DataFilter.DtEstadosDoc
        If DtEstados Is Nothing Then DtEstados = GetGAIAEstadosDoc()

        Dim Filtro As New FilterList
        Filtro.DocumentId = DataFilter.IDDocumento
        Filtro.Format = DataFilter.DocFormat
        Filtro.Role = DataFilter.DocRole
        Filtro.Sender = DataFilter.PartyFrom
        Filtro.Receiver = DataFilter.PartyTo
        Filtro.SuperStatus = DataFilter.StatusSuper
        Filtro.InnerStatus = DataFilter.StatusInner

        Dim MisDocs As New GetDocs(AddressOf DataFilter.ClsDI.getDocuments)
        Dim Resp As DocumentListResponse = CType(New FrmProgressGAIA().Start(MisDocs, New Object() {Filtro}, "Obteniendo Documentos de la plataforma GAIA..."), DocumentListResponse)
        If Not Resp.Successful Then
            ExpertisApp.GenerateMessage(Resp.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return DtReturn
        End If

        For Each Doc As DocumentInfo In Resp.Documents
            Dim Dr As DataRow = DtReturn.NewRow
            Dr("IDDocumento") = Doc.Id
            Dr("DocRole") = Doc.Role
            Dr("DocFormat") = Doc.Format
            Dr("PartySender") = Doc.Sender
            Dr("PartyReceiver") = Doc.Receiver
            Dr("StatusSuper") = Doc.SuperStatus
            Dr("StatusInner") = Doc.InnerStatus
            Dim Estado As String() = GetGAIAEstadoDoc(DtEstados, Doc.SuperStatus, Doc.InnerStatus)
            If Not Estado Is Nothing Then
                Dr("EstadoDoc") = Estado(0)
                Dr("EstadoDocLarga") = Estado(1)
            End If
            Dr("TimeStampCreated") = Doc.Created.ToString()
            Dr("TimeStampChanged") = Doc.Changed.ToString()
            Dr("History") = Doc.Manifest
            Dr("Año") = Doc.Created.Year
            DtReturn.Rows.Add(Dr)
        Next
        DtReturn.AcceptChanges()

        Return DtReturn
    End Function

    ''' <summary>
    ''' Sends the document's file with its manifest (PrepareSendDocumentManifest); on success the
    ''' document's id on the platform is kept in IntDoc. The manifest is deleted either way.
    ''' </summary>
    Public Shared Function SendDocumentGaia(ByVal DataDoc As GaiaDataDocumentInfo) As StringResponse
        Dim StrManifest As String = PrepareSendDocumentManifest(DataDoc)
        Try
            Dim MiEnvio As New SendDoc(AddressOf DataDoc.ClsDI.SendDocument)
            Dim Resp As StringResponse = CType(New FrmProgressGAIA().Start(MiEnvio, New Object() {DataDoc.Fichero, StrManifest}, "Enviando Documento a la plataforma GAIA..."), StringResponse)
            If Resp.Successful Then DataDoc.IntDoc = CInt(Resp.Text)
            Return Resp
        Finally
            DeleteSendDocument(StrManifest)
        End Try
    End Function

    ''' <summary>
    ''' Registers the customer on the platform (its BULK_PARTIES document, as the automatic send
    ''' does); a send that fails outright comes back as an unsuccessful response.
    ''' </summary>
    Public Shared Function RegisterBulkParties(ByVal DataDoc As GaiaDataDocumentInfo) As StringResponse
        Dim Resp As StringResponse = RegisterAutomaticBulkParty(DataDoc)
        If Resp Is Nothing Then
            Resp = New StringResponse
            Resp.Text = "No se ha podido enviar el Cliente a la plataforma GAIA."
        End If
        Return Resp
    End Function

    ''' <summary>
    ''' Sends the company's preferences (the announcing mail and its server, from DtPreferences) as
    ''' a PREFERENCES document from the company to the platform, and saves them once the platform
    ''' has taken them.
    ''' </summary>
    Public Shared Function RegisterPreferences(ByVal DataDoc As GaiaDataDocumentInfo) As StringResponse
        Dim Pref As DataRow = DataDoc.DtPreferences.Rows(0)
        Dim StrFichero As String = Path.Combine(Path.GetTempPath(), "PREFERENCES.xml")
        Dim Doc As New XmlDocument
        Dim Nodo As XmlElement = Doc.CreateElement("gnePreferences")
        Nodo.SetAttribute("version", "1.0")
        Nodo.SetAttribute("identifier", DataDoc.CifEmpresa)
        Doc.AppendChild(Nodo)
        For Each Par As String() In New String()() {New String() {"pdf_mail.from", "CorreoOrigen"}, New String() {"pdf_mail.subject", "AsuntoCorreo"}, _
                                                    New String() {"pdf_mail.body", "CuerpoCorreo"}, New String() {"pdf_mail.template", "TipoEnvioCorreo"}, _
                                                    New String() {"pdf_mail.resend_days", "DiasReenvioCorreo"}, New String() {"pdf_mail.skip_footer", "ConGarantiasVideo"}, _
                                                    New String() {"pdf_mail.username", "UserCorreo"}, New String() {"pdf_mail.password", "PassCorreo"}, _
                                                    New String() {"pdf_mail.port", "PuertoCorreo"}, New String() {"pdf_mail.ssl", "UseSSLCorreo"}, _
                                                    New String() {"pdf_mail.host", "HostCorreo"}, New String() {"certificate.thumbprint", "HuellaCertificado"}}
            Dim Variable As XmlElement = Doc.CreateElement("variable")
            Variable.SetAttribute("key", Par(0))
            Variable.InnerText = CStr(Nz(Pref(Par(1)), String.Empty))
            Nodo.AppendChild(Variable)
        Next
        Dim Reenvio As XmlElement = Doc.CreateElement("variable")
        Reenvio.SetAttribute("key", "pdf_mail.resend_type")
        Reenvio.InnerText = GetGAIATipoEnvio(Nz(Pref("TipoReenvioAviso"), 0))
        Nodo.AppendChild(Reenvio)
        Doc.Save(StrFichero)

        Try
            Dim MiEnvio As New SendPreferences(AddressOf DataDoc.ClsDI.Send)
            Dim Resp As StringResponse = CType(New FrmProgressGAIA().Start(MiEnvio, New Object() {StrFichero, DataDoc.CifEmpresa, CIFGaiaNetExchange, "PREFERENCES", " "}, "Enviando Preferencias a la plataforma GAIA..."), StringResponse)
            If Resp.Successful Then SaveGAIAPreferences(DataDoc.DtPreferences)
            Return Resp
        Finally
            File.Delete(StrFichero)
        End Try
    End Function

End Class
