' Runs a form that exchanges electronic documents with the GAIA platform. On load it checks the
' GAIA parameter, reads the timestamp server URL, registers the form actions, logs in and fills
' the filter combos. The login NIF, the session object MyClsDI and the chosen certificate live in
' fields and are passed into each later send, download, accept, reject, registration and history
' call. Each batch action reads the checked rows of the documents grid and keeps only rows whose
' StatusSuper/StatusInner pair allows that action. It then runs the request through
' FrmProgressGAIA, clears the checks and calls Execute. Option Compare Text makes string = and
' Select Case comparisons in this file case-insensitive, which matters for the tab keys and status
' strings compared below.
Option Compare Text

Imports Cyrinex.Expertis.Engine 'Utilizamos siempre Expertis.Engine y no System.Data
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo.GaiaNetExchange
Imports Cyrinex.Expertis.Engine.UI 'debido a que, una variable de tipo IDBConnection no encontraba a IDbCommand, cuando se usa éste, sin especificar el nombre del namespace
Imports Cyrinex.Expertis.Engine.BE 'para invocar a lso disitntois proces de negocio (reglas de negocio)
Imports System.IO
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Security.Cryptography.X509Certificates
Imports LorraVel
Imports PDFSignDll

''' <summary>
''' Objetivo: Es el punto inicial de consulta de documento electrónicos procesados por GAIA
''' </summary>
Public Class CIControlGAIA
    Inherits CIMntoBase

    ''' <summary>
    ''' Session object handed to LoginGaia and to SetCertThumbprintGAIA, and assigned into every
    ''' request object built here (DataDoc.ClsDI, GaiaGetDocument, GaiaChangeDocumentStatus,
    ''' FilterGAIAInfo), so all calls work against the same session.
    ''' </summary>
    Dim MyClsDI As New LorraVel.ElvanorInterface2
    ''' <summary>
    ''' Status catalogue loaded by LoadFormData. It feeds the status combo, is searched by IDEstado
    ''' in EjecutarConsulta to turn the chosen status into a StatusSuper/StatusInner pair, and is
    ''' passed into every FilterGAIAInfo.
    ''' </summary>
    Dim MyDtEstadosDoc As DataTable
    ''' <summary>
    ''' Set while a check-all is running, so that CheckingRecord cancels unsuitable rows without a
    ''' message per row. AllRecordChecked shows a single summary message and resets it.
    ''' </summary>
    Dim MBlnCheckAll As Boolean = False
    ''' <summary>
    ''' Result of the last non-cancelled login. EjecutarConsulta refuses to query while it is False.
    ''' </summary>
    Dim MBlnLogeado As Boolean = False
    ''' <summary>
    ''' NIF returned by the login. It is the default receptor filter, the CIFEmpresa for sending and
    ''' client registration, and the emitter filter of the parties and preferences queries.
    ''' </summary>
    Dim MyReceptor As String
    ''' <summary>
    ''' Set only after the whole Load sequence has run. Until then TbcDatos_SelectedTabChanged does
    ''' nothing, since the commands it toggles are only added by LoadActions.
    ''' </summary>
    Dim MBlnFinishLoad As Boolean = False
    ''' <summary>
    ''' Certificate chosen through FrmSelecCert, the send dialog or the preferences dialog.
    ''' RegistrarCliente requires it to be set with a non-empty thumbprint.
    ''' </summary>
    Dim MyCertificate As X509Certificate2
    ''' <summary>
    ''' Timestamp server URL read from Parametro in LoadERPData and passed to SignDocumentPDFGAIA
    ''' when a PDF is signed before sending.
    ''' </summary>
    Dim urlServidorTimeStamp As String

#Region "Declaraciones delegados para llamadas asincronas"
    ''' <summary>
    ''' These signatures match GetDocumentGaia, GaiaNetExchange.AcceptDocument and
    ''' GaiaNetExchange.RejectDocument, so each can be handed to FrmProgressGAIA.Start along with an
    ''' Object array holding its single argument. Only GetDocs returns a value: the LogProcessGAIA
    ''' that TratarGAIALog reads.
    ''' </summary>
    Private Delegate Function GetDocs(ByVal DataDoc As GaiaGetDocument) As LogProcessGAIA
    Private Delegate Sub AcceptDocument(ByVal DataDocs As GaiaChangeDocumentStatus)
    Private Delegate Sub RejectDocument(ByVal DataDocs As GaiaChangeDocumentStatus)
#End Region

    ''' <summary>
    ''' Must run before any send, because urlServidorTimeStamp stays Nothing until it does.
    ''' </summary>
    Private Sub LoadERPData()
        urlServidorTimeStamp = New Parametro().ServidorTimeStampCert
    End Sub

    ''' <summary>
    ''' When the GAIANetExchange parameter is off, the tab control and the ExecuteQuery command are
    ''' disabled. The function then ends without Return, so it yields False and Load skips the rest
    ''' of the setup.
    ''' </summary>
    Private Function CheckGAIAParam() As Boolean
        If Not (New Parametro).GAIANetExchange Then
            TbcDatos.Enabled = False
            UiCommandManager1.CommandBars(0).Commands("ExecuteQuery").Enabled = Janus.Windows.UI.InheritableBoolean.False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Action names double as command keys: ExecuteActions.Commands is looked up by the same text
    ''' here and in TbcDatos_SelectedTabChanged, so renaming one place means renaming the other.
    ''' </summary>
    Private Sub LoadActions()
        Me.FormActions.Add("Enviar Documento a GAIA", New ActionProcedure(AddressOf EnviarDocAGAIA), ExpertisApp.GetIcon("mail_server.ico"))
        Me.FormActions.Add("Descargar Documento/s de GAIA", New ActionProcedure(AddressOf DescargarDocsGAIA), ExpertisApp.GetIcon("navigate_down2.ico"))
        AddSeparator()
        Me.FormActions.Add("Aceptar Documento/s", New ActionProcedure(AddressOf AceptarDocumentos), ExpertisApp.GetIcon("check2.ico"))
        Me.FormActions.Add("Rechazar Documento/s", New ActionProcedure(AddressOf RechazarDocumentos), ExpertisApp.GetIcon("delete2.ico"))
        Me.FormActions.Add("Registrar Cliente en GAIA", New ActionProcedure(AddressOf RegistrarCliente), ExpertisApp.GetIcon("user1_earth.ico"))
        ' The client and preference registration commands start hidden, matching the visibility
        ' that TbcDatos_SelectedTabChanged sets for the documents tab.
        ExecuteActions.Commands("Registrar Cliente en GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.FormActions.Add("Registrar Preferencias con GAIA", New ActionProcedure(AddressOf RegistrarPreferencias), ExpertisApp.GetIcon("table_sql_check.ico"))
        ExecuteActions.Commands("Registrar Preferencias con GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
        AddSeparator()
        Me.FormActions.Add("Logear en GAIA", New ActionProcedure(AddressOf LogearEnGAIA), ExpertisApp.GetIcon("server_client_exchange.ico"))
        Me.FormActions.Add("Registrar Certificado Digital", New ActionProcedure(AddressOf RegistrarCertificadoDigital), ExpertisApp.GetIcon("certificate_preferences.ico"))
        AddSeparator()
        Me.FormActions.Add("Ver Leyenda iconos", New ActionProcedure(AddressOf VerLeyendaIconos), ExpertisApp.GetIcon("chart.ico"))
        Me.FormActions.Add("Abrir Directorios Ficheros GAIA", New ActionProcedure(AddressOf AbrirDirectoriosFicheros), ExpertisApp.GetIcon("folder_preferences.ico"))
        Me.FormActions.Add("Visitar Web de GAIA", New ActionProcedure(AddressOf VisitarWebGAIA), ExpertisApp.GetIcon("earth_find.ico"))
        ' The same history action goes on all three grids. VerHistorialDocumento picks the grid to
        ' read from the selected tab, not from the grid that raised the action.
        GrdDatosGAIA.Actions.Add("Ver historial del Documento", New ActionProcedure(AddressOf VerHistorialDocumento), ExpertisApp.GetIcon("book_blue_view.ico"))
        GrdDatosParties.Actions.Add("Ver historial del Documento", New ActionProcedure(AddressOf VerHistorialDocumento), ExpertisApp.GetIcon("book_blue_view.ico"))
        GrdDatosPreferences.Actions.Add("Ver historial del Documento", New ActionProcedure(AddressOf VerHistorialDocumento), ExpertisApp.GetIcon("book_blue_view.ico"))
    End Sub

    ''' <summary>
    ''' Everything here depends on the GAIA root certificate being installed; without it the tab
    ''' control is disabled and the combos stay unbound. Because Load calls this after LogearEnGAIA,
    ''' a present certificate re-enables TbcDatos even when the login failed, while queries stay
    ''' blocked by MBlnLogeado.
    ''' </summary>
    Private Sub LoadFormData()
        If GetStatusRootCertGAIA() Then
            TbcDatos.Enabled = True
            'Limpiamos filtros
            NtbIDDocumento.Value = Nothing
            NtbIDDocumento.Text = String.Empty
            'Cargamos el desplegable de Estados de documentos
            MyDtEstadosDoc = GetGAIAEstadosDoc()
            CmbDocEstado.DataSource = MyDtEstadosDoc
            CmbDocEstado.DisplayMember = "DescEstado"
            CmbDocEstado.ValueMember = "IDEstado"
            'Cargamos los desplegables de Roles de documentos
            CmbDocRole.DataSource = EnumData.EnumView("enumGAIARole")
            CmbDocRole.DisplayMember = "Text"
            CmbDocRole.ValueMember = "Value"
            'Cargamos el desplegable de Formatos de documentos
            Dim MyEnum As DataView = EnumData.EnumView("enumGAIAProtocol")
            ' Keeps only protocol enum rows other than PERMISSIONS, PERPERMISSIONS and
            ' DOCINFORMERS, building the filter from their numeric values, so those three
            ' protocols cannot be chosen as a query filter.
            MyEnum.RowFilter = "Name = 'enumGAIAProtocol' AND (Value <> " & enumGAIAProtocol.PERMISSIONS & " AND Value <> " & enumGAIAProtocol.PERPERMISSIONS & " AND Value <> " & enumGAIAProtocol.DOCINFORMERS & ")"
            CmbDocFormat.DataSource = MyEnum
            CmbDocFormat.DisplayMember = "Text"
            CmbDocFormat.ValueMember = "Value"
            'Quitamos los botones del menu que procedan
            UiCommandManager1.CommandBars(0).Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
            UiCommandManager1.CommandBars(0).Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
            UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
            'Asignamos el grid principal
            Me.CIPrimaryObject = Me.GrdDatosGAIA
            'Tab preferences
            CmbTipoEnvioCorreo.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumGAIATipoEnvioCorreo")
            CmbTipoEnvioCorreo.DisplayMember = "Text"
            CmbTipoEnvioCorreo.ValueMember = "Value"
            ' Unlike the enum views above, which bind Text/Value, this combo binds the DescTipo
            ' and EnumValue columns of the table from GetGAIADtTipoReenvioAviso.
            CmbTipoReenvioAviso.DataSource = GetGAIADtTipoReenvioAviso()
            CmbTipoReenvioAviso.DisplayMember = "DescTipo"
            CmbTipoReenvioAviso.ValueMember = "EnumValue"
        Else
            ExpertisApp.GenerateMessage("No se ha instalado el certificado raíz de confianza de GAIA." & vbNewLine & _
                                        "Por favor, instale el certificado para las comunicaciones con GAIA." & vbNewLine & _
                                        "Dicho certificado raíz de GAIA ha de instalarlo en Entidades de Certificación Raíz de confianza.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, vbNewLine, vbNewLine)
            TbcDatos.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A cancelled login leaves MBlnLogeado, MyReceptor, the status panel and TbcDatos exactly as
    ''' they were; only a completed attempt overwrites them.
    ''' </summary>
    Private Sub LogearEnGAIA()
        Dim MyLoginResponse As GaiaNetExchange.LoginGaiaResponse = GaiaNetExchange.LoginGaia(MyClsDI, Nothing, False)

        'Comprobamos si la conexión fue cancelada por el usuario o no.
        If Not MyLoginResponse.Cancelado Then
            ' MBlnLogeado takes the login result directly. The two branches keep the receptor box,
            ' the status panel colour and the tab control in step with it, and a failed login
            ' clears the receptor filter.
            MBlnLogeado = MyLoginResponse.Logeado
            If MBlnLogeado Then
                ' This NIF becomes the default receptor filter, and LimpiarConsulta restores it
                ' when filters are cleared.
                MyReceptor = MyLoginResponse.NIFLogin
                TxtReceptor.Text = MyReceptor
                UIStatus.Panels.Item("PnlConectado").Text = "Conectado como: " & MyLoginResponse.NIFLogin
                UIStatus.Panels.Item("PnlConectado").FormatStyle.ForeColor = Color.Blue
                TbcDatos.Enabled = True
            Else
                TxtReceptor.Text = String.Empty
                UIStatus.Panels.Item("PnlConectado").Text = "NO Conectado"
                UIStatus.Panels.Item("PnlConectado").FormatStyle.ForeColor = Color.Red
                TbcDatos.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives the session, the logged-in NIF and the current certificate. For
    ''' DEBTSCLIENT with the Sender role and a certificate, the flow is: sign the PDF, register the
    ''' thumbprint, send, then delete the signed copy.
    ''' </summary>
    Private Sub EnviarDocAGAIA()
        Dim frm As New frmSendDocumentGAIA
        Dim DataDoc As GaiaDataDocumentInfo
        Dim FicheroAEnviar As String
        Dim SignatureInfo As SignatureInfo
        Dim response As StringResponse

        frm.ClsDI = MyClsDI
        frm.CIFEmpresa = MyReceptor
        frm.Certificate = MyCertificate
        If frm.ShowDialog() = DialogResult.OK Then
            DataDoc = frm.DataDoc
            Select Case DataDoc.Protocolo
                Case enumGAIAProtocol.DEBTSCLIENT
                    'Selecciona Role
                    Select Case DataDoc.Role
                        Case enumGAIARole.Sender
                            FicheroAEnviar = String.Empty
                            ' Without a certificate in the returned DataDoc, nothing is signed or
                            ' sent.
                            If Not DataDoc.Certificate Is Nothing Then
                                MyCertificate = DataDoc.Certificate
                                SignatureInfo = New Cyrinex.Expertis.Business.General.SignatureInfo
                                SignatureInfo.FicheroFirmarOrigen = DataDoc.Fichero
                                ' The signed copy's name is the source name with "S." in front,
                                ' e.g. "factura.pdf" gives "S.factura.pdf"; the whole string is
                                ' prefixed.
                                SignatureInfo.FicheroFirmarDestino = "S." & DataDoc.Fichero
                                'En GAIA deben firmarse los ficheros PDF
                                If Not SignDocumentPDFGAIA(SignatureInfo, DataDoc.Certificate, urlServidorTimeStamp) Then
                                    Exit Sub
                                Else
                                    DataDoc.Fichero = SignatureInfo.FicheroFirmarDestino
                                End If
                                'Informamos el certificado que FIRMARA/CIFRARA el documento que vamos a enviar
                                SetCertThumbprintGAIA(MyClsDI, DataDoc.Certificate)
                                UIStatus.Panels("PnlCertificado").Text = "Se ha seleccionado un certificado digital"
                                UIStatus.Panels("PnlCertificado").FormatStyle.ForeColor = Color.Blue
                                'lLamamos a la funcion que politicamente nos conviene para enviar este documento.
                                response = SendDocumentGaia(DataDoc)
                                If response.Successful Then
                                    ' After a successful send only the signed "S." copy is
                                    ' deleted; the original file is left in place. The message
                                    ' that follows shows the deleted copy's name.
                                    File.Delete(DataDoc.Fichero)
                                    ExpertisApp.GenerateMessage("Documento: |, enviado a la plataforma GAIA.", MessageBoxButtons.OK, MessageBoxIcon.Information, DataDoc.Fichero)
                                Else
                                    ExpertisApp.GenerateMessage(response.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If
                        Case enumGAIARole.Preferences

                        Case enumGAIARole.DocInformers

                    End Select
                Case enumGAIAProtocol.SND_DOC_DEBTS_BFB
                    Select Case DataDoc.Role
                        Case enumGAIARole.Sender

                        Case enumGAIARole.Preferences

                        Case enumGAIARole.DocInformers

                    End Select
                Case enumGAIAProtocol.SND_DOC_DEBTS_PERPERMISSION

                Case enumGAIAProtocol.SEND_DOCUMENTS

            End Select
            Execute()
        End If
    End Sub

    ''' <summary>
    ''' Downloads the checked documents whose status is Open/New. The GAIADirectorios table maps
    ''' file formats to folders, and a single prompted folder covers any needed format whose folder
    ''' is missing.
    ''' </summary>
    Private Sub DescargarDocsGAIA()
        Dim DtCheckRecord As DataTable
        Dim DtFilterRecord As DataTable
        Dim DataDocument As GaiaGetDocument
        Dim DtDirectories As DataTable
        Dim DrCheck As DataRow
        Dim Process As LogProcessGAIA
        Dim FrmProcess As FrmProgressGAIA
        Dim GetDocDelegate As GetDocs

        'Comprobamos si hay documentos para descargar
        DtCheckRecord = GrdDatosGAIA.CheckedRecords
        ' Nothing checked gives a different message from checked rows that all fail the status
        ' filter below.
        If Not DtCheckRecord Is Nothing AndAlso DtCheckRecord.Rows.Count > 0 Then
            'Filtramos los documentos a descargar
            DtFilterRecord = DtCheckRecord.Clone
            For Each DrCheck In DtCheckRecord.Select("StatusSuper = 'Open' AND StatusInner = 'New'")
                DtFilterRecord.Rows.Add(DrCheck.ItemArray)
            Next
            DtFilterRecord.AcceptChanges()

            If Not DtFilterRecord Is Nothing AndAlso DtFilterRecord.Rows.Count > 0 Then
                DataDocument = New GaiaGetDocument
                DataDocument.ClsDI = MyClsDI
                ' The array gets exactly one slot per filtered row, and the loop below fills every
                ' slot by the same index.
                ReDim DataDocument.Documentos(0 To DtFilterRecord.Rows.Count - 1)
                'Esta variable almacenara el directorio donde descargaremos los ficheros que lo precisen
                Dim RutaFicherosPrincipal As String = String.Empty
                Dim RutaFicherosAdjuntos As String = String.Empty
                Dim RutaFicherosObligados As String = String.Empty
                Dim StrPathFicheros As String = String.Empty

                ' The directory rows supply the folders: EMAIL goes to the principal path, AEAT430
                ' to the adjuntos path and AEAT415 to the obligados path. A later row of the same
                ' format overwrites an earlier one.
                DtDirectories = New GAIADirectorios().Filter
                ' A null or empty directory table leaves all three paths empty. A folder prompt
                ' follows if any downloadable row is PDF_EMAIL, UBL20 or Q43.
                If Not (DtDirectories Is Nothing OrElse DtDirectories.Rows.Count <= 0) Then
                    For Each RowDirec As DataRow In DtDirectories.Select
                        Select Case RowDirec("FormatoFichero")
                            Case enumGAIAFormatoFichero.EMAIL
                                RutaFicherosPrincipal = RowDirec("RutaDirectorio")

                            Case enumGAIAFormatoFichero.AEAT430
                                RutaFicherosAdjuntos = RowDirec("RutaDirectorio")

                            Case enumGAIAFormatoFichero.AEAT415
                                RutaFicherosObligados = RowDirec("RutaDirectorio")

                        End Select
                    Next
                End If

                'Validamos si se han seleccionado tipos de ficheros que precisen carpeta especifica, por si hubiera que pedir alguna al usuario
                Dim IntNumNoPdf As Integer = DtFilterRecord.Compute("COUNT(IDDocumento)", "DocFormat = 'PDF_EMAIL'")
                Dim IntNumNoUBL20 As Integer = DtFilterRecord.Compute("COUNT(IDDocumento)", "DocFormat = 'UBL20'")
                Dim IntNumNoQ43 As Integer = DtFilterRecord.Compute("COUNT(IDDocumento)", "DocFormat = 'Q43'")

                ' The counts come only from the downloadable rows.
                ' Cancelling the prompt abandons the whole download. Without a prompt,
                ' StrPathFicheros stays empty, and any Case Else document receives an empty path.
                If (IntNumNoPdf > 0 AndAlso RutaFicherosPrincipal.Length = 0) OrElse _
                   (IntNumNoUBL20 > 0 AndAlso RutaFicherosAdjuntos.Length = 0) OrElse _
                   (IntNumNoQ43 > 0 AndAlso RutaFicherosObligados.Length = 0) Then
                    ' Using disposes the path dialog on both branches, including the early Exit
                    ' Sub.
                    Using FrmPathDescarga As New frmRutaDescargaFicheros
                    If FrmPathDescarga.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        StrPathFicheros = FrmPathDescarga.PathFicheros
                    Else
                        'Si el usuario no ha definido ningun directorio donde descargar los ficheros de estos tipos Abandonamos el proceso.
                        Exit Sub
                    End If
                    End Using
                End If


                'Procesamos los documentos
                For i As Integer = 0 To DtFilterRecord.Rows.Count - 1
                    'Cargamos el fichero 
                    DataDocument.Documentos(i) = New GaiaInfoDoc
                    DataDocument.Documentos(i).IDDocumento = DtFilterRecord.Rows(i)("IDDocumento")
                    DataDocument.Documentos(i).FormatoDoc = DtFilterRecord.Rows(i)("DocFormat")
                    'Especiicamos la ruta de descarga donde corresponda
                    Select Case DataDocument.Documentos(i).FormatoDoc
                        Case "PDF_EMAIL"
                            If Length(RutaFicherosPrincipal) > 0 Then
                                DataDocument.Documentos(i).RutaDoc = RutaFicherosPrincipal
                            Else
                                DataDocument.Documentos(i).RutaDoc = StrPathFicheros
                            End If
                        Case "UBL20"
                            If Length(RutaFicherosAdjuntos) > 0 Then
                                DataDocument.Documentos(i).RutaDoc = RutaFicherosAdjuntos
                            Else
                                DataDocument.Documentos(i).RutaDoc = StrPathFicheros
                            End If
                        Case "Q43"
                            If Length(RutaFicherosObligados) > 0 Then
                                DataDocument.Documentos(i).RutaDoc = RutaFicherosObligados
                            Else
                                DataDocument.Documentos(i).RutaDoc = StrPathFicheros
                            End If
                        Case Else
                            'Todo via a la ruta generica
                            DataDocument.Documentos(i).RutaDoc = StrPathFicheros
                    End Select
                Next

                ' FrmProgressGAIA.Start runs the download from the delegate and its argument
                ' array. Its Object result is cast to LogProcessGAIA and handed to TratarGAIALog
                ' before the success message.
                GetDocDelegate = AddressOf GetDocumentGaia
                FrmProcess = New FrmProgressGAIA
                Process = CType(FrmProcess.Start(GetDocDelegate, New Object() {DataDocument}, "Obteniendo Documento/s Seleccionado/s..."), LogProcessGAIA)
                'Control de Logs
                TratarGAIALog(Process, False)
                ExpertisApp.GenerateMessage("Fichero/s descargado/s de la plataforma GAIA.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'Quitamos la marca
                UnCheckAllRecords()
                Execute()
            Else
                ExpertisApp.GenerateMessage("No hay documentos seleccionados con estado de poder ser descargado.|Por favor, revise los datos.", _
                                          MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado documentos para descargar.", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Accepts checked rows that are Open/Downloaded and whose PartyReceiver equals the company
    ''' CIF, so only documents received by this company qualify. The request carries only the
    ''' document ids and the session.
    ''' </summary>
    Private Sub AceptarDocumentos()
        Dim DtCheckRecord As DataTable
        Dim DtFilterRecord As DataTable
        Dim AcceptDocDelegate As AcceptDocument
        Dim DataDocuemnt As GaiaChangeDocumentStatus
        Dim FrmProcess As FrmProgressGAIA
        Dim DrCheck As DataRow

        'Comprobamos si hay documentos para que el usuario los marque como aceptados
        DtCheckRecord = GrdDatosGAIA.CheckedRecords
        If Not DtCheckRecord Is Nothing AndAlso DtCheckRecord.Rows.Count > 0 Then
            'Filtramos los documentos que se pueden dar por aceptados
            DtFilterRecord = DtCheckRecord.Clone
            ' The CIF comes from the first row of the company data returned by
            ' DatosEmpresa.FilterSinLogos and is spliced as a quoted literal into the Select
            ' expression, so that table must have at least one row.
            For Each DrCheck In DtCheckRecord.Select("StatusSuper = 'Open' AND StatusInner = 'Downloaded' AND PartyReceiver = '" & ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing).Rows(0).Item("Cif") & "'")
                DtFilterRecord.Rows.Add(DrCheck.ItemArray)
            Next
            DtFilterRecord.AcceptChanges()

            If Not DtFilterRecord Is Nothing AndAlso DtFilterRecord.Rows.Count > 0 Then
                DataDocuemnt = New GaiaChangeDocumentStatus
                DataDocuemnt.ClsDI = MyClsDI
                ' ReDim with a single bound gives indexes 0 to Count-1, one per filtered row.
                ReDim DataDocuemnt.IDDocumentos(DtFilterRecord.Rows.Count - 1)
                For i As Integer = 0 To DtFilterRecord.Rows.Count - 1
                    DataDocuemnt.IDDocumentos(i) = DtFilterRecord.Rows(i)("IDDocumento")
                Next

                AcceptDocDelegate = AddressOf GaiaNetExchange.AcceptDocument
                FrmProcess = New FrmProgressGAIA
                ' Accept and reject use Sub delegates, so Start returns nothing useful here and no
                ' log goes to TratarGAIALog.
                FrmProcess.Start(AcceptDocDelegate, New Object() {DataDocuemnt}, "Aceptando Documento/s Seleccionado/s...")
                'Quitamos la marca
                UnCheckAllRecords()
                Execute()

            Else
                ExpertisApp.GenerateMessage("No hay documentos seleccionados con estado de poder ser Aceptados.|Por favor, revise los datos.", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado documentos para aceptarlos.", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Rejection takes any checked Open/Downloaded row, whoever the receiver is. Otherwise it
    ''' builds the same id array and progress call as acceptance.
    ''' </summary>
    Private Sub RechazarDocumentos()
        Dim DtCheckRecord As DataTable
        Dim DtFilterRecord As DataTable
        Dim RejectDocDelegate As RejectDocument
        Dim DataDocuemnt As GaiaChangeDocumentStatus
        Dim FrmProcess As FrmProgressGAIA
        Dim DrCheck As DataRow

        'Comprobamos si hay documentos para rechazar
        DtCheckRecord = GrdDatosGAIA.CheckedRecords
        If Not DtCheckRecord Is Nothing AndAlso DtCheckRecord.Rows.Count > 0 Then
            'Filtramos los documentos que se pueden rechazar
            DtFilterRecord = DtCheckRecord.Clone
            For Each DrCheck In DtCheckRecord.Select("StatusSuper = 'Open' AND StatusInner = 'Downloaded'")
                DtFilterRecord.Rows.Add(DrCheck.ItemArray)
            Next
            DtFilterRecord.AcceptChanges()

            If Not DtFilterRecord Is Nothing AndAlso DtFilterRecord.Rows.Count > 0 Then
                DataDocuemnt = New GaiaChangeDocumentStatus
                DataDocuemnt.ClsDI = MyClsDI
                ReDim DataDocuemnt.IDDocumentos(DtFilterRecord.Rows.Count - 1)
                For i As Integer = 0 To DtFilterRecord.Rows.Count - 1
                    DataDocuemnt.IDDocumentos(i) = DtFilterRecord.Rows(i)("IDDocumento")
                Next

                RejectDocDelegate = AddressOf GaiaNetExchange.RejectDocument
                FrmProcess = New FrmProgressGAIA
                FrmProcess.Start(RejectDocDelegate, New Object() {DataDocuemnt}, "Rechazando Documento/s Seleccionado/s...")
                'Quitamos la marca
                UnCheckAllRecords()
                Execute()

            Else
                ExpertisApp.GenerateMessage("No hay documentos seleccionados con estado de poder ser Rechazados.|Por favor, revise los datos.", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado documentos para rechazarlos.", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub VerLeyendaIconos()
        Dim Frm As New frmLegend
        Frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Registration needs a certificate with a non-empty thumbprint. Without one, the user is
    ''' warned and sent to certificate selection, and the registration is not attempted again
    ''' afterwards.
    ''' </summary>
    Private Sub RegistrarCliente()
        Dim Frm As frmRegisterClienteGAIA
        Dim DataDoc As GaiaDataDocumentInfo
        Dim Response As StringResponse

        If Not MyCertificate Is Nothing AndAlso MyCertificate.Thumbprint.Length > 0 Then
            Frm = New frmRegisterClienteGAIA
            If Frm.ShowDialog() = DialogResult.OK Then
                DataDoc = New GaiaDataDocumentInfo
                DataDoc = Frm.DataDoc
                ' The dialog's DataDoc is completed with the shared session and the logged-in NIF
                ' before RegisterBulkParties.
                DataDoc.ClsDI = MyClsDI
                DataDoc.CifEmpresa = MyReceptor
                Response = RegisterBulkParties(DataDoc)
                If Response.Successful Then
                    ExpertisApp.GenerateMessage("Se registró correctamente el Cliente:| en la plataforma GAIA.", MessageBoxButtons.OK, MessageBoxIcon.Warning, DataDoc.CifCliente)
                    ' Only after a successful registration are the client's GAIA data written
                    ' locally through UpdateClienteDataGAIA, using the id and email entered in the
                    ' dialog.
                    UpdateClienteDataGAIA(DataDoc.IDCliente, DataDoc.EMailCliente)
                    'Guardamos en la BBDD los datos de acuse
                    Execute()
                Else
                    ExpertisApp.GenerateMessage("Ocurrió un error en el registro del cliente contra GAIA:|", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Information, Response.Text)

                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar un certificado digital para realizar el registro de cliente.", _
                                       MessageBoxButtons.OK, MessageBoxIcon.Warning)
            RegistrarCertificadoDigital()
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives a fresh DataDoc carrying MyClsDI, together with the current certificate.
    ''' On OK, the certificate chosen in the dialog replaces MyCertificate before its thumbprint is
    ''' registered.
    ''' </summary>
    Private Sub RegistrarPreferencias()
        Dim Frm As New frmRegisterPreferences
        Dim DataDoc As New GaiaDataDocumentInfo
        Dim Response As StringResponse

        DataDoc.ClsDI = MyClsDI
        Frm.DataDoc = DataDoc
        Frm.Certificate = MyCertificate
        If Frm.ShowDialog() = DialogResult.OK Then
            DataDoc = Frm.DataDoc
            'Identificamos el cliente
            MyCertificate = DataDoc.Certificate
            DataDoc = Frm.DataDoc
            ' Here the company CIF comes from the first row of the company data, with Nz turning a
            ' null into an empty string, rather than from MyReceptor.
            DataDoc.CifEmpresa = Nz(ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing).Rows(0).Item("Cif"), String.Empty)
            'Informamos el certificado que se gastara para enviar ésta preferencia derl cliente
            If SetCertThumbprintGAIA(MyClsDI, MyCertificate) Then
                UIStatus.Panels("PnlCertificado").Text = "Se ha seleccionado un certificado digital"
                UIStatus.Panels("PnlCertificado").FormatStyle.ForeColor = Color.Blue
            Else
                UIStatus.Panels("PnlCertificado").Text = "NO se ha seleccionado un certificado digital"
                UIStatus.Panels("PnlCertificado").FormatStyle.ForeColor = Color.Red
            End If

            ' Response.Successful chooses between the confirmation and an error message carrying
            ' Response.Text.
            Response = RegisterPreferences(DataDoc)
            If Response.Successful Then
                ExpertisApp.GenerateMessage("Se registró correctamente las Preferencias en la plataforma GAIA.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                'Guardamos en la BBDD los datos de acuse
                Execute()
            Else
                ExpertisApp.GenerateMessage("Ocurrio un error en el registro de las preferencias contra GAIA:|", _
                                      MessageBoxButtons.OK, MessageBoxIcon.Information, Response.Text)

            End If
        End If
    End Sub

    ''' <summary>
    ''' The selector opens preset with the current certificate. On OK the new one replaces
    ''' MyCertificate and its thumbprint is registered on MyClsDI, and the panel turns blue on
    ''' success or red otherwise. Cancel changes nothing.
    ''' </summary>
    Private Sub RegistrarCertificadoDigital()
        Dim Frm As New FrmSelecCert
        Frm.Certificate = MyCertificate
        If Frm.ShowDialog() = DialogResult.OK Then
            MyCertificate = Frm.Certificate
            If SetCertThumbprintGAIA(MyClsDI, MyCertificate) Then
                UIStatus.Panels("PnlCertificado").Text = "Se ha seleccionado un certificado digital"
                UIStatus.Panels("PnlCertificado").FormatStyle.ForeColor = Color.Blue
            Else
                UIStatus.Panels("PnlCertificado").Text = "NO se ha seleccionado un certificado digital"
                UIStatus.Panels("PnlCertificado").FormatStyle.ForeColor = Color.Red
            End If
        End If

    End Sub

    Private Sub AbrirDirectoriosFicheros()
        ExpertisApp.OpenForm("GAIADIREC")
    End Sub

    Private Sub VisitarWebGAIA()
        GaiaNetExchange.GoWebGAIA()
    End Sub

    ''' <summary>
    ''' Opens the history of the current row of the grid that belongs to the selected tab. The
    ''' document id, sender and receiver come from that row, and its History cell is passed with the
    ''' id to GetDocumentGAIAHistory to fill the dialog.
    ''' </summary>
    Private Sub VerHistorialDocumento()
        Dim Documento As GaiaDataDocumentInfo
        Dim FrmHistorial As frmHistoricoDocumentGAIA
        Dim GridTemp As Grid

        ' The guard reads the grid of the selected tab.
        GridTemp = New Grid
        Select Case TbcDatos.SelectedTab.Key
            Case "tbDatosGAIA"
                GridTemp = GrdDatosGAIA
            Case "tbDatosParties"
                GridTemp = GrdDatosParties
            Case "tbDatosPreferences"
                GridTemp = GrdDatosPreferences
        End Select
        ' Nothing opens when the current row gives no IDDocumento value.
        If Length(GridTemp.GetValue("IDDocumento")) > 0 Then
            FrmHistorial = New frmHistoricoDocumentGAIA
            FrmHistorial.IDDocumento = GridTemp.GetValue("IDDocumento")
            FrmHistorial.Emisor = CType(GridTemp.GetValue("PartySender"), String)
            FrmHistorial.Receptor = CType(GridTemp.GetValue("PartyReceiver"), String)
            Documento = New GaiaDataDocumentInfo
            Documento.IntDoc = GridTemp.GetValue("IDDocumento")
            Documento.ClsDI = MyClsDI
            FrmHistorial.DatosGrid = GaiaNetExchange.GetDocumentGAIAHistory(Documento, GridTemp.GetValue("History"))
            FrmHistorial.ShowDialog()
        End If
    End Sub
#Region "Consulta de Información"
    ''' <summary>
    ''' Runs on QueryExecuting and needs a completed login. It clears all checks first, then loads
    ''' data only for the selected tab.
    ''' </summary>
    Private Sub EjecutarConsulta()
        If MBlnLogeado Then
            Dim Documents As DataTable
            Dim DtClientes As DataTable
            Dim FilterGAIA As FilterGAIAInfo

            ' Restores the primary grid from the selected tab when none is set.
            If CIPrimaryObject Is Nothing Then
                Select Case TbcDatos.SelectedTab.Key
                    Case "tbDatosGAIA"
                        CIPrimaryObject = Me.GrdDatosGAIA
                    Case "tbDatosParties"
                        CIPrimaryObject = Me.GrdDatosParties
                    Case "tbDatosPreferences"
                        CIPrimaryObject = Me.GrdDatosPreferences
                End Select
            End If
            UnCheckAllRecords()

            Select Case Me.TbcDatos.SelectedTab.Key
                ' "TbDatosGAIA" still matches the tab key "tbDatosGAIA" because Option Compare
                ' Text makes Select Case ignore case.
                Case "TbDatosGAIA"
                    'Ofrecemos consulta por filtros
                    Dim IdDocumento As Integer = 0
                    Dim StrDocFormat As String = "*"
                    Dim StrDocRole As String = "*"
                    Dim StrDocEmisor As String = "*"
                    Dim StrDocReceptor As String = "*"
                    Dim StrDocSuper As String = "*"
                    Dim StrDocInner As String = "*"
                    Dim DrFilter() As DataRow

                    If Length(NtbIDDocumento.Value) > 0 Then IdDocumento = NtbIDDocumento.Value
                    If Length(CmbDocFormat.Value) > 0 Then StrDocFormat = CmbDocFormat.Text.ToUpper
                    If Length(CmbDocRole.Value) > 0 Then StrDocRole = CmbDocRole.Text.ToUpper
                    If Length(TxtEmisor.Text) > 0 Then StrDocEmisor = TxtEmisor.Text.ToUpper
                    If Length(TxtReceptor.Text) > 0 Then StrDocReceptor = TxtReceptor.Text.ToUpper
                    ' The status combo holds IDEstado, and its catalogue row supplies both halves
                    ' of the status pair; e.g. a row with StatusSuper "Open" and StatusInner "New"
                    ' sends "OPEN" and "NEW". If no row matches, both stay "*".
                    If Length(CmbDocEstado.Value) > 0 Then
                        DrFilter = MyDtEstadosDoc.Select("IDEstado = " & CmbDocEstado.Value)
                        If DrFilter.Length > 0 Then
                            StrDocSuper = CType(DrFilter(0).Item("StatusSuper"), String).ToUpper
                            StrDocInner = CType(DrFilter(0).Item("StatusInner"), String).ToUpper
                        End If
                    End If

                    ' The argument order is session, status catalogue, id, format, role, emitter,
                    ' receptor, super status and inner status. The parties and preferences queries
                    ' below use the same order.
                    FilterGAIA = New FilterGAIAInfo(MyClsDI, MyDtEstadosDoc, _
                                                    IdDocumento, StrDocFormat, _
                                                    StrDocRole, StrDocEmisor, _
                                                    StrDocReceptor, StrDocSuper, _
                                                    StrDocInner)
                    Documents = GetListDocumentsGaia(FilterGAIA)
                    ' Documents pass through TratarDocumentsGAIA before binding. The check column
                    ' is added only on this grid, which is the grid the batch actions read.
                    Documents = TratarDocumentsGAIA(Documents)
                    'Cargamos los datos
                    BindEditEvents(Documents)
                    Me.GrdDatosGAIA.AddCheckColumnToDataSource(Documents)
                    Me.GrdDatosGAIA.DataSource = Documents
                Case "tbDatosParties"
                    ' The parties query uses format "BULK_PARTIES" with the logged-in NIF in the
                    ' emitter position and "*" for every other text filter.
                    FilterGAIA = New FilterGAIAInfo(MyClsDI, MyDtEstadosDoc, 0, "BULK_PARTIES", "*", MyReceptor, "*", "*", "*")
                    Documents = GetListDocumentsGaia(FilterGAIA)
                    BindEditEvents(Documents)
                    Me.GrdDatosParties.DataSource = Documents
                    ' The registered-clients grid is filled from Cliente rows filtered on
                    ' GAIAEmail through IsNullFilterItem, and is unbound when no rows come back.
                    DtClientes = (New Cliente).Filter(New IsNullFilterItem("GAIAEmail", False))
                    If Not (DtClientes Is Nothing OrElse DtClientes.Rows.Count <= 0) Then
                        Me.GrdClientesRegistrados.DataSource = DtClientes
                    Else
                        Me.GrdClientesRegistrados.DataSource = Nothing
                    End If

                Case "tbDatosPreferences"
                    ' Same query shape as the parties tab, with format "PREFERENCES".
                    FilterGAIA = New FilterGAIAInfo(MyClsDI, MyDtEstadosDoc, 0, "PREFERENCES", "*", MyReceptor, "*", "*", "*")
                    Documents = GetListDocumentsGaia(FilterGAIA)
                    BindEditEvents(Documents)
                    Me.GrdDatosPreferences.DataSource = Documents
                    ' Only the first preferences row is shown, and Nz substitutes an empty string
                    ' or 0 for null columns. When no row comes back, the fields keep whatever they
                    ' showed before.
                    Dim DtPreferences As DataTable = GetGaiaPreferences()
                    If Not (DtPreferences Is Nothing OrElse DtPreferences.Rows.Count <= 0) Then
                        TxtEmail.Text = Nz(DtPreferences.Rows(0).Item("CorreoOrigen"), String.Empty)
                        TxtHuella.Text = Nz(DtPreferences.Rows(0).Item("HuellaCertificado"), String.Empty)
                        TxtAsunto.Text = Nz(DtPreferences.Rows(0).Item("AsuntoCorreo"), String.Empty)
                        TxtMensaje.Text = Nz(DtPreferences.Rows(0).Item("CuerpoCorreo"), String.Empty)
                        CmbTipoEnvioCorreo.Value = Nz(DtPreferences.Rows(0).Item("TipoEnvioCorreo"), 0)
                        CmbTipoReenvioAviso.Value = Nz(DtPreferences.Rows(0).Item("TipoReEnvioAviso"), 0)
                        NtbDiasReenvioAviso.Value = Nz(DtPreferences.Rows(0).Item("DiasReenvioCorreo"), 0)
                        ' A null column gives 0, which leaves the box unchecked.
                        ChkConGarantiasVideo.Checked = Nz(DtPreferences.Rows(0).Item("ConGarantiasVideo"), 0)
                    End If
            End Select
        Else
            ExpertisApp.GenerateMessage("Debe estar logeado contra GAIA para poder obtener los datos de documentos.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Resets the document filters. The receptor box goes back to the login NIF instead of empty,
    ''' so the next query still filters by it.
    ''' </summary>
    Private Sub LimpiarConsulta()
        NtbIDDocumento.Value = Nothing
        NtbIDDocumento.Text = String.Empty
        CmbDocEstado.Value = Nothing
        CmbDocEstado.Text = String.Empty
        CmbDocFormat.Value = Nothing
        CmbDocFormat.Text = String.Empty
        CmbDocRole.Value = Nothing
        CmbDocRole.Text = String.Empty
        TxtReceptor.Text = MyReceptor
    End Sub

    ''' <summary>
    ''' Order matters: LoadERPData and LoadActions run before the login, LoadFormData runs after it,
    ''' and MBlnFinishLoad is set last so tab-change handling starts only once the commands exist.
    ''' If the GAIA parameter is off, none of this runs.
    ''' </summary>
    Private Sub CIControlGAIA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If CheckGAIAParam() Then
            LoadERPData()
            LoadActions()
            LogearEnGAIA()
            LoadFormData()
            MBlnFinishLoad = True
        End If
    End Sub

    Private Sub CIControlGAIA_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        EjecutarConsulta()
    End Sub

    Private Sub CIControlGAIA_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarConsulta()
    End Sub
#End Region

#Region "Eventos GrdDatosGAIA"

    ''' <summary>
    ''' Fires after a check-all. The summary message appears only if some rows survived
    ''' CheckingRecord; the flag is then cleared so later single checks report normally.
    ''' </summary>
    Private Sub GrdDatosGAIA_AllRecordChecked(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AllCheckedEventArgs) Handles GrdDatosGAIA.AllRecordChecked
        If MBlnCheckAll Then
            If GrdDatosGAIA.CheckedRecordsCount > 0 Then
                ExpertisApp.GenerateMessage("Se han marcado solo los documentos cuyo estado permita alguna de las acciones.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            MBlnCheckAll = False
        End If
    End Sub

    Private Sub GrdDatosGAIA_CheckingAllRecord(ByVal sender As Object, ByVal e As Expertis.Engine.UI.CheckingAllEventArgs) Handles GrdDatosGAIA.CheckingAllRecord
        ' Unchecking all leaves the flag untouched, so only a check-all silences the per-row
        ' message.
        If e.CheckAction = Expertis.Engine.UI.CheckAction.Check Then MBlnCheckAll = True
    End Sub

    ''' <summary>
    ''' Cancels the check on Unknown, Closed or New/New rows, and with Option Compare Text these
    ''' tests ignore case. Rows that pass can still be dropped by each action's own status filter;
    ''' e.g. an Open/New row can be checked, but only the download takes it.
    ''' </summary>
    Private Sub GrdDatosGAIA_CheckingRecord(ByVal sender As Object, ByVal e As Expertis.Engine.UI.CheckingEventArgs) Handles GrdDatosGAIA.CheckingRecord
        If e.CheckState = Expertis.Engine.UI.CheckStates.Checked Then
            If (e.Row.Cells("StatusSuper").Value = "Unknown" OrElse _
               e.Row.Cells("StatusSuper").Value = "Closed") OrElse _
               (e.Row.Cells("StatusSuper").Value = "New" AndAlso e.Row.Cells("StatusInner").Value = "New") Then
                'Si es un CheckAll no mostramos el mensaje
                If Not MBlnCheckAll Then ExpertisApp.GenerateMessage("No se puede marcar el documento, su estado no permite ninguna acción.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler formats all three grids. It maps each status pair to an icon index from 0 to 8
    ''' in the IconEstado cell and uses EstadoDocLarga as the tooltip; pairs not listed leave
    ''' ImageIndex unchanged.
    ''' </summary>
    Private Sub GrdDatosGAIA_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdDatosGAIA.FormattingRow, GrdDatosParties.FormattingRow, GrdDatosPreferences.FormattingRow
        Dim SuperStatus As String
        Dim InnerStatus As String

        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            SuperStatus = CType(e.Row.Cells("StatusSuper").Value, String).ToLower
            ' For example, Open/Downloaded gives icon 3 and Closed/Rejected gives icon 8.
            Select Case SuperStatus
                Case "unknown"
                    'Caso A0 primera consulta sin estado asignado
                    e.Row.Cells("IconEstado").ImageIndex = 0
                Case "new"
                    'Caso A1 La empresa aun no se ha descargado el doc.
                    e.Row.Cells("IconEstado").ImageIndex = 1
                Case "open"
                    InnerStatus = CType(e.Row.Cells("StatusInner").Value, String).ToLower
                    If InnerStatus = "new" Then
                        'Caso B1 ya ha sico descargado el doc.
                        e.Row.Cells("IconEstado").ImageIndex = 2
                    ElseIf InnerStatus = "downloaded" Then
                        'Caso B2 ya ha sido aceptado el doc por nostros.
                        e.Row.Cells("IconEstado").ImageIndex = 3
                    End If
                ' SuperStatus is lower-cased, yet "Closed" still matches "closed" because Option
                ' Compare Text makes Select Case ignore case.
                Case "Closed"
                    InnerStatus = CType(e.Row.Cells("StatusInner").Value, String).ToLower
                    If InnerStatus = "accepted" Then
                        'Caso C1 ya ha sido aceptado el doc por PN
                        e.Row.Cells("IconEstado").ImageIndex = 4
                    ElseIf InnerStatus = "declined" Then
                        'Caso C2 ha sido denegado externamente
                        e.Row.Cells("IconEstado").ImageIndex = 5
                    ElseIf InnerStatus = "modified" Then
                        'Caso C3 ha sido aceptado con modificaciones por PN
                        e.Row.Cells("IconEstado").ImageIndex = 6
                    ElseIf InnerStatus = "error" Then
                        'Caso C4 ha habido un error en el tratamiento downloaded ->downloaded
                        e.Row.Cells("IconEstado").ImageIndex = 7
                    ElseIf InnerStatus = "rejected" Then
                        'Caso C5 ha sido rechazado por nosotros
                        e.Row.Cells("IconEstado").ImageIndex = 8
                    End If
            End Select
            e.Row.Cells("IconEstado").ToolTipText = e.Row.Cells("EstadoDocLarga").Value

        End If
    End Sub
#End Region

#Region "Cambios de Pestañas"
    ''' <summary>
    ''' Does nothing until Load has finished. Each tab shows only its own actions: the documents tab
    ''' shows the filter panel plus send, download, accept and reject, the parties tab shows client
    ''' registration, and the preferences tab shows preference registration. CIPrimaryObject follows
    ''' the tab's grid.
    ''' </summary>
    Private Sub TbcDatos_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TbcDatos.SelectedTabChanged
        If MBlnFinishLoad Then
            Select Case TbcDatos.SelectedTab.Key
                Case "tbDatosGAIA"
                    'Acciones a habilitar / inhabilitar
                    FrmFiltrosDatosGAIA.Visible = True
                    ExecuteActions.Commands("Enviar Documento a GAIA").Visible = Janus.Windows.UI.InheritableBoolean.True
                    ExecuteActions.Commands("Descargar Documento/s de GAIA").Visible = Janus.Windows.UI.InheritableBoolean.True
                    ExecuteActions.Commands("Aceptar Documento/s").Visible = Janus.Windows.UI.InheritableBoolean.True
                    ExecuteActions.Commands("Rechazar Documento/s").Visible = Janus.Windows.UI.InheritableBoolean.True
                    ExecuteActions.Commands("Registrar Cliente en GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Registrar Preferencias con GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.CIPrimaryObject = Me.GrdDatosGAIA
                Case "tbDatosParties"
                    FrmFiltrosDatosGAIA.Visible = False
                    ExecuteActions.Commands("Enviar Documento a GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Descargar Documento/s de GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Aceptar Documento/s").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Rechazar Documento/s").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Registrar Cliente en GAIA").Visible = Janus.Windows.UI.InheritableBoolean.True
                    ExecuteActions.Commands("Registrar Preferencias con GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    Me.CIPrimaryObject = Me.GrdDatosParties
                Case "tbDatosPreferences"
                    FrmFiltrosDatosGAIA.Visible = False
                    ExecuteActions.Commands("Enviar Documento a GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Descargar Documento/s de GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Aceptar Documento/s").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Rechazar Documento/s").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Registrar Cliente en GAIA").Visible = Janus.Windows.UI.InheritableBoolean.False
                    ExecuteActions.Commands("Registrar Preferencias con GAIA").Visible = Janus.Windows.UI.InheritableBoolean.True
                    Me.CIPrimaryObject = Me.GrdDatosPreferences
            End Select
        End If
    End Sub
#End Region

End Class
