' Drives a screen that lists electronic invoice files in three stages, both for PDF and for
' Facturae XML: unsigned files and signed files found on disk under a Pendientes folder, and sent
' invoices read from the sales invoice headers. The loaders parse each file name for its date
' stamp and invoice number, then pair it with companion .direc and .serie files in the same folder
' tree to fill the address and counter columns. Toolbar actions run signing or mailing through
' FrmProgresoProceso, pass the resulting LogProcess to shared FacturacionElectronicaGeneral
' handlers, uncheck the grid and reload it. Load must run LoadPathFicherosPendientes and LoadDatos
' before Execute, because the loaders read the folder paths and the concatenarSerie flag those two
' set. Option Compare Text makes the = comparisons of file name parts and column keys below
' case-insensitive.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.GridEX

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIFactElect

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Typed signature for FacturacionElectronicaGeneral.EnviarCorreos, so FrmProgresoProceso.Start
    ''' can invoke it with an object array whose elements follow this parameter order: server info
    ''' first, then the email array.
    ''' </summary>
    Private Delegate Function EnviarFacturas( _
        ByVal smtpInfo As SmtpServerInfo, _
        ByVal emails() As EmailInfo _
    ) As LogProcess

    ''' <summary>
    ''' Typed signature shared by FirmarFicherosPDF and FirmarFicherosXML; callers pass the checked
    ''' rows and then the name of the column holding each file's full path, in that order.
    ''' </summary>
    Private Delegate Function FirmarFicheros( _
        ByVal Data As DataTable, _
        ByVal StrCampoFichero As String _
    ) As LogProcess

#End Region

#Region "Funciones extraidas Expirar Dlle LorraVel"

    ''' <summary>
    ''' Result of LoadFicherosDirec: three independent arrays of full paths, for the invoice files,
    ''' the .direc files and the .serie files. The arrays are not index-aligned, so the loaders pair
    ''' entries by parsing their file names. Each array starts empty rather than Nothing, so Length
    ''' is 0 when no subfolder has a match.
    ''' </summary>
    Private Structure DataDirecFicheros
        'Propiedades
        Public StrFiles() As String
        ''' <summary>
        ''' Paths of companion .direc files, whose names carry the invoice number and the recipient
        ''' address.
        ''' </summary>
        Public StrDirec() As String
        ''' <summary>
        ''' Paths of companion .serie files, whose names carry the invoice number and its counter.
        ''' </summary>
        Public StrSerie() As String

    End Structure

#End Region

#Region "Declaracion de variables"


    ''' <summary>
    ''' Read from Parametro in LoadDatos and passed on to TareasPendientesEnvioCorreo after each
    ''' mailing.
    ''' </summary>
    Dim esExpertisSAAS As Boolean
    ''' <summary>
    ''' When set, the loaders strip the counter prefix from the invoice number shown in NFactura; it
    ''' is filled by LoadDatos before the first Execute.
    ''' </summary>
    Dim concatenarSerie As Boolean

    ''' <summary>
    ''' Root folder for PDF files, kept with a trailing backslash so that "Pendientes" can be
    ''' appended directly.
    ''' </summary>
    Dim mDireccionPendientesPdf As String
    ''' <summary>
    ''' Root folder for XML files, taken from the FACTURAE file model and also kept with a trailing
    ''' backslash.
    ''' </summary>
    Dim mDireccionPendientesXml As String

    ''' <summary>
    ''' The captions double as toolbar command keys, so the visibility and enabled toggles in this
    ''' class look commands up by these same strings.
    ''' </summary>
    Const AccionEnviarFacturasPDF As String = "Enviar Facturas Electrónicas PDF"
    Const AccionEnviarFacturasXML As String = "Enviar Facturas Electrónicas XML"
    Const AccionComprobarFacturasPDF As String = "Comprobar y Firmar ficheros PDF"
    Const AccionComprobarFacturasXML As String = "Comprobar y Firmar ficheros XML"

#End Region

#Region "Carga de Command Actions y Grid Actions con Set Primary Object"

    ''' <summary>
    ''' Registers the four actions. The starting state leaves only the PDF commands visible, with
    ''' PDF sending disabled; TbcTipoFichero_Click and TbcFicherosPDF_Click then change visibility
    ''' and enabled state as the tabs change.
    ''' </summary>
    Private Sub LoadFormActions()

        Me.FormActions.Add(AccionEnviarFacturasPDF, AddressOf AccionEnviarFactElecPDF, ExpertisApp.GetIcon("outbox.ico"))

        Me.FormActions.Add(AccionEnviarFacturasXML, AddressOf AccionEnviarFactElecXML, ExpertisApp.GetIcon("outbox.ico"))

        Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasPDF).Enabled = Janus.Windows.UI.InheritableBoolean.False

        Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasXML).Visible = Janus.Windows.UI.InheritableBoolean.False

        Me.AddSeparator()

        Me.FormActions.Add(AccionComprobarFacturasPDF, AddressOf AccionComprobarFirmarFactPDF, ExpertisApp.GetIcon("briefcase2_view.ico"))

        Me.FormActions.Add(AccionComprobarFacturasXML, AddressOf AccionComprobarFirmarFactXML, ExpertisApp.GetIcon("briefcase2_view.ico"))

        Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasXML).Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    ''' <summary>
    ''' Only the three PDF grids get the open-invoice action; the XML grids have none.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.GrdPendientesPDF.Actions.Add("Abrir Factura", AddressOf AccionAbrirFacturaVenta, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.GrdSinFirmarPDF.Actions.Add("Abrir Factura", AddressOf AccionAbrirFacturaVenta, ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.GrdEnviadosPDF.Actions.Add("Abrir Factura", AddressOf AccionAbrirFacturaVenta, ExpertisApp.GetIcon("xFacturaVenta.ico"))
    End Sub

    ''' <summary>
    ''' Opens the sales invoice form for the current row of whichever PDF grid has focus, and does
    ''' nothing if none of them has focus. File-based grids identify the invoice by the number and
    ''' counter parsed from file names, while the sent grid holds the real IDFactura.
    ''' </summary>
    Private Sub AccionAbrirFacturaVenta()
        If Me.GrdPendientesPDF.Focused Then
            Dim filtro As New Filter
            ' NFactura may already have its counter prefix stripped when concatenarSerie is set,
            ' so the counter is added as a separate filter item.
            filtro.Add(New StringFilterItem("NFactura", Me.GrdPendientesPDF.GetValue("NFactura")))
            filtro.Add(New StringFilterItem("IDContador", Me.GrdPendientesPDF.GetValue("Contador")))
            ExpertisApp.OpenForm("MFACTV", filtro)

        ElseIf Me.GrdSinFirmarPDF.Focused Then
            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("NFactura", Me.GrdSinFirmarPDF.GetValue("NFactura")))
            filtro.Add(New StringFilterItem("IDContador", Me.GrdSinFirmarPDF.GetValue("Contador")))
            ExpertisApp.OpenForm("MFACTV", filtro)
        ElseIf Me.GrdEnviadosPDF.Focused Then
            ' Sent rows come from the invoice headers, so a single equality on IDFactura is
            ' enough.
            ExpertisApp.OpenForm("MFACTV", New FilterItem("IDFactura", FilterOperator.Equal, Me.GrdEnviadosPDF.GetValue("IDFactura")))
        End If

    End Sub

#End Region

#Region "Gestion Ficheros Pendientes"

    ''' <summary>
    ''' Resolves both root folders and makes sure each has a Pendientes subfolder, because
    ''' LoadFicherosDirec calls Directory.GetDirectories on it and that call throws for a missing
    ''' folder.
    ''' </summary>
    Private Sub LoadPathFicherosPendientes()
        Dim oParam As New Parametro
        mDireccionPendientesPdf = oParam.DirectorioFactElec

        ' The backslash is appended only when missing, so a stored path with or without one gives
        ' the same result.
        If Microsoft.VisualBasic.Right(mDireccionPendientesPdf, 1) <> "\" Then _
            mDireccionPendientesPdf = mDireccionPendientesPdf & "\"

        ' Takes the first tbFicherosModeloDetalle row of type FACTURAE; at least one such row must
        ' exist, otherwise Rows(0) throws.
        Dim dr As DataRow = New DataEngine().Filter("tbFicherosModeloDetalle", _
                New FilterItem("IDTipoFichero", FilterOperator.Equal, "FACTURAE"), _
                Nothing, Nothing, False, False).Rows(0)

        mDireccionPendientesXml = dr("RutaFichero")

        If Microsoft.VisualBasic.Right(mDireccionPendientesXml, 1) <> "\" Then _
            mDireccionPendientesXml = mDireccionPendientesXml & "\"

        ' Both Pendientes folders are created here on load; LoadDatosFicherosFirmadosXML repeats
        ' the XML check.
        If Not Directory.Exists(mDireccionPendientesPdf & "Pendientes") Then
            Directory.CreateDirectory(mDireccionPendientesPdf & "Pendientes")
        End If

        If Not Directory.Exists(mDireccionPendientesXml & "Pendientes") Then
            Directory.CreateDirectory(mDireccionPendientesXml & "Pendientes")
        End If

    End Sub

    ''' <summary>
    ''' Caches two settings that are read once per form load, so a change to either takes effect
    ''' only when the form is opened again.
    ''' </summary>
    Private Sub LoadDatos()
        Dim oParam As New Parametro
        esExpertisSAAS = oParam.ExpertisSAAS
        concatenarSerie = FacturacionElectronicaGeneral.ConcatenarSerieFacturaVenta()
    End Sub


#End Region

#Region "Enviar Facturas Electronicas"

    Private Sub AccionEnviarFactElecPDF()
        AccionEnviarFactura(Me.GrdPendientesPDF, False)
    End Sub

    Private Sub AccionEnviarFactElecXML()
        AccionEnviarFactura(Me.GrdPendientesXML, True)
    End Sub

    ''' <summary>
    ''' Mails each checked row's file to that row's address. The grid passed in must expose Factura,
    ''' RazonSocial, DirecElec and NombreFichero columns, which the signed-file loaders provide. The
    ''' mail dialog and the password prompt can each cancel the whole send by returning Nothing.
    ''' After sending, the log goes to TareasPendientesEnvioCorreo and TratarMailLog, and then the
    ''' pending grid of the same format is reloaded from disk.
    ''' </summary>
    Private Sub AccionEnviarFactura(ByVal grd As Grid, ByVal esFacturae As Boolean)

        If grd.CheckedRecordsCount > 0 Then

            Dim dtFacturas As DataTable = grd.CheckedRecords

            If ExpertisApp.GenerateMessage("¿Desea enviar electrónicamente a sus destinatarios los ficheros seleccionados?", _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                'Mandar los correos de las facturas pendientes

                Dim smtpInfo As SmtpServerInfo = FacturacionElectronicaGeneral.GetSmtpServerInfo()
                ' Company data without logos; its first row supplies DescEmpresa for the
                ' per-invoice subjects.
                Dim dsEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

                ' The dialog is prefilled from the first checked row only. The last argument is
                ' True only for a single invoice. "& String.Empty" turns a DBNull customer name or
                ' address into an empty string.
                Dim frm As frmSendMail = FacturacionElectronicaGeneral.GetEmailConfig(smtpInfo, True, _
                                                                                     dtFacturas.Rows(0)("Factura"), _
                                                                                     dtFacturas.Rows(0)("RazonSocial") & String.Empty, _
                                                                                     dtFacturas.Rows(0)("DirecElec") & String.Empty, _
                                                                                     dsEmpresa, _
                                                                                     dtFacturas.Rows.Count = 1)
                ' Nothing means the mail dialog was dismissed, so nothing is sent.
                If frm Is Nothing Then Return

                ' The password form's DatosInfo, not smtpInfo itself, is what EnviarCorreos later
                ' receives as its server info.
                Dim frmPass As FrmPassword = FacturacionElectronicaGeneral.GetEmailPassConfig(smtpInfo)
                If frmPass Is Nothing Then
                    Return
                End If

                ' Starts as an empty array, so UBound is -1 and the first ReDim Preserve creates
                ' index 0; each row then grows the array by one, giving one EmailInfo per checked
                ' row in row order.
                Dim emails() As EmailInfo = {}

                For Each dr As DataRow In dtFacturas.Rows
                    ReDim Preserve emails(UBound(emails) + 1)
                    emails(UBound(emails)) = New EmailInfo
                    emails(UBound(emails)).Email = Nz(dr("DirecElec"), String.Empty)
                    emails(UBound(emails)).Asunto = frm.Asunto

                    ' With several invoices, the dialog's single subject would fit only one of
                    ' them, so each email gets its own subject from the Traslate template, whose
                    ' three | placeholders take the invoice number, the customer name and the
                    ' company description.
                    If (dtFacturas.Rows.Count > 1) Then
                        emails(UBound(emails)).Asunto = ExpertisApp.Traslate("Factura: | / | / Emitida por: |", _
                                                                             FacturacionElectronicaGeneral.TratarSimbolosEspeciales(dr("Factura")), dr("RazonSocial"), dsEmpresa.Rows(0)("DescEmpresa"))
                    End If

                    emails(UBound(emails)).Mensaje = frm.Mensaje

                    ' The attachment is the full path stored in NombreFichero, as built by
                    ' LoadFicherosDirec.
                    emails(UBound(emails)).FicheroAdjunto = dr("NombreFichero")

                    emails(UBound(emails)).FicheroMensaje = frm.FicheroMensaje
                Next

                Dim strTitulo As String = "Se están enviando electrónicamente las facturas..."
                Dim strSubTitulo As String = "Enviado Facturas"

                Dim frmProgress As New FrmProgresoProceso
                Dim f As New EnviarFacturas(AddressOf FacturacionElectronicaGeneral.EnviarCorreos)
                ' Runs EnviarCorreos under the progress form; the object array must match the
                ' EnviarFacturas parameter order. The returned LogProcess drives the
                ' post-processing below.
                Dim oLog As LogProcess = frmProgress.Start(f, New Object() {frmPass.DatosInfo, emails}, strTitulo, strSubTitulo)

                ' Receives the log so it can act on the send results; esFacturae selects the
                ' format, and esExpertisSAAS comes from LoadDatos.
                FacturacionElectronicaGeneral.TareasPendientesEnvioCorreo(Nothing, oLog, esFacturae, esExpertisSAAS)

                Correos.TratarMailLog(oLog)

                ' Fires the form's uncheck-all command as if it had been clicked, clearing the
                ' selection before the grid is rebuilt.
                Me.UncheckAll.InvokeOnClick()

                ' Only the pending grid of the format just sent is reloaded, so it reflects the
                ' folder after TareasPendientesEnvioCorreo has run.
                If (esFacturae) Then
                    LoadDatosFicherosFirmadosXML()
                Else
                    LoadDatosFicherosFirmadosPDF()
                End If
            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

#End Region

#Region "Accion Comprobar / Firmar Facturas"

    ''' <summary>
    ''' Signs the checked unsigned PDF files through FirmarFicherosPDF under the progress form,
    ''' hands the log to TratarFirmasLog, and then rebuilds the unsigned grid. The signed grid is
    ''' not rebuilt here; it refreshes on the next Execute.
    ''' </summary>
    Private Sub AccionComprobarFirmarFactPDF()
        If Me.GrdSinFirmarPDF.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea lanzar la comprobación y firma de los ficheros pdf pendientes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim dtFicheros As DataTable = Me.GrdSinFirmarPDF.CheckedRecords

                Dim strTitulo As String = "La Comprobación y Firma de pdfs se está realizando."
                Dim strSubTitulo As String = "Lanzando Comprobación / Firma Pdfs"

                Dim frmProgress As New FrmProgresoProceso
                Dim f As New FirmarFicheros(AddressOf FacturacionElectronicaPdf.FirmarFicherosPDF)
                ' The second element names the column that holds each file's full path, matching
                ' the FirmarFicheros parameters.
                Dim oLog As LogProcess = frmProgress.Start(f, New Object() {dtFicheros, "NombreFichero"}, strTitulo, strSubTitulo)

                FacturacionElectronicaGeneral.TratarFirmasLog(oLog)

                Me.UncheckAll.InvokeOnClick()
                LoadDatosFicherosSinFirmarPDF()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the PDF version, run over the unsigned XML grid with FirmarFicherosXML.
    ''' </summary>
    Private Sub AccionComprobarFirmarFactXML()
        If Me.GrdSinFirmarXML.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea lanzar la comprobación y firma de los ficheros Xml pendientes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim dtFicheros As DataTable = Me.GrdSinFirmarXML.CheckedRecords

                Dim strTitulo As String = "La Comprobación y Firma de Xmls se está realizando."
                Dim strSubTitulo As String = "Lanzando Comprobación / Firma Xmls"

                Dim frmProgress As New FrmProgresoProceso
                Dim f As New FirmarFicheros(AddressOf FacturacionElectronicaXml.FirmarFicherosXML)
                Dim oLog As LogProcess = frmProgress.Start(f, New Object() {dtFicheros, "NombreFichero"}, strTitulo, strSubTitulo)

                FacturacionElectronicaGeneral.TratarFirmasLog(oLog)

                Me.UncheckAll.InvokeOnClick()
                LoadDatosFicherosSinFirmarXML()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún registro.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


#End Region

#Region "Gestion Ficheros PDF y XML"

    ''' <summary>
    ''' Collects files matching three search patterns from each immediate subfolder of Directorio.
    ''' Files directly in Directorio and in deeper folders are not searched. Forward slashes in the
    ''' paths are turned into backslashes, so the callers' LastIndexOf("\") finds the file name.
    ''' </summary>
    Private Function LoadFicherosDirec(ByVal Directorio As String, _
                                        ByVal StrNomFich As String, _
                                        ByVal StrNomFichDirec As String, _
                                        ByVal StrNomFichSerie As String) As DataDirecFicheros

        Dim direc() As String
        Dim fic() As String
        Dim serie() As String
        Dim ficDirec() As String
        Dim strSubDirec As String
        Dim strFic As String
        Dim strDirecFic As String
        Dim strDirecSerie As String

        ' GetDirectories throws when Directorio is missing, which is why
        ' LoadPathFicherosPendientes creates the Pendientes folders first.
        direc = Directory.GetDirectories(Directorio)
        LoadFicherosDirec = New DataDirecFicheros
        ' Empty arrays rather than Nothing let callers read Length without a null check when
        ' nothing matches.
        LoadFicherosDirec.StrFiles = {}
        LoadFicherosDirec.StrDirec = {}
        LoadFicherosDirec.StrSerie = {}


        For Each strSubDirec In direc
            ' A pattern such as *.pdf also matches the signed *_S.pdf files, so the unsigned
            ' loaders filter those out by name.
            fic = Directory.GetFiles(strSubDirec, StrNomFich)
            ficDirec = Directory.GetFiles(strSubDirec, StrNomFichDirec)
            serie = Directory.GetFiles(strSubDirec, StrNomFichSerie)

            For Each strDirecFic In fic
                ' ReDim Preserve to the current Length adds one slot, and the path goes into that
                ' last slot: with 2 entries, the array grows to length 3 and the path lands at
                ' index 2.
                ReDim Preserve LoadFicherosDirec.StrFiles(LoadFicherosDirec.StrFiles.Length)
                LoadFicherosDirec.StrFiles(LoadFicherosDirec.StrFiles.Length - 1) = strDirecFic.Replace("/", "\")
            Next

            For Each strFic In ficDirec
                ReDim Preserve LoadFicherosDirec.StrDirec(LoadFicherosDirec.StrDirec.Length)
                LoadFicherosDirec.StrDirec(LoadFicherosDirec.StrDirec.Length - 1) = strFic.Replace("/", "\")
            Next

            For Each strDirecSerie In serie
                ReDim Preserve LoadFicherosDirec.StrSerie(LoadFicherosDirec.StrSerie.Length)
                LoadFicherosDirec.StrSerie(LoadFicherosDirec.StrSerie.Length - 1) = strDirecSerie.Replace("/", "\")
            Next
        Next

    End Function

#Region "Funciones Privadas"

    ''' <summary>
    ''' Column layout for the unsigned grids. Contador, DirecElec and FicheroDirec stay DBNull when
    ''' no matching .serie or .direc file is found.
    ''' </summary>
    Private Function CreateDataTableSinFirmar() As DataTable
        Dim dt As DataTable = New DataTable("FactElec")
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("FechaCreacion", GetType(DateTime))
        dt.Columns.Add("Contador", GetType(String))
        dt.Columns.Add("NFactura", GetType(String))
        dt.Columns.Add("Factura", GetType(String))
        dt.Columns.Add("NombreFichero", GetType(String))
        dt.Columns.Add("DirecElec", GetType(String))
        dt.Columns.Add("FicheroDirec", GetType(String))
        dt.Columns.Add("FechaCreacionFichero", GetType(DateTime))
        Return dt
    End Function

    ''' <summary>
    ''' The signed grids add RazonSocial, looked up from the sales invoice header, because the
    ''' mailing subject uses it.
    ''' </summary>
    Private Function CreateDataTableFirmados() As DataTable
        Dim dt As DataTable = CreateDataTableSinFirmar()
        dt.Columns.Add("RazonSocial", GetType(String))
        Return dt
    End Function

#End Region

    ''' <summary>
    ''' Rebuilds the unsigned PDF grid from the files under the PDF Pendientes tree. Each file name
    ''' must begin with an eight-character day, month and year stamp and end with
    ''' _&lt;invoice&gt;.pdf. For each file, the code scans the .direc list for the address and the
    ''' .serie list for the counter, and in each list the first match wins.
    ''' </summary>
    Private Sub LoadDatosFicherosSinFirmarPDF()

        Dim DataDireFich As DataDirecFicheros = LoadFicherosDirec(mDireccionPendientesPdf & "Pendientes\", "*.pdf", "*.direc", "*.serie")
        Dim fic() As String = DataDireFich.StrFiles
        Dim direc() As String = DataDireFich.StrDirec
        Dim serie() As String = DataDireFich.StrSerie

        Dim dr As DataRow
        Dim dt As DataTable = CreateDataTableSinFirmar()

        Dim intFic As Integer
        Dim dateFichero As DateTime
        Dim strNominal As String
        Dim strFicheroNominal As String
        Dim strContadorNominal As String

        Dim cont As Integer
        Dim strNominalSerie As String
        Dim strContadorNominalSerie As String


        For intFic = 0 To fic.Length - 1
            ' The directory search also returns signed *_S.pdf files, which belong to the pending
            ' grid, so they are skipped here. ID keeps the index into fic, so skipped files leave
            ' gaps in the ID values.
            If Not fic(intFic).Contains("_S.pdf") Then
                dr = dt.NewRow
                dr("ID") = intFic
                ' The invoice number is the text between the last underscore and the last dot, so
                ' a name of the form STAMP_A15.pdf gives A15.
                dr("Factura") = fic(intFic).Substring(fic(intFic).LastIndexOf("_") + 1, fic(intFic).LastIndexOf(".") - fic(intFic).LastIndexOf("_") - 1)
                dr("NFactura") = dr("Factura")
                ' Builds the date from the start of the file name, counting from just after the
                ' last backslash: characters 1-2 are the day, 3-4 the month and 5-8 the year. The
                ' string parts are converted to the Integer arguments, and a stamp that is not a
                ' valid date throws.
                dateFichero = New Date(fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 5), 4), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 3), 2), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 1), 2))
                dr("FechaCreacion") = dateFichero
                dr("NombreFichero") = fic(intFic)
                'Buscamos la Dirección de Correo
                For cont = 0 To direc.Length - 1
                    ' A .direc candidate matches when the text before its first underscore equals
                    ' GetFormattedDate(dateFichero) and the text after that date and one more
                    ' character, up to the next underscore, equals the invoice number. The
                    ' expected name is therefore <formatted date>_<invoice>_<address>.direc.
                    strNominal = direc(cont).Substring(direc(cont).LastIndexOf("\") + 1)
                    strFicheroNominal = strNominal.Substring(0, strNominal.IndexOf("_"))
                    strContadorNominal = strNominal.Substring(FacturacionElectronicaGeneral.GetFormattedDate(dateFichero).Length + 1)
                    strContadorNominal = strContadorNominal.Substring(0, strContadorNominal.IndexOf("_"))
                    ' Under Option Compare Text this equality ignores case, and Exit For keeps the
                    ' first match.
                    If strFicheroNominal & "_" & strContadorNominal = FacturacionElectronicaGeneral.GetFormattedDate(dateFichero) & "_" & dr("Factura") Then
                        dr("FicheroDirec") = direc(cont)
                        ' The address is the text between the first occurrence of <invoice>_ and
                        ' the last .direc, so a name of the form <date>_A15_ADDR.direc yields
                        ' ADDR.
                        dr("DirecElec") = direc(cont).Substring(direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), direc(cont).LastIndexOf(".direc") - (direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                        Exit For
                    End If
                Next

                ' The same pairing is done against the .serie files; the text between <invoice>_
                ' and .serie becomes Contador.
                For cont = 0 To serie.Length - 1
                    strNominalSerie = serie(cont).Substring(serie(cont).LastIndexOf("\") + 1)
                    strFicheroNominal = strNominalSerie.Substring(0, strNominalSerie.IndexOf("_"))
                    strContadorNominalSerie = strNominalSerie.Substring(FacturacionElectronicaGeneral.GetFormattedDate(dateFichero).Length + 1)
                    strContadorNominalSerie = strContadorNominalSerie.Substring(0, strContadorNominalSerie.IndexOf("_"))
                    If strFicheroNominal & "_" & strContadorNominalSerie = FacturacionElectronicaGeneral.GetFormattedDate(dateFichero) & "_" & dr("Factura") Then
                        dr("Contador") = serie(cont).Substring(serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), serie(cont).LastIndexOf(".serie") - (serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                        Exit For
                    End If
                Next

                ' With concatenarSerie on, the invoice number begins with the counter, so NFactura
                ' drops as many leading characters as Contador has: Factura FV0007 with Contador
                ' FV becomes 0007. Factura keeps the full text for file matching.
                If concatenarSerie AndAlso Length(dr("Contador")) > 0 Then
                    dr("NFactura") = Convert.ToString(dr("NFactura")).Substring(Convert.ToString(dr("Contador")).Length)
                End If

                ' FechaCreacionFichero is the file system creation time, while FechaCreacion comes
                ' from the stamp in the name, so the two can differ.
                dr("FechaCreacionFichero") = System.IO.File.GetCreationTime(dr("NombreFichero"))


                dt.Rows.Add(dr)
            End If
        Next

        ' Marks every built row Unchanged before the check column and the edit events are
        ' attached, so the grid does not start with pending additions.
        dt.AcceptChanges()
        Me.GrdSinFirmarPDF.AddCheckColumnToDataSource(dt, Nothing)
        Me.BindEditEvents(dt)
        Me.GrdSinFirmarPDF.DataSource = dt

    End Sub


    ''' <summary>
    ''' XML counterpart of the unsigned PDF loader. It differs in the .direc pairing: here a .direc
    ''' file matches when the text before its first underscore equals the invoice number, with no
    ''' date part.
    ''' </summary>
    Private Sub LoadDatosFicherosSinFirmarXML()

        Dim DataDireFich As DataDirecFicheros = LoadFicherosDirec(mDireccionPendientesXml & "Pendientes\", "*.xml", "*.direc", "*.serie")
        Dim fic() As String = DataDireFich.StrFiles
        Dim direc() As String = DataDireFich.StrDirec
        Dim serie() As String = DataDireFich.StrSerie

        Dim dr As DataRow
        Dim dt As DataTable = CreateDataTableSinFirmar()

        Dim intFic As Integer
        Dim dateFichero As DateTime
        Dim strNominal As String
        Dim strFicheroNominal As String

        Dim cont As Integer
        Dim strNominalSerie As String
        Dim strContadorNominalSerie As String


        For intFic = 0 To fic.Length - 1
            ' Excludes names containing _S.xsig, the signed form listed by
            ' LoadDatosFicherosFirmadosXML.
            If Not fic(intFic).Contains("_S.xsig") Then
                dr = dt.NewRow
                dr("ID") = intFic
                dr("Factura") = fic(intFic).Substring(fic(intFic).LastIndexOf("_") + 1, fic(intFic).LastIndexOf(".") - fic(intFic).LastIndexOf("_") - 1)
                dr("NFactura") = dr("Factura")

                dateFichero = New Date(fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 5), 4), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 3), 2), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 1), 2))
                dr("FechaCreacion") = dateFichero
                dr("NombreFichero") = fic(intFic)
                'Buscamos la Dirección de Correo
                For cont = 0 To direc.Length - 1
                    strNominal = direc(cont).Substring(direc(cont).LastIndexOf("\") + 1)
                    ' Matches names of the form <invoice>_<address>.direc, which is the form
                    ' CambiarDirecCorreo creates when no file existed.
                    If strNominal.Substring(0, strNominal.IndexOf("_")) = dr("Factura") Then
                        dr("FicheroDirec") = direc(cont)
                        dr("DirecElec") = direc(cont).Substring(direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), direc(cont).LastIndexOf(".direc") - (direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                        Exit For
                    End If
                Next

                For cont = 0 To serie.Length - 1
                    strNominalSerie = serie(cont).Substring(serie(cont).LastIndexOf("\") + 1)
                    strFicheroNominal = strNominalSerie.Substring(0, strNominalSerie.IndexOf("_"))
                    strContadorNominalSerie = strNominalSerie.Substring(FacturacionElectronicaGeneral.GetFormattedDate(dateFichero).Length + 1)
                    strContadorNominalSerie = strContadorNominalSerie.Substring(0, strContadorNominalSerie.IndexOf("_"))
                    If strFicheroNominal & "_" & strContadorNominalSerie = FacturacionElectronicaGeneral.GetFormattedDate(dateFichero) & "_" & dr("Factura") Then
                        dr("Contador") = serie(cont).Substring(serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), serie(cont).LastIndexOf(".serie") - (serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                        Exit For
                    End If
                Next

                If concatenarSerie AndAlso Length(dr("Contador")) > 0 Then
                    dr("NFactura") = Convert.ToString(dr("NFactura")).Substring(Convert.ToString(dr("Contador")).Length)
                End If

                dr("FechaCreacionFichero") = System.IO.File.GetCreationTime(dr("NombreFichero"))


                dt.Rows.Add(dr)
            End If
        Next

        dt.AcceptChanges()
        Me.GrdSinFirmarXML.AddCheckColumnToDataSource(dt, Nothing)
        Me.BindEditEvents(dt)
        Me.GrdSinFirmarXML.DataSource = dt

    End Sub

    ''' <summary>
    ''' Rebuilds the pending grid with the signed PDFs (*_S.pdf) that await sending. RazonSocial is
    ''' looked up per file by querying the sales invoice headers, so this loader makes one query for
    ''' each file.
    ''' </summary>
    Private Sub LoadDatosFicherosFirmadosPDF()
        Dim DataDireFich As DataDirecFicheros = LoadFicherosDirec(mDireccionPendientesPdf & "Pendientes\", "*_S.pdf", "*.direc", "*.serie")
        Dim fic() As String = DataDireFich.StrFiles
        Dim direc() As String = DataDireFich.StrDirec
        Dim serie() As String = DataDireFich.StrSerie

        Dim dr As DataRow
        Dim dt As DataTable = CreateDataTableFirmados()

        Dim intFic As Integer
        Dim dateFichero As DateTime
        Dim strNominal As String
        Dim strFicheroNominal As String
        Dim strContadorNominal As String

        Dim cont As Integer
        Dim strFicheroNominalSerie As String
        Dim strContadorNominalSerie As String


        For intFic = 0 To fic.Length - 1
            dr = dt.NewRow
            dr("ID") = intFic
            strNominal = fic(intFic).Substring(fic(intFic).LastIndexOf("\") + 1)
            ' The invoice number sits between the first underscore and the last _S., so a name of
            ' the form STAMP_A15_S.pdf gives A15; unlike the unsigned loader, underscores inside
            ' the number are kept.
            dr("Factura") = strNominal.Substring(strNominal.IndexOf("_") + 1, strNominal.LastIndexOf("_S.") - strNominal.IndexOf("_") - 1)
            dr("NFactura") = dr("Factura")
            ' The lookup uses the full Factura text, before any counter stripping. Only the first
            ' matching header supplies RazonSocial, and with no match it stays DBNull.
            Dim dtFactura As DataTable = New FacturaVentaCabecera().Filter(New FilterItem("NFactura", FilterOperator.Equal, dr("Factura")), , "IDFactura, RazonSocial")
            If Not dtFactura Is Nothing AndAlso dtFactura.Rows.Count > 0 Then
                dr("RazonSocial") = dtFactura.Rows(0)("RazonSocial")
            End If

            dateFichero = New Date(fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 5), 4), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 3), 2), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 1), 2))
            dr("FechaCreacion") = dateFichero

            dr("NombreFichero") = fic(intFic)
            'Buscamos la Dirección de Correo
            For cont = 0 To direc.Length - 1
                strNominal = direc(cont).Substring(direc(cont).LastIndexOf("\") + 1)
                'Nos quedamos solo con el nombre del fichero
                strFicheroNominal = strNominal.Substring(0, strNominal.IndexOf("_"))
                'Cogemos el contador
                strContadorNominal = strNominal.Substring(FacturacionElectronicaGeneral.GetFormattedDate(dateFichero).Length + 1)
                strContadorNominal = strContadorNominal.Substring(0, strContadorNominal.IndexOf("_"))
                ' Same date-plus-invoice pairing as in the unsigned PDF loader, so the .direc name
                ' must carry the formatted date first.
                If strFicheroNominal & "_" & strContadorNominal = FacturacionElectronicaGeneral.GetFormattedDate(dateFichero) & "_" & dr("Factura") Then
                    dr("FicheroDirec") = direc(cont)
                    dr("DirecElec") = direc(cont).Substring(direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), direc(cont).LastIndexOf(".direc") - (direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                    Exit For
                End If
            Next

            For cont = 0 To serie.Length - 1
                strNominal = serie(cont).Substring(serie(cont).LastIndexOf("\") + 1)
                'Nos quedamos solo con el nombre del fichero
                strFicheroNominalSerie = strNominal.Substring(0, strNominal.IndexOf("_"))
                'Cogemos el contador
                strContadorNominalSerie = strNominal.Substring(FacturacionElectronicaGeneral.GetFormattedDate(dateFichero).Length + 1)
                strContadorNominalSerie = strContadorNominalSerie.Substring(0, strContadorNominalSerie.IndexOf("_"))
                If strFicheroNominalSerie & "_" & strContadorNominalSerie = FacturacionElectronicaGeneral.GetFormattedDate(dateFichero) & "_" & dr("Factura") Then
                    dr("Contador") = serie(cont).Substring(serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), serie(cont).LastIndexOf(".serie") - (serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                    Exit For
                End If
            Next

            ' Counter stripping happens after the header lookup, so it changes only the displayed
            ' NFactura.
            If concatenarSerie AndAlso Length(dr("Contador")) > 0 Then
                dr("NFactura") = Convert.ToString(dr("NFactura")).Substring(Convert.ToString(dr("Contador")).Length)
            End If

            dr("FechaCreacionFichero") = System.IO.File.GetCreationTime(dr("NombreFichero"))

            dt.Rows.Add(dr)
        Next
        dt.AcceptChanges()
        ' The check column lets the user pick the rows that AccionEnviarFactElecPDF reads through
        ' CheckedRecords.
        Me.GrdPendientesPDF.AddCheckColumnToDataSource(dt, Nothing)
        Me.BindEditEvents(dt)
        Me.GrdPendientesPDF.DataSource = dt
    End Sub

    ''' <summary>
    ''' XML counterpart of the signed loader, run over *_S.xsig files. It re-creates the XML
    ''' Pendientes folder if missing, because it also runs right after a send and not only after
    ''' load.
    ''' </summary>
    Private Sub LoadDatosFicherosFirmadosXML()

        If Not Directory.Exists(mDireccionPendientesXml & "Pendientes") Then
            Directory.CreateDirectory(mDireccionPendientesXml & "Pendientes")
        End If

        Dim DataDireFich As DataDirecFicheros = LoadFicherosDirec(mDireccionPendientesXml & "Pendientes\", "*_S.xsig", "*.direc", "*.serie")
        Dim fic() As String = DataDireFich.StrFiles
        Dim direc() As String = DataDireFich.StrDirec
        Dim serie() As String = DataDireFich.StrSerie

        Dim dr As DataRow
        Dim dt As DataTable = CreateDataTableFirmados()

        Dim intFic As Integer
        Dim dateFichero As DateTime
        Dim strNominal As String
        Dim strFicheroNominal As String
        Dim strContadorNominal As String

        Dim cont As Integer
        Dim strFicheroNominalSerie As String
        Dim strContadorNominalSerie As String


        For intFic = 0 To fic.Length - 1
            dr = dt.NewRow
            dr("ID") = intFic
            strNominal = fic(intFic).Substring(fic(intFic).LastIndexOf("\") + 1)
            ' The invoice number is parsed as in the signed PDF loader, between the first
            ' underscore and the last _S..
            dr("Factura") = strNominal.Substring(strNominal.IndexOf("_") + 1, strNominal.LastIndexOf("_S.") - strNominal.IndexOf("_") - 1)
            dr("NFactura") = dr("Factura")
            Dim dtFactura As DataTable = New FacturaVentaCabecera().Filter(New FilterItem("NFactura", FilterOperator.Equal, dr("Factura")), , "IDFactura, RazonSocial")
            If Not dtFactura Is Nothing AndAlso dtFactura.Rows.Count > 0 Then
                dr("RazonSocial") = dtFactura.Rows(0)("RazonSocial")
            End If

            dateFichero = New Date(fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 5), 4), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 3), 2), fic(intFic).Substring((fic(intFic).LastIndexOf("\") + 1), 2))
            dr("FechaCreacion") = dateFichero

            dr("NombreFichero") = fic(intFic)
            'Buscamos la Dirección de Correo
            For cont = 0 To direc.Length - 1
                strNominal = direc(cont).Substring(direc(cont).LastIndexOf("\") + 1)
                'Nos quedamos solo con el nombre del fichero
                strFicheroNominal = strNominal.Substring(0, strNominal.IndexOf("_"))
                'Cogemos el contador
                strContadorNominal = strNominal.Substring(FacturacionElectronicaGeneral.GetFormattedDate(dateFichero).Length + 1)
                strContadorNominal = strContadorNominal.Substring(0, strContadorNominal.IndexOf("_"))
                If strFicheroNominal & "_" & strContadorNominal = FacturacionElectronicaGeneral.GetFormattedDate(dateFichero) & "_" & dr("Factura") Then
                    dr("FicheroDirec") = direc(cont)
                    dr("DirecElec") = direc(cont).Substring(direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), direc(cont).LastIndexOf(".direc") - (direc(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                    Exit For
                End If
            Next

            For cont = 0 To serie.Length - 1
                strNominal = serie(cont).Substring(serie(cont).LastIndexOf("\") + 1)
                'Nos quedamos solo con el nombre del fichero
                strFicheroNominalSerie = strNominal.Substring(0, strNominal.IndexOf("_"))
                'Cogemos el contador
                strContadorNominalSerie = strNominal.Substring(FacturacionElectronicaGeneral.GetFormattedDate(dateFichero).Length + 1)
                strContadorNominalSerie = strContadorNominalSerie.Substring(0, strContadorNominalSerie.IndexOf("_"))
                If strFicheroNominalSerie & "_" & strContadorNominalSerie = FacturacionElectronicaGeneral.GetFormattedDate(dateFichero) & "_" & dr("Factura") Then
                    dr("Contador") = serie(cont).Substring(serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_"), serie(cont).LastIndexOf(".serie") - (serie(cont).IndexOf(dr("Factura") & "_") + Length(dr("Factura") & "_")))
                    Exit For
                End If
            Next

            If concatenarSerie AndAlso Length(dr("Contador")) > 0 Then
                dr("NFactura") = Convert.ToString(dr("NFactura")).Substring(Convert.ToString(dr("Contador")).Length)
            End If

            dr("FechaCreacionFichero") = System.IO.File.GetCreationTime(dr("NombreFichero"))

            dt.Rows.Add(dr)
        Next
        dt.AcceptChanges()
        Me.GrdPendientesXML.AddCheckColumnToDataSource(dt, Nothing)
        Me.BindEditEvents(dt)
        Me.GrdPendientesXML.DataSource = dt
    End Sub


    ''' <summary>
    ''' Lists sent PDFs from the sales invoice headers rather than from disk, using the stored
    ''' DirecFacturaPDF path and the DirecCorreoPDF address. The selected headers are filtered on
    ''' DirecFacturaPDF, and each row's path must end in a file name with the date stamp, since the
    ''' date is parsed from it.
    ''' </summary>
    Private Sub LoadDatosFicherosEnviadosPDF()
        Dim dt As DataTable = New FacturaVentaCabecera().Filter(New IsNullFilterItem("DirecFacturaPDF", False))
        Dim drFacturaVenta, drEnviados As DataRow
        Dim dateFichero As DateTime
        Dim dtEnviados As DataTable = New DataTable("FactElec")
        dtEnviados.Columns.Add("Factura")
        dtEnviados.Columns.Add("FechaCreacion", GetType(Date))
        dtEnviados.Columns.Add("NombreFichero")
        dtEnviados.Columns.Add("FicheroDirec")
        dtEnviados.Columns.Add("CorreoElec")
        dtEnviados.Columns.Add("IDFactura", GetType(Integer))
        dtEnviados.Columns.Add("Cliente", GetType(String))

        ' Select() with no arguments returns every row of the header table.
        For Each drFacturaVenta In dt.Select()
            drEnviados = dtEnviados.NewRow
            drEnviados("Factura") = drFacturaVenta("NFactura")

            ' Same day, month and year offsets as the disk loaders, applied to the file name in
            ' the stored path.
            dateFichero = New Date(CType(drFacturaVenta("DirecFacturaPDF"), String).Substring((CType(drFacturaVenta("DirecFacturaPDF"), String).LastIndexOf("\") + 5), 4), _
                                   CType(drFacturaVenta("DirecFacturaPDF"), String).Substring((CType(drFacturaVenta("DirecFacturaPDF"), String).LastIndexOf("\") + 3), 2), _
                                   CType(drFacturaVenta("DirecFacturaPDF"), String).Substring((CType(drFacturaVenta("DirecFacturaPDF"), String).LastIndexOf("\") + 1), 2))
            drEnviados("FechaCreacion") = dateFichero

            drEnviados("NombreFichero") = drFacturaVenta("DirecFacturaPDF")
            drEnviados("CorreoElec") = drFacturaVenta("DirecCorreoPDF")
            drEnviados("Cliente") = drFacturaVenta("RazonSocial")
            drEnviados("IDFactura") = drFacturaVenta("IDFactura")

            dtEnviados.Rows.Add(drEnviados)

        Next

        dtEnviados.AcceptChanges()
        Me.GrdEnviadosPDF.DataSource = dtEnviados

    End Sub

    ''' <summary>
    ''' Lists sent XMLs from the headers by DirecFacturaXML. Unlike the PDF list, it has no
    ''' IDFactura, address or customer column.
    ''' </summary>
    Private Sub LoadDatosFicherosEnviadosXML()
        Dim dt As DataTable = New FacturaVentaCabecera().Filter(New IsNullFilterItem("DirecFacturaXML", False))
        Dim drFacturaVenta, drEnviados As DataRow
        Dim dateFichero As DateTime
        Dim dtEnviados As DataTable = New DataTable("FactElec")
        dtEnviados.Columns.Add("Factura")
        dtEnviados.Columns.Add("FechaCreacion", GetType(Date))
        dtEnviados.Columns.Add("NombreFichero")
        dtEnviados.Columns.Add("FicheroDirec")

        For Each drFacturaVenta In dt.Select()
            drEnviados = dtEnviados.NewRow
            drEnviados("Factura") = drFacturaVenta("NFactura")

            dateFichero = New Date(CType(drFacturaVenta("DirecFacturaXML"), String).Substring((CType(drFacturaVenta("DirecFacturaXML"), String).LastIndexOf("\") + 5), 4), _
                                   CType(drFacturaVenta("DirecFacturaXML"), String).Substring((CType(drFacturaVenta("DirecFacturaXML"), String).LastIndexOf("\") + 3), 2), _
                                   CType(drFacturaVenta("DirecFacturaXML"), String).Substring((CType(drFacturaVenta("DirecFacturaXML"), String).LastIndexOf("\") + 1), 2))
            drEnviados("FechaCreacion") = dateFichero

            drEnviados("NombreFichero") = drFacturaVenta("DirecFacturaXML")

            dtEnviados.Rows.Add(drEnviados)

        Next

        dtEnviados.AcceptChanges()
        Me.GrdEnviadosXML.DataSource = dtEnviados

    End Sub

#End Region


#Region "Gestion Direcciones Mail Ficheros"

    ''' <summary>
    ''' Click logic shared by all six grids. A click on a cell in the AbrirFichero column opens
    ''' NombreFichero. A click on the DirecElec column header edits the address of the current row:
    ''' the dialog is prefilled with it, and only OK with a non-empty, different address renames the
    ''' .direc file and runs Execute again.
    ''' </summary>
    Private Sub AbrirFichero(ByVal GridClick As Janus.Windows.GridEX.GridEX)
        'Miramos si pulsan sobre una celda, o una cabecera
        Select Case GridClick.HitTest
            Case GridArea.Cell, GridArea.TotalRow
                Dim gridColumnClick As GridEXColumn
                ' Determine the region of the GridEX control where the user clicked.
                gridColumnClick = GridClick.ColumnFromPoint()

                If Not gridColumnClick Is Nothing Then
                    Dim strColumna As String
                    strColumna = gridColumnClick.Key
                    ' Hace algo solo sobre la columna "AbrirFichero"
                    If strColumna = "AbrirFichero" Then
                        ' Process.Start hands the NombreFichero value to the shell, which opens it
                        ' with the associated program.
                        Process.Start(GridClick.GetValue("NombreFichero"))
                    End If
                End If

            ' A header click acts on the row that currently has focus.
            Case GridArea.ColumnHeader
                Dim gridColumnClick As GridEXColumn
                ' Determine the region of the GridEX control where the user clicked.
                gridColumnClick = GridClick.ColumnFromPoint()

                If Not gridColumnClick Is Nothing Then
                    Dim strColumna As String
                    strColumna = gridColumnClick.Key
                    ' Hace algo solo sobre la columna "DirecElec"
                    If strColumna = "DirecElec" Then
                        Dim frm As New fmDirecMail
                        Dim strDireccionCorreo As String
                        strDireccionCorreo = Nz(GridClick.GetValue("DirecElec"), String.Empty)
                        frm.DireccionCorreo = strDireccionCorreo

                        If frm.ShowDialog() = DialogResult.OK Then
                            If Length(frm.DireccionCorreo) > 0 Then
                                ' An unchanged address skips both the rename and the reload.
                                If frm.DireccionCorreo <> strDireccionCorreo Then
                                    CambiarDirecCorreo(GridClick, Nz(GridClick.GetValue("FicheroDirec"), String.Empty), strDireccionCorreo, frm.DireccionCorreo)
                                    ' Execute raises QueryExecuting, which rebuilds the grids from
                                    ' the renamed files.
                                    Me.Execute()
                                End If
                            End If
                        End If


                    End If
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Changes the address carried in a .direc file name. With no existing file, it creates an
    ''' empty hidden &lt;invoice&gt;_&lt;address&gt;.direc file in the Pendientes year subfolder of
    ''' the PDF or XML root, chosen by the outer tab. Otherwise it writes a new file whose name has
    ''' the old address replaced, copies the old file's lines into it, hides it and deletes the old
    ''' file. Either way, the grid row gets the new path and address.
    ''' </summary>
    Private Sub CambiarDirecCorreo(ByVal GridClick As Janus.Windows.GridEX.GridEX, _
                                        ByVal StrFicheroDirec As String, _
                                        ByVal StrCorreoAntiguo As String, _
                                        ByVal StrCorreoNuevo As String)

        Dim StrDirec As String
        Dim StrNombreNuevo As String
        Dim strLinea As String
        Dim OutFile As StreamWriter
        Dim InFile As StreamReader

        If Length(StrFicheroDirec) = 0 Then
            ' The outer tab decides the root: the PDF tab uses the PDF folder, and any other tab
            ' uses the XML folder.
            StrDirec = IIf(Me.TbcTipoFichero.SelectedTab.Key = "TbFichPDF", mDireccionPendientesPdf, mDireccionPendientesXml)
            ' The year subfolder keeps the file one level below Pendientes, which is the only
            ' depth LoadFicherosDirec searches.
            StrDirec = StrDirec & "Pendientes\" & CType(GridClick.GetValue("FechaCreacion"), Date).Year & "\" & GridClick.GetValue("Factura") & "_" & StrCorreoNuevo & ".direc"
            ' File.Create returns an open stream; closing it at once releases the handle before
            ' SetAttributes runs.
            File.Create(StrDirec).Close()
            System.IO.File.SetAttributes(StrDirec, FileAttributes.Hidden)
            GridClick.SetValue("FicheroDirec", StrDirec)
            GridClick.SetValue("DirecElec", StrCorreoNuevo)
        Else
            ' Replaces every occurrence of the old address in the full path (start 1, count -1),
            ' ignoring case: <year>\A15_OLD.direc with the new address NEW becomes
            ' <year>\A15_NEW.direc.
            StrNombreNuevo = Replace(StrFicheroDirec, StrCorreoAntiguo, StrCorreoNuevo, 1, -1, CompareMethod.Text)
            OutFile = New StreamWriter(StrNombreNuevo)
            InFile = New StreamReader(StrFicheroDirec)
            strLinea = InFile.ReadLine
            ' The loop runs while the line read has a positive Length, so a blank line ends the
            ' copy and any lines after it are not carried over.
            While Length(strLinea) > 0
                OutFile.WriteLine(strLinea)
                strLinea = InFile.ReadLine
            End While
            ' Both streams are closed before the old file is deleted, since an open reader would
            ' keep it locked.
            OutFile.Close()
            InFile.Close()
            System.IO.File.SetAttributes(StrNombreNuevo, FileAttributes.Hidden)
            System.IO.File.Delete(StrFicheroDirec)
            GridClick.SetValue("FicheroDirec", StrNombreNuevo)
            GridClick.SetValue("DirecElec", StrCorreoNuevo)
        End If
        ' Clears the grid's checks, so a later action does not act on rows that were selected
        ' before the rename.
        GridClick.UnCheckAllRecords()

    End Sub

    ''' <summary>
    ''' Order matters here: folder paths and cached settings must be in place before Execute,
    ''' because the loaders run from QueryExecuting and read them.
    ''' </summary>
    Private Sub CIFactElec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        LoadPathFicherosPendientes()

        LoadFormActions()

        LoadGridActions()

        LoadDatos()

        Me.ClearFilter.Visible = Janus.Windows.UI.InheritableBoolean.False

        Me.Export.Visible = Janus.Windows.UI.InheritableBoolean.False


        ' The first Execute raises QueryExecuting, which fills the grids of the selected outer
        ' tab.
        Execute()
    End Sub

    ''' <summary>
    ''' One handler serves all six grids, and sender is passed on as the clicked GridEX.
    ''' </summary>
    Private Sub GrdPendientes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdPendientesPDF.Click, GrdPendientesXML.Click, GrdSinFirmarPDF.Click, GrdSinFirmarXML.Click, GrdEnviadosPDF.Click, GrdEnviadosXML.Click

        AbrirFichero(sender)


    End Sub


#End Region


    ''' <summary>
    ''' Shows the send and check commands of the selected format, hides the other pair, and then
    ''' forwards to TbcFicherosPDF_Click with that format's inner tab as sender, so the enabled
    ''' state and the primary grid follow the inner tab.
    ''' </summary>
    Private Sub TbcTipoFichero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbcTipoFichero.Click
        Select Case Me.TbcTipoFichero.SelectedTab.Key
            Case "TbFichPDF"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasPDF).Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasPDF).Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasXML).Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasXML).Visible = Janus.Windows.UI.InheritableBoolean.False
                TbcFicherosPDF_Click(Me.TbcFicherosPDF, e)
            Case "TbFichXML"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasPDF).Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasPDF).Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasXML).Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasXML).Visible = Janus.Windows.UI.InheritableBoolean.True
                ' TbcFicherosPDF_Click also handles TbcFicherosXML and switches on the sender's
                ' selected tab key, so passing the XML tab reaches the XML cases.
                TbcFicherosPDF_Click(Me.TbcFicherosXML, e)
        End Select

    End Sub

    ''' <summary>
    ''' Enables sending only on a pending tab and checking and signing only on an unsigned tab, then
    ''' makes that tab's grid the primary object. Only the Enabled state is set here; visibility is
    ''' left to TbcTipoFichero_Click.
    ''' </summary>
    Private Sub TbcFicherosPDF_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbcFicherosPDF.Click, TbcFicherosXML.Click
        Select Case CType(sender, Cyrinex.Expertis.Engine.UI.Tab).SelectedTab.Key
            Case "TabPendientesPDF"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasPDF).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasPDF).Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(Me.GrdPendientesPDF, True)
            Case "TabSinFirmarPDF"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasPDF).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Toolbar.Commands("ExecuteActions").Commands(AccionComprobarFacturasPDF).Enabled = Janus.Windows.UI.InheritableBoolean.True
                SetCIPrimaryObject(Me.GrdSinFirmarPDF, True)
            Case "TabEnviadosPDF"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasPDF).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasPDF).Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(Me.GrdEnviadosPDF, True)

            Case "TabPendientesXML"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasXML).Enabled = Janus.Windows.UI.InheritableBoolean.True
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasXML).Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(Me.GrdPendientesXML, True)
            Case "TabSinFirmarXML"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasXML).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasXML).Enabled = Janus.Windows.UI.InheritableBoolean.True
                SetCIPrimaryObject(Me.GrdSinFirmarXML, True)
            Case "TabEnviadosXML"
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionEnviarFacturasXML).Enabled = Janus.Windows.UI.InheritableBoolean.False
                Me.Toolbar.Commands(ExecuteActions.Key).Commands(AccionComprobarFacturasXML).Enabled = Janus.Windows.UI.InheritableBoolean.False
                SetCIPrimaryObject(Me.GrdEnviadosXML, True)
        End Select
    End Sub

    ''' <summary>
    ''' Each Execute rebuilds all three grids of the selected format only; the grids of the other
    ''' format keep their last contents until Execute runs with that tab selected.
    ''' SetCIPrimaryObject gets False here, whereas the tab clicks pass True.
    ''' </summary>
    Private Sub CIFactElect_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Select Case Me.TbcTipoFichero.SelectedTab.Key
            Case "TbFichPDF"
                LoadDatosFicherosSinFirmarPDF()
                LoadDatosFicherosFirmadosPDF()
                LoadDatosFicherosEnviadosPDF()
                'Establecemos la primary data de la grid, para que se recargen los detalles cuando cambie la cabecera
                Select Case Me.TbcFicherosPDF.SelectedTab.Key
                    Case "TabSinFirmarPDF"
                        SetCIPrimaryObject(Me.GrdSinFirmarPDF, False)
                    Case "TabPendientesPDF"
                        SetCIPrimaryObject(Me.GrdPendientesPDF, False)
                    Case "TabEnviadosPDF"
                        SetCIPrimaryObject(Me.GrdEnviadosPDF, False)
                End Select

            Case "TbFichXML"
                LoadDatosFicherosSinFirmarXML()
                LoadDatosFicherosFirmadosXML()
                LoadDatosFicherosEnviadosXML()
                'Establecemos la primary data de la grid, para que se recargen los detalles cuando cambie la cabecera
                Select Case Me.TbcFicherosXML.SelectedTab.Key
                    Case "TabSinFirmarXML"
                        SetCIPrimaryObject(Me.GrdSinFirmarXML, False)
                    Case "TabPendientesXML"
                        SetCIPrimaryObject(Me.GrdPendientesXML, False)
                    Case "TabEnviadosXML"
                        SetCIPrimaryObject(Me.GrdEnviadosXML, False)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Sets RecordsState to DirtyChild whenever it changes to any other value, and leaves it alone
    ''' when it is already DirtyChild.
    ''' </summary>
    Private Sub CIFactElect_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.DirtyChild Then
            Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DirtyChild
        End If
    End Sub
End Class
