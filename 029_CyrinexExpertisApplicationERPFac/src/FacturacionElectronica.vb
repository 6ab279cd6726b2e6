' Reports the outcome of document-generation and signing runs on screen, and drives an
' electronic-invoice pipeline: a report is exported to PDF under Pendientes\<year>\ of the
' configured folder, signed with a certificate from the current user's store, registered in the
' document manager, mailed, then moved to Enviados\<year>\. File names carry state between steps:
' <ddMMyyyy>_<invoice>.pdf is unsigned, _S.pdf marks the signed copy, and a hidden
' <invoice>_<mail>.direc file holds the recipient until the move step reads and deletes it. Export
' and signing are skipped when their output file already exists. XML invoices are signed
' separately with XAdES and renamed to _S.xsig.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading

Imports System.Xml

''' <summary>
''' Only the TratarLog family (TratarLog, CrearLogDataSource, TratarElementoCreados, TratarErrores,
''' AbrirTipoDocumento) needs an instance; every other member is Shared, and the class has no
''' fields, so results travel between methods only through LogProcess objects, DataTables and files
''' on disk.
''' </summary>
Public Class FacturacionElectronica

#Region "Tratar Logs Generación del Documento"

#Region "Tratar Logs Firmar"
    ''' <summary>
    ''' Builds one grid row per signed file and one per failure and shows them in a modal
    ''' LogProcesos dialog. It uses CommonMembers.CrearLogDataSource because a Shared method cannot
    ''' call this class's instance CrearLogDataSource; the rows fill the same three column names.
    ''' Either array may be Nothing and is then skipped, so a log with only successes or only errors
    ''' still displays.
    ''' </summary>
    Public Shared Sub TratarFirmasLog(ByVal LogPrc As Business.General.LogProcess)
        Dim dt As DataTable = CommonMembers.CrearLogDataSource

        If Not LogPrc.CreatedElements Is Nothing Then
            For Each Elem As CreateElement In LogPrc.CreatedElements
                Dim LogRow As DataRow = dt.NewRow
                LogRow("ElementsCreated") = "Fichero Firmado Correctamente: " & Elem.NElement
                dt.Rows.Add(LogRow)
            Next
        End If

        If Not LogPrc.Errors Is Nothing Then
            Dim LogRow As DataRow

            For Each Elem As ClassErrors In LogPrc.Errors
                LogRow = dt.NewRow
                ' For a failure the element name appears twice, inside the ElementsCreated text
                ' and alone in LocationError, with the raw error text in Message.
                LogRow("ElementsCreated") = "Fallo de Firma de fichero: " & Elem.Elements
                LogRow("LocationError") = Elem.Elements
                LogRow("Message") = Elem.MessageError
                dt.Rows.Add(LogRow)
            Next
        End If

        Dim LogPro As New LogProcesos
        LogPro.DataSource = dt
        LogPro.ShowDialog()
    End Sub

#End Region

#Region "Crear Datos Log"

    ''' <summary>
    ''' Turns a LogProcess into user feedback. TratarElementoCreados and TratarErrores share
    ''' LogMessage, IntFirstID and Params through ByRef arguments and write into the same dtLogData:
    ''' the first writes the success text with a {0} placeholder and puts the joined element names
    ''' into Params, the second adds error text. Then either the grid is shown, or the text becomes
    ''' a message box whose {0} GenerateMessage fills from Params, or, with AbrirMnto and a created
    ''' element, a Yes/No question offering to open the first document.
    ''' </summary>
    Public Sub TratarLog(ByVal log As LogProcess, ByVal TipoDocumento As enumTipoDocumentoCreado, _
                         Optional ByVal MostrarPantallaLog As Boolean = False, Optional ByVal AbrirMnto As Boolean = False, _
                         Optional ByVal StockLog() As Business.Negocio.StockUpdateData = Nothing)

        ' A Nothing log only raises a message here; execution continues into the helpers, which
        ' each return at once when the log is Nothing.
        If log Is Nothing Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("Ha ocurrido un error al realizar el proceso. No se ha creado el log.")
        End If

        ' New Object(-1) {} is a zero-length array whose UBound is -1, so the helper's ReDim
        ' Preserve params(UBound + 1) creates params(0), the value GenerateMessage substitutes for
        ' {0}.
        Dim Params() As Object = New Object(-1) {}
        Dim IntFirstID As Integer
        Dim LogMessage As String = String.Empty

        Dim dtLogData As DataTable = CrearLogDataSource()
        ' Success handling must run before TratarErrores: it assigns LogMessage outright, while
        ' TratarErrores appends to it, so in the other order the error text would be overwritten.
        ' Example: one order P1 plus one error gives 'Se ha generado el Pedido {0}.', a newline,
        ' then the error lines.
        TratarElementoCreados(TipoDocumento, log, IntFirstID, LogMessage, MostrarPantallaLog, dtLogData, Params)
        TratarErrores(TipoDocumento, log, LogMessage, MostrarPantallaLog, dtLogData)
        If MostrarPantallaLog Then
            Dim LogPro As New LogProcesos
            LogPro.DataSource = dtLogData
            LogPro.ShowDialog()
            ' The grid already shows everything, so the text is cleared; a following
            ' AbrirTipoDocumento then asks only its question, and the information message box
            ' below is skipped.
            LogMessage = String.Empty
        End If

        ' Stock updates, when any were passed, get their own dialog after the main log has been
        ' closed.
        If Not StockLog Is Nothing AndAlso StockLog.Length > 0 Then
            Dim LogPro As New DetalleActualizacionStock
            LogPro.DataSource = StockLog
            LogPro.ShowDialog()
        End If

        ' IntFirstID stays 0 when nothing was created, so the open prompt needs at least one
        ' created element with a non-zero ID; otherwise any remaining text is shown as a plain
        ' information message.
        If AbrirMnto AndAlso IntFirstID > 0 Then
            AbrirTipoDocumento(TipoDocumento, IntFirstID, LogMessage, Params)
        ElseIf Len(LogMessage) > 0 Then
            ExpertisApp.GenerateMessage(LogMessage, MessageBoxButtons.OK, MessageBoxIcon.Information, Params)
        End If
    End Sub

    ''' <summary>
    ''' Overload for the Albaran log: accepts only AlbaranCompra or AlbaranVenta, then forwards the
    ''' embedded CreateData log together with its StockUpdateData, so the stock dialog follows the
    ''' main log.
    ''' </summary>
    Public Sub TratarLog(ByVal log As Business.Negocio.AlbaranLogProcess, ByVal TipoDocumento As enumTipoDocumentoCreado, _
                         Optional ByVal MostrarPantallaLog As Boolean = False, Optional ByVal AbrirMnto As Boolean = False)
        If log Is Nothing Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("Ha ocurrido un error al realizar el proceso. No se ha creado el log.")
            Exit Sub
        End If

        If TipoDocumento <> enumTipoDocumentoCreado.AlbaranCompra And _
            TipoDocumento <> enumTipoDocumentoCreado.AlbaranVenta Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Tipo de Documento debe ser Albaran Compra o Albaran Venta.")
            Exit Sub
        End If

        TratarLog(log.CreateData, TipoDocumento, MostrarPantallaLog, AbrirMnto, _
                            log.StockUpdateData)
    End Sub

    ''' <summary>
    ''' These three columns are the names every row writer in this class fills; renaming one breaks
    ''' those writers at run time, because indexing a DataRow by an unknown column name throws.
    ''' </summary>
    Private Function CrearLogDataSource() As DataTable
        Dim dtData As New DataTable
        dtData.Columns.Add("ElementsCreated", GetType(String))
        dtData.Columns.Add("LocationError", GetType(String))
        dtData.Columns.Add("Message", GetType(String))
        Return dtData
    End Function

    ''' <summary>
    ''' Collects the element names, remembers the first element's ID in FirstID, chooses singular or
    ''' plural wording, and either returns the text in strMessage or writes one grid row. Example:
    ''' elements P1 (ID 10) and P2 (ID 11) of type PedidoVenta give FirstID 10, strMessage 'Se han
    ''' generado los Pedidos {0}.' and params(0) 'P1,P2'.
    ''' </summary>
    Private Sub TratarElementoCreados(ByVal TipoDocumento As enumTipoDocumentoCreado, ByVal log As LogProcess, _
                                      ByRef FirstID As Integer, ByRef strMessage As String, _
                                      ByVal MostrarPantallaLog As Boolean, _
                                      ByVal dtLog As DataTable, ByRef params() As Object)

        ' With no log or no created elements nothing is touched: FirstID stays 0 and params stays
        ' empty, which is what keeps TratarLog from offering to open a document.
        If log Is Nothing OrElse log.CreatedElements.Length < 1 Then Exit Sub

        Dim NElements() As String = New String() {}
        For Each Elem As CreateElement In log.CreatedElements
            ' Starting from an empty array (UBound -1), each pass grows it by one and writes the
            ' new last slot, keeping the element order for the comma-joined list.
            ReDim Preserve NElements(UBound(NElements) + 1)
            NElements(UBound(NElements)) = Elem.NElement
            ' FirstID is ByRef and starts at 0 in TratarLog, so only the first element sets it; an
            ' element whose IDElement is 0 leaves it open for the next one.
            If FirstID = 0 Then
                FirstID = Elem.IDElement
            End If
        Next

        Dim Cabecera As String = String.Empty
        Dim Plural As String = String.Empty
        ' Types not listed leave Cabecera and Plural empty, giving text such as 'Se ha generado
        ' {0}.' with no noun.
        Select Case TipoDocumento
            Case enumTipoDocumentoCreado.PedidoCompra, enumTipoDocumentoCreado.PedidoVenta
                Cabecera = "el Pedido"
                Plural = "los Pedidos"
            Case enumTipoDocumentoCreado.AlbaranCompra, enumTipoDocumentoCreado.AlbaranVenta
                Cabecera = "el Albarán"
                Plural = "los Albaranes"
            Case enumTipoDocumentoCreado.FacturaCompra, enumTipoDocumentoCreado.FacturaVenta
                Cabecera = "la Factura"
                Plural = "las Facturas"
            Case enumTipoDocumentoCreado.OrdenFabricacion
                Cabecera = "la Orden de Fabricación"
                Plural = "las Ordenes de Fabricación"
        End Select

        ' The message-box form ends with a period; the grid form uses a colon, because the grid
        ' row hands the names to Traslate together with the text right away, while the message box
        ' fills {0} later from params.
        If Not MostrarPantallaLog Then
            If log.CreatedElements.Length = 1 Then
                strMessage = "Se ha generado " & Cabecera & " {0}."
            Else
                strMessage = "Se han generado " & Plural & " {0}."
            End If
        Else
            If log.CreatedElements.Length = 1 Then
                strMessage = "Se ha generado " & Cabecera & ": {0}"
            Else
                strMessage = "Se han generado " & Plural & ": {0}"
            End If

            If NElements.Length > 0 Then
                ' Without a table the method returns here, before params receives the joined
                ' names.
                If dtLog Is Nothing Then Exit Sub

                Dim LogRow As DataRow = dtLog.NewRow
                LogRow("ElementsCreated") = ExpertisApp.Traslate(strMessage, Join(NElements, ","))
                dtLog.Rows.Add(LogRow)
            End If
        End If

        ' Grows params by one and stores the comma-joined names; with the empty starting array
        ' from TratarLog this becomes params(0), matched to {0}.
        ReDim Preserve params(UBound(params) + 1)
        params(UBound(params)) = Join(NElements, ",")
    End Sub

    ''' <summary>
    ''' In message mode only the first error is reported, preceded by a line naming the element when
    ''' it has one; in grid mode every error gets a row. strMessage is ByRef and already holds any
    ''' success text from TratarElementoCreados.
    ''' </summary>
    Private Sub TratarErrores(ByVal TipoDocumento As enumTipoDocumentoCreado, ByVal log As LogProcess, _
                              ByRef strMessage As String, ByVal MostrarPantallaLog As Boolean, ByVal dtLog As DataTable)

        If log Is Nothing OrElse log.Errors.Length < 1 Then Exit Sub

        Dim Cabecera As String = String.Empty
        Select Case TipoDocumento
            Case enumTipoDocumentoCreado.PedidoCompra, enumTipoDocumentoCreado.PedidoVenta
                Cabecera = "Pedido"
            Case enumTipoDocumentoCreado.AlbaranCompra, enumTipoDocumentoCreado.AlbaranVenta
                Cabecera = "Albarán"
            Case enumTipoDocumentoCreado.FacturaCompra, enumTipoDocumentoCreado.FacturaVenta
                Cabecera = "Factura"
            Case enumTipoDocumentoCreado.OrdenFabricacion
                Cabecera = "Orden Fabricación"
        End Select

        If Not MostrarPantallaLog Then
            ' Keeps the error on its own line below any success text.
            If Length(strMessage) > 0 Then strMessage &= ControlChars.NewLine
            If Length(log.Errors(0).Elements) > 0 Then
                strMessage &= "No se ha podido generar el " & Cabecera & " del " & log.Errors(0).Elements & "." & ControlChars.NewLine
            End If

            ' The whole accumulated text, success part included, goes through Traslate as one
            ' string, followed by a fixed heading line and the first error's message.
            strMessage = ExpertisApp.Traslate(strMessage & "Se produjo el siguiente error: " & ControlChars.NewLine & log.Errors(0).MessageError)
        Else
            If dtLog Is Nothing Then Exit Sub

            Dim LogRow As DataRow

            For Each Elem As ClassErrors In log.Errors
                LogRow = dtLog.NewRow
                ' Grid rows carry a fixed heading, the failing element in LocationError and the
                ' translated error text in Message.
                LogRow("ElementsCreated") = ExpertisApp.Traslate("Ha ocurrido un error en el proceso.")
                LogRow("LocationError") = Elem.Elements
                LogRow("Message") = ExpertisApp.Traslate(Elem.MessageError)
                dtLog.Rows.Add(LogRow)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends a Yes/No question to the existing text and maps the document type to a form alias
    ''' and key field; Yes opens that form filtered to the given ID. param is passed on so a {0}
    ''' left in strMessage is still filled. strMessage is ByVal, so the caller's text is not
    ''' changed.
    ''' </summary>
    Private Sub AbrirTipoDocumento(ByVal TipoDocumento As enumTipoDocumentoCreado, ByVal ID As Integer, _
                                   ByVal strMessage As String, ByVal param() As Object)

        Dim DialogResult As DialogResult

        ' Puts the question on its own line below the summary; with empty text the question stands
        ' alone.
        If Len(strMessage) > 0 Then strMessage &= ControlChars.NewLine

        Dim strAlias As String = String.Empty
        Dim strIDDocumento As String = String.Empty

        Select Case TipoDocumento
            Case enumTipoDocumentoCreado.PedidoCompra
                strMessage &= "¿Desea abrir el primer Pedido generado?."
                strAlias = "MPEDC"
                strIDDocumento = "IDPedido"

            Case enumTipoDocumentoCreado.PedidoVenta
                strMessage &= "¿Desea abrir el primer Pedido generado?."
                strAlias = "MPED"
                strIDDocumento = "IDPedido"

            Case enumTipoDocumentoCreado.AlbaranCompra
                strMessage &= "¿Desea abrir el primer Albarán generado?."
                strAlias = "MALBC"
                strIDDocumento = "IDAlbaran"

            Case enumTipoDocumentoCreado.AlbaranVenta
                strMessage &= "¿Desea abrir el primer Albarán generado?."
                strAlias = "MALB"
                strIDDocumento = "IDAlbaran"

            Case enumTipoDocumentoCreado.FacturaCompra
                strMessage &= "¿Desea abrir la primera Factura generada?."
                strAlias = "MFACC"
                strIDDocumento = "IDFactura"

            Case enumTipoDocumentoCreado.FacturaVenta
                strMessage &= "¿Desea abrir la primera Factura generada?."
                strAlias = "MFACTV"
                strIDDocumento = "IDFactura"

            Case enumTipoDocumentoCreado.OrdenFabricacion
                strMessage &= "¿Desea abrir la primera orden de fabricación generada?."
                strAlias = "MORDFABR"
                strIDDocumento = "IDOrden"
        End Select

        DialogResult = ExpertisApp.GenerateMessage(ExpertisApp.Traslate(strMessage), MessageBoxButtons.YesNo, MessageBoxIcon.Question, param)
        ' The local variable named DialogResult hides the type inside this method, so the enum
        ' member has to be written as Windows.Forms.DialogResult.Yes.
        If DialogResult = Windows.Forms.DialogResult.Yes Then
            ExpertisApp.OpenForm(strAlias, New NumberFilterItem(strIDDocumento, FilterOperator.Equal, ID))
        End If
    End Sub
#End Region

#End Region

#Region "Tratar Logs Generar PDF"

    ''' <summary>
    ''' Lists each generated PDF and each failure in the LogProcesos dialog. Both arrays are
    ''' enumerated without the Nothing checks TratarFirmasLog makes, so a log passed here needs both
    ''' arrays set.
    ''' </summary>
    Public Shared Sub TratarGenerarFacturasElecLog(ByVal LogPrc As Business.General.LogProcess)
        Dim dt As DataTable = CommonMembers.CrearLogDataSource

        For Each Elem As CreateElement In LogPrc.CreatedElements
            Dim LogRow As DataRow = dt.NewRow
            LogRow("ElementsCreated") = "Fichero Pdf de factura: " & Elem.NElement & ", creado correctamente."
            dt.Rows.Add(LogRow)
        Next

        For Each Elem As ClassErrors In LogPrc.Errors
            Dim LogRow As DataRow
            LogRow = dt.NewRow
            LogRow("ElementsCreated") = "Fallo en el proceso de generación del fichero pdf de la factura: " & Elem.Elements
            LogRow("LocationError") = Elem.Elements
            LogRow("Message") = Elem.MessageError
            dt.Rows.Add(LogRow)
        Next

        Dim LogPro As New LogProcesos
        LogPro.DataSource = dt
        LogPro.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same layout as TratarGenerarFacturasElecLog, with wording for customer XML invoice files.
    ''' </summary>
    Public Shared Sub TratarGenerarClientesFacturaElecLog(ByVal LogPrc As Business.General.LogProcess)
        Dim dt As DataTable = CommonMembers.CrearLogDataSource

        For Each Elem As CreateElement In LogPrc.CreatedElements
            Dim LogRow As DataRow = dt.NewRow
            LogRow("ElementsCreated") = "Fichero XML de Factura/s Cliente: " & Elem.NElement & ", creado correctamente."
            dt.Rows.Add(LogRow)
        Next

        For Each Elem As ClassErrors In LogPrc.Errors
            Dim LogRow As DataRow
            LogRow = dt.NewRow
            LogRow("ElementsCreated") = "Fallo en el proceso de generación del fichero xml de factura/s de Cliente: " & Elem.Elements
            LogRow("LocationError") = Elem.Elements
            LogRow("Message") = Elem.MessageError
            dt.Rows.Add(LogRow)
        Next

        Dim LogPro As New LogProcesos
        LogPro.DataSource = dt
        LogPro.ShowDialog()

    End Sub

    ''' <summary>
    ''' Processes the invoice in the first row of DtDatos in stages chosen by IntOpcionGen: 0 only
    ''' exports the PDF, 1 also signs it, 2 also mails it; below 0 nothing is done and an error is
    ''' logged. Signing goes through FirmarPDF, which picks the certificate itself. When the mail is
    ''' sent the method ends with the mail log; every other path ends with the PDF log. The string
    ''' parameters name the DtDatos columns holding the key, mail, invoice number and e-invoice
    ''' flag.
    ''' </summary>
    Public Shared Sub GenerarFirmarEnviarFacturaPDF(ByVal DtDatos As DataTable, ByVal StrCampoPrimaryKey As String, ByVal StrCampoMail As String, _
                                                    ByVal StrCampoFactura As String, ByVal StrCampoFacturaElec As String, _
                                                    ByVal IntOpcionGen As Integer, _
                                                    ByVal AliasInforme As String)

        Dim LogPrc As New LogProcess()
        Dim ObjRow As DataRow
        Dim StrFecha As String
        Dim StrFormato As String
        Dim IntCont As Integer
        Dim IntCont1 As Integer
        Dim SigData As New SignatureInfo()

        IntCont = 0
        IntCont1 = 0
        ' Only the first row is used; DtDatos needs at least one row and the FechaFactura column,
        ' which dates the file names and picks the year folder.
        ObjRow = DtDatos.Rows(0)

        StrFormato = "ddMMyyyy"
        ' ddMMyyyy gives an eight-digit prefix, two digits of day, two of month and four of year,
        ' that starts every file name for this invoice.
        StrFecha = Format(ObjRow("FechaFactura"), StrFormato)

        'RUTA WEB
        Dim DirEnvios As New Parametro
        Dim RutaWeb As String = DirEnvios.DirectorioFactElec()

        ' Makes sure the base folder ends in a backslash before Pendientes\<year>\ is appended;
        ' the year comes from FechaFactura.
        If Right(RutaWeb, 1) <> "\" Then RutaWeb = RutaWeb & "\"
        Dim RutaFicherosPend As String = RutaWeb & "Pendientes\" & CDate(ObjRow("FechaFactura")).Year & "\"
        Dim RutaFicherosEnv As String = RutaWeb & "Enviados\" & CDate(ObjRow("FechaFactura")).Year & "\"

        ' The pending year folder is created on demand so the report export and the marker file
        ' have a place to go.
        If Not Directory.Exists(RutaFicherosPend) Then
            Directory.CreateDirectory(RutaFicherosPend)
        End If

        If CBool(ObjRow(StrCampoFacturaElec)) Then
            If IntOpcionGen >= 0 Then
                Try
                    ' Slashes and backslashes in the invoice number would split the path, so both
                    ' become spaces: invoice A/12 is written as A 12, giving files <ddMMyyyy>_A
                    ' 12.pdf and <ddMMyyyy>_A 12_S.pdf.
                    Dim StrNomFact As String = Replace(Replace(CStr(ObjRow(StrCampoFactura)), "/", Space(1), Compare:=CompareMethod.Text), "\", Space(1), Compare:=CompareMethod.Text)

                    ' Generation runs only when neither the unsigned nor the signed PDF exists; a
                    ' repeated run goes straight to the signing stage.
                    If Not File.Exists(RutaFicherosPend & StrFecha & "_" & StrNomFact & ".pdf") Then

                        ' Generar fichero PDF de la factura
                        Dim Rpt As Expertis.Engine.UI.Report
                        Dim RTbl As ReportAuxiliarTable
                        Dim Fl As Expertis.Engine.Filter
                        Dim fcOut As FileStream

                        If Not File.Exists(RutaFicherosPend & StrFecha & "_" & StrNomFact & "_S.pdf") Then

                            Rpt = New Report(AliasInforme)

                            ' A ReportExpertis report is fed the table directly, linked on
                            ' IDFactura; any other report type is narrowed with a filter on the
                            ' invoice key.
                            If Rpt.ReportType = ReportType.ReportExpertis Then
                                RTbl = New ReportAuxiliarTable("FacturaVentaCabecera")
                                RTbl.Settings.CopiesDefaultvalue = 1
                                RTbl.Settings.LinkField = "IDFactura"

                                RTbl.DataSource = DtDatos
                                Rpt.DataSource = RTbl
                            Else
                                Fl = New Filter
                                Fl.Add("IDFactura", FilterOperator.Equal, ObjRow(StrCampoPrimaryKey))
                                Rpt.Filter.Add(Fl)
                            End If

                            Rpt.ExportOptions.ExportType = Expertis.Engine.UI.ReportExportDestinationType.DiskFile
                            Rpt.ExportOptions.FormatType = Expertis.Engine.UI.ReportExportFormatType.pdf
                            ' The name has no extension; the signing stage below expects the
                            ' export to appear as this base name plus .pdf.
                            Rpt.ExportOptions.ExportToDiskFile.DiskFileName = RutaFicherosPend & StrFecha & "_" & StrNomFact

                            If Not File.Exists(Rpt.ExportOptions.ExportToDiskFile.DiskFileName & "_S.pdf") Then
                                ExpertisApp.OpenReport(Rpt)
                            End If

                            ' When the customer has a mail address, an empty hidden file named
                            ' <invoice>_<mail>.direc is left in the pending folder.
                            ' TareasPendientesEnvioCorreoPDF later finds it by invoice prefix,
                            ' reads the address back from the name and deletes it. It is created
                            ' only once per invoice and address.
                            If Length(ObjRow(StrCampoMail)) > 0 Then
                                If Not File.Exists(RutaFicherosPend & "\" & StrNomFact & "_" & ObjRow(StrCampoMail) & ".direc") Then
                                    fcOut = New System.IO.FileStream(RutaFicherosPend & "\" & StrNomFact & "_" & ObjRow(StrCampoMail) & ".direc", FileMode.Create)
                                    System.IO.File.SetAttributes(RutaFicherosPend & "\" & StrNomFact & "_" & ObjRow(StrCampoMail) & ".direc", IO.FileAttributes.Hidden)
                                    fcOut.Close()
                                End If
                            End If
                        End If
                    End If

                    ' Signing stage: an existing _S.pdf is reused as is; otherwise the unsigned
                    ' file is signed into _S.pdf and, on success, deleted, so only the signed copy
                    ' remains.
                    If IntOpcionGen >= 1 Then
                        Dim StrFicheroFirmar As String = RutaFicherosPend & StrFecha & "_" & StrNomFact & ".pdf"

                        If Not File.Exists(RutaFicherosPend & StrFecha & "_" & StrNomFact & "_S.pdf") Then
                            SigData.FicheroFirmarOrigen = RutaFicherosPend & StrFecha & "_" & StrNomFact & ".pdf"
                            SigData.FicheroFirmarDestino = RutaFicherosPend & StrFecha & "_" & StrNomFact & "_S.pdf"

                            'Firmamos el fichero PDF
                            Dim FIrmar As String = FirmarPDF(SigData)
                            ' A non-empty result is FirmarPDF's error text. The error is logged,
                            ' IntOpcionGen drops to 1 and IntCont becomes non-zero, which skips
                            ' the document-manager and mail steps below.
                            If Length(FIrmar) > 0 Then
                                ReDim Preserve LogPrc.Errors(IntCont)
                                LogPrc.Errors(IntCont) = New ClassErrors
                                LogPrc.Errors(IntCont).Elements = StrNomFact
                                LogPrc.Errors(IntCont).MessageError = "El fichero de la factura: " & StrNomFact & ".Error: " & FIrmar
                                IntCont = IntCont + 1
                                IntOpcionGen = 1
                            Else
                                ' Borramos el fichero original de la carpeta
                                File.Delete(SigData.FicheroFirmarOrigen)

                                StrFicheroFirmar = SigData.FicheroFirmarDestino
                            End If
                        Else
                            StrFicheroFirmar = RutaFicherosPend & StrFecha & "_" & StrNomFact & "_S.pdf"
                        End If

                        'Guardar el pdf en el gestor de docs si se ha firmado una factura correctamente.
                        If IntCont = 0 Then
                            ' Registers the signed file, new or reused, against the invoice; the
                            ' Boolean result is not checked here, so a registration failure does
                            ' not stop the run.
                            AltaGDFactura(CInt(ObjRow(StrCampoPrimaryKey)), "Factura Electrónica: " & StrNomFact, StrFicheroFirmar)

                            If IntOpcionGen = 2 Then
                                ' Enviar la factura por mail
                                Dim dtDatosEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Negocio.DatosEmpresa.FilterSinLogos, Nothing)
                                Dim Info As New MailOptionsInfo
                                Dim Cnf As New Business.General.Correos.DataCorreos("FacturaVentaCabecera", ExpertisApp.Token.UserID)
                                Info.SmtpServerConfig = ExpertisApp.ExecuteTask(Of Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Business.General.Correos.LoadSmtpServerInfo, Cnf)

                                Dim Frm As New frmSendMail

                                If Length(Info.SmtpServerConfig.Asunto) > 0 Then
                                    Frm.Asunto = Info.SmtpServerConfig.Asunto
                                Else
                                    Frm.Asunto = "Factura: " & StrNomFact & " / " & ObjRow("RazonSocial") & " / Emitida por: " & dtDatosEmpresa.Rows(0).Item("DescEmpresa")
                                End If

                                If Length(Info.SmtpServerConfig.Cuerpo) > 0 Then
                                    ' FicheroMensaje carries the configured body; Mensaje is
                                    ' filled only when no body is configured.
                                    Frm.FicheroMensaje = Info.SmtpServerConfig.Cuerpo
                                Else
                                    Dim strDatos As String = "Estimado Cliente," & vbNewLine
                                    strDatos &= "Adjunto a este correo encontrará un nuevo documento de factura enviado por parte de " & dtDatosEmpresa.Rows(0).Item("DescEmpresa") & vbNewLine & vbNewLine & vbNewLine
                                    strDatos &= "Saludos Cordiales." & vbNewLine
                                    strDatos &= dtDatosEmpresa.Rows(0).Item("DescEmpresa") & vbNewLine & vbNewLine
                                    strDatos &= dtDatosEmpresa.Rows(0).Item("Direccion") & vbNewLine
                                    strDatos &= dtDatosEmpresa.Rows(0).Item("CodPostal") & " " & dtDatosEmpresa.Rows(0).Item("Poblacion") & " (" & dtDatosEmpresa.Rows(0).Item("Provincia") & ")" & vbNewLine
                                    strDatos &= "Teléfono: " & dtDatosEmpresa.Rows(0).Item("Telefono") & vbNewLine
                                    strDatos &= "Fax: " & dtDatosEmpresa.Rows(0).Item("Fax") & vbNewLine
                                    strDatos &= "Mail: " & dtDatosEmpresa.Rows(0).Item("EMail")
                                    Frm.Mensaje = strDatos
                                End If
                                ' Unlike the batch method, the recipient is shown and editable,
                                ' starting from the invoice's mail column.
                                Frm.VerAdjunto = False
                                Frm.VerFichero = True
                                Frm.VerPara = True
                                Frm.Para = CStr(ObjRow(StrCampoMail))
                                Frm.EditarPara = True

                                ' Both the mail form and the credentials form must be accepted to
                                ' send; cancelling either falls through to logging the invoice as
                                ' created and showing the PDF log.
                                If Frm.ShowDialog = DialogResult.OK Then
                                    Dim FrmPass As New FrmPassword
                                    FrmPass.DatosInfo = Info.SmtpServerConfig
                                    FrmPass.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"

                                    If FrmPass.ShowDialog = DialogResult.OK Then
                                        ' FrmPassword hands back the SMTP settings with the user's
                                        ' credentials, which replace the loaded ones for this
                                        ' send.
                                        Info.SmtpServerConfig = FrmPass.DatosInfo

                                        Dim iPos As Integer = 0
                                        ' A single EmailInfo at index 0 carries the edited
                                        ' recipients, subject, body and the signed PDF as
                                        ' attachment.
                                        ReDim Preserve Info.Mails(iPos)
                                        Info.Mails(iPos) = New EmailInfo
                                        Info.Mails(iPos).Email = Frm.Para
                                        If Length(Frm.ParaCC) > 0 Then
                                            Info.Mails(iPos).EMailsCC = Frm.ParaCC
                                        End If
                                        If Length(Frm.ParaCCO) > 0 Then
                                            Info.Mails(iPos).EMailsCCO = Frm.ParaCCO
                                        End If
                                        Info.Mails(iPos).Asunto = Frm.Asunto
                                        Info.Mails(iPos).Mensaje = Frm.Mensaje
                                        Info.Mails(iPos).FicheroAdjunto = StrFicheroFirmar
                                        Info.Mails(iPos).FicheroMensaje = Frm.FicheroMensaje
                                        iPos += 1

                                        ' SendMail's log goes to TareasPendientesEnvioCorreoPDF
                                        ' first so that move failures are appended to it before
                                        ' TratarMailLog displays it; Exit Sub then skips the PDF
                                        ' log.
                                        Dim log As LogProcess = Correos.SendMail(Info)

                                        ' Si el envio del mail se ha realizado correctamente
                                        TareasPendientesEnvioCorreoPDF(log, RutaWeb)

                                        Correos.TratarMailLog(log)
                                        Exit Sub
                                    End If
                                End If

                            End If

                            ' Reached after registration when no mail was sent; the invoice is
                            ' logged as created.
                            ReDim Preserve LogPrc.CreatedElements(IntCont1)
                            LogPrc.CreatedElements(IntCont1) = New CreateElement
                            LogPrc.CreatedElements(IntCont1).NElement = StrNomFact
                            IntCont1 = IntCont1 + 1
                        End If
                    Else
                        ' IntOpcionGen 0: only the export stage ran, and the invoice is logged as
                        ' created.
                        ReDim Preserve LogPrc.CreatedElements(IntCont1)
                        LogPrc.CreatedElements(IntCont1) = New CreateElement
                        LogPrc.CreatedElements(IntCont1).NElement = StrNomFact
                        IntCont1 = IntCont1 + 1
                    End If
                Catch ex As Exception
                    ReDim Preserve LogPrc.Errors(IntCont)
                    LogPrc.Errors(IntCont) = New ClassErrors
                    LogPrc.Errors(IntCont).Elements = CStr(ObjRow(StrCampoFactura))
                    LogPrc.Errors(IntCont).MessageError = ex.Message
                    IntCont = IntCont + 1
                End Try
            Else
                ReDim Preserve LogPrc.Errors(IntCont)
                LogPrc.Errors(IntCont) = New ClassErrors
                LogPrc.Errors(IntCont).Elements = CStr(ObjRow(StrCampoFactura))
                LogPrc.Errors(IntCont).MessageError = "No se seleccionó opción de generación de fichero."
                IntCont = IntCont + 1
            End If
        Else
            ReDim Preserve LogPrc.Errors(IntCont)
            LogPrc.Errors(IntCont) = New ClassErrors
            LogPrc.Errors(IntCont).Elements = CStr(ObjRow(StrCampoFactura))
            LogPrc.Errors(IntCont).MessageError = "Cliente: " & ObjRow("IDCliente") & " sin marca de factura electrónica en: Ficheros PDF o en Ambos."
            IntCont = IntCont + 1
        End If
        TratarGenerarFacturasElecLog(LogPrc)

    End Sub

    ''' <summary>
    ''' After a send, moves each sent signed file from Pendientes to Enviados and records the send.
    ''' For each created element of the mail log whose ExtraInfo names an existing file, it derives
    ''' the invoice number from the file name, looks up the newest invoice with that number, moves
    ''' the file with retries, deletes the .direc marker, points the document-manager entry at
    ''' Enviados and stores the new path and mail address on the invoice. Move failures are appended
    ''' to LogPrc, so callers display the log afterwards.
    ''' </summary>
    Private Shared Sub TareasPendientesEnvioCorreoPDF(ByVal LogPrc As LogProcess, _
                                                ByVal MStrDirFact As String)

        Dim StrNFactura As String
        Dim DtFact As DataTable

        'Buscamos los ficheros de direcciones ya enviados para registrar el envío y moverlos a la carpeta que les corresponde
        For Each Element As CreateElement In LogPrc.CreatedElements
            If File.Exists(CType(Element.ExtraInfo, String)) Then
                ' Takes the text between the first underscore and the last '_S.'. Example:
                ' ExtraInfo ...\Pendientes\<year>\<ddMMyyyy>_F100_S.pdf gives F100. The first
                ' underscore must be the one after the date, so the folder path must not contain
                ' another.
                StrNFactura = Element.ExtraInfo.Substring((Element.ExtraInfo.IndexOf("_")) + 1, ((Element.ExtraInfo.LastIndexOf("_S.") - Element.ExtraInfo.IndexOf("_")) - 1))
                ' Sorting by FechaFactura DESC makes Rows(0) the newest invoice when several share
                ' the number; with no match the element is skipped and the file stays in
                ' Pendientes.
                DtFact = New Business.Negocio.FacturaVentaCabecera().Filter(New FilterItem("NFactura", FilterOperator.Equal, StrNFactura), "FechaFactura DESC")

                If Not DtFact Is Nothing AndAlso DtFact.Rows.Count > 0 Then
                    ' Every occurrence of Pendientes in the path, in any letter case, becomes
                    ' Enviados, so the file keeps its name and year folder.
                    Dim StrFicheroDest As String = Replace(CType(Element.ExtraInfo, String), "Pendientes", "Enviados", Compare:=CompareMethod.Text)
                    'COMPROBAR QUE EXISTE LA CARPETA DESTINO SI NO LA CREAMOS
                    If Not Directory.Exists(MStrDirFact & "\Enviados\" & CDate(DtFact.Rows(0)("FechaFactura")).Year & "\") Then
                        Directory.CreateDirectory(MStrDirFact & "\Enviados\" & CDate(DtFact.Rows(0)("FechaFactura")).Year & "\")
                    End If

                    Dim BlnFileMoved As Boolean = False
                    Dim IntCountTry As Integer = 5

                    ' A move that throws is swallowed and retried. Success is judged only by
                    ' the move itself. Up to 5 attempts 1.5 s apart, about 7.5 s in
                    ' all, before an error is logged.
                    Do While IntCountTry > 0 And Not BlnFileMoved
                        Try
                            File.Move(CType(Element.ExtraInfo, String), StrFicheroDest)
                            BlnFileMoved = True
                        Catch exFile As Exception
                        End Try
                        If Not BlnFileMoved Then
                            Thread.Sleep(1500)
                            IntCountTry = IntCountTry - 1
                        End If
                    Loop

                    If Not BlnFileMoved Then
                        ' Grows Errors by one: with 2 entries, ReDim to upper bound 2 gives 3
                        ' slots and the new entry goes in slot Length - 1 = 2. Errors must already
                        ' be an array for Length to be read.
                        ReDim Preserve LogPrc.Errors(LogPrc.Errors.Length)
                        LogPrc.Errors(LogPrc.Errors.Length - 1) = New ClassErrors
                        LogPrc.Errors(LogPrc.Errors.Length - 1).Elements = "Fichero Factura: " & StrNFactura & " / " & Element.ExtraInfo & " no se ha podido mover a la carpeta de Enviados."
                        LogPrc.Errors(LogPrc.Errors.Length - 1).MessageError = "No se ha podido mover el fichero: " & Element.ExtraInfo & " a la carpeta de: " & StrFicheroDest & "." & ControlChars.NewLine & "Por favor mueva el fichero manualmente."
                    End If

                    ' Finds the marker in the source folder with pattern <invoice>*.direc and
                    ' takes the first match. At least one must exist; with none, the (0) index
                    ' throws out of this method and later elements are not processed. The marker
                    ' is looked up and deleted whether or not the move succeeded.
                    Dim FileDirec As New FileInfo(Directory.GetFiles(Element.ExtraInfo.Substring(0, Element.ExtraInfo.LastIndexOf("\")), StrNFactura & "*.direc")(0))
                    Dim StrDirecorreo As String
                    StrDirecorreo = FileDirec.Name
                    FileDirec.Delete()

                    'Actualizamos el/los registros de la Factura modificando la ruta del fichero pdf y el status de envío
                    ModificarGDFactura(CType(DtFact.Rows(0)("IDFactura"), Integer), CType(Element.ExtraInfo, String))

                    Dim dtdatos As New Business.Negocio.FacturaVentaCabecera.DirectFactElecInfo
                    dtdatos.DtFact = DtFact
                    dtdatos.StrCampoDirec = "DirecFacturaPDF"
                    dtdatos.StrRuta = StrFicheroDest
                    dtdatos.StrCampoCorreo = "DirecCorreoPDF"
                    ' Recovers the address from the marker name between its first underscore and
                    ' .direc: F100_<mail>.direc gives <mail>.
                    dtdatos.StrCorreo = StrDirecorreo.Substring((StrDirecorreo.IndexOf("_")) + 1, ((StrDirecorreo.LastIndexOf(".direc") - StrDirecorreo.IndexOf("_")) - 1))
                    ExpertisApp.ExecuteTask(Of Business.Negocio.FacturaVentaCabecera.DirectFactElecInfo)(AddressOf Business.Negocio.FacturaVentaCabecera.ActualizarDirecFactElec, dtdatos)
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' XML counterpart of TareasPendientesEnvioCorreoPDF with the same steps. It stores the path in
    ''' DirecFacturaXML, still stores the address in DirecCorreoPDF, and builds the Enviados folder
    ''' path without a leading or trailing backslash, so MStrDirFact must end in one.
    ''' </summary>
    Private Shared Sub TareasPendientesEnvioCorreoXML(ByVal LogPrc As LogProcess, _
                                                ByVal MStrDirFact As String)

        Dim StrNFactura As String
        Dim DtFact As DataTable
        'Buscamos los ficheros de direcciones ya enviados para registrar el envío y moverlos a la carpeta que les corresponde
        For Each Element As CreateElement In LogPrc.CreatedElements
            If File.Exists(CType(Element.ExtraInfo, String)) Then
                ' Same parsing as the PDF version: the file name must contain '_S.' right after
                ' the invoice number, as a _S.xsig name does.
                StrNFactura = Element.ExtraInfo.Substring((Element.ExtraInfo.IndexOf("_")) + 1, ((Element.ExtraInfo.LastIndexOf("_S.") - Element.ExtraInfo.IndexOf("_")) - 1))
                DtFact = New Business.Negocio.FacturaVentaCabecera().Filter(New FilterItem("NFactura", FilterOperator.Equal, StrNFactura), "FechaFactura DESC")

                If Not DtFact Is Nothing AndAlso DtFact.Rows.Count > 0 Then

                    Dim StrFicheroDest As String = Replace(CType(Element.ExtraInfo, String), "Pendientes", "Enviados", Compare:=CompareMethod.Text)

                    'COMPROBAR QUE EXISTE LA CARPETA DESTINO SI NO LA CREAMOS
                    If Not Directory.Exists(MStrDirFact & "Enviados\" & CDate(DtFact.Rows(0)("FechaFactura")).Year) Then
                        Directory.CreateDirectory(MStrDirFact & "Enviados\" & CDate(DtFact.Rows(0)("FechaFactura")).Year)
                    End If

                    Dim BlnFileMoved As Boolean = False
                    Dim IntCountTry As Integer = 5
                    Do While IntCountTry > 0 And Not BlnFileMoved
                        Try
                            File.Move(CType(Element.ExtraInfo, String), StrFicheroDest)
                            BlnFileMoved = True
                        Catch exFile As Exception
                        End Try
                        If Not BlnFileMoved Then
                            Thread.Sleep(1500)
                            IntCountTry = IntCountTry - 1
                        End If
                    Loop

                    If Not BlnFileMoved Then
                        ReDim Preserve LogPrc.Errors(LogPrc.Errors.Length)
                        LogPrc.Errors(LogPrc.Errors.Length - 1) = New ClassErrors
                        LogPrc.Errors(LogPrc.Errors.Length - 1).Elements = "Fichero Factura: " & StrNFactura & " / " & Element.ExtraInfo & " no se ha podido mover a la carpeta de Enviados."
                        LogPrc.Errors(LogPrc.Errors.Length - 1).MessageError = "No se ha podido mover el fichero: " & Element.ExtraInfo & " a la carpeta de: " & StrFicheroDest & "." & ControlChars.NewLine & "Por favor mueva el fichero manualmente."
                    End If

                    Dim FileDirec As New FileInfo(Directory.GetFiles(Element.ExtraInfo.Substring(0, Element.ExtraInfo.LastIndexOf("\")), StrNFactura & "*.direc")(0))
                    Dim StrDirecorreo As String
                    StrDirecorreo = FileDirec.Name
                    FileDirec.Delete()

                    'Actualizamos el/los registros de la Factura meodificando la ruta del fichero pdf y el estatus de envío
                    ModificarGDFactura(CType(DtFact.Rows(0)("IDFactura"), Integer), CType(Element.ExtraInfo, String))

                    Dim dtdatos As New Business.Negocio.FacturaVentaCabecera.DirectFactElecInfo
                    dtdatos.DtFact = DtFact
                    dtdatos.StrCampoDirec = "DirecFacturaXML"
                    dtdatos.StrRuta = StrFicheroDest
                    dtdatos.StrCampoCorreo = "DirecCorreoPDF"
                    dtdatos.StrCorreo = StrDirecorreo.Substring((StrDirecorreo.IndexOf("_")) + 1, ((StrDirecorreo.LastIndexOf(".direc") - StrDirecorreo.IndexOf("_")) - 1))
                    ExpertisApp.ExecuteTask(Of Business.Negocio.FacturaVentaCabecera.DirectFactElecInfo)(AddressOf Business.Negocio.FacturaVentaCabecera.ActualizarDirecFactElec, dtdatos)

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Batch version for every row of DtDatos. Certificate choice and verification happen once
    ''' before the loop, and the mail subject, body and credentials are asked for once; each row
    ''' then goes through export, signing with that certificate and registration, and queues a mail
    ''' when IntOpcionGen is 2 or more. Mails go out together at the end. When they are sent only
    ''' the mail log is shown; otherwise the PDF log is.
    ''' </summary>
    Public Shared Sub GenerarFirmarEnviarFacturasPDF(ByVal DtDatos As DataTable, ByVal StrCampoPrimaryKey As String, ByVal StrCampoMail As String, _
                                                            ByVal StrCampoFactura As String, ByVal StrCampoFacturaElec As String, _
                                                            ByVal IntOpcionGen As Integer, _
                                                            ByVal AliasInforme As String)

        Dim LogPrc As New Business.General.LogProcess()
        Dim LogPrcMail As New Business.General.LogProcess()
        Dim IntCont As Integer
        Dim IntCont1 As Integer
        Dim IntCont2 As Integer
        Dim SigData As New SignatureInfo()

        IntCont = 0
        IntCont1 = 0
        IntCont2 = 0

        'SELECT CERT
        Dim CertColl As X509Certificate2Collection
        ' The remembered serial number is read whatever the remember setting; that setting is only
        ' checked before saving a new one.
        Dim StoreCert As String = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Business.General.FacturaElec.GetLastCerID, New Object)

        If IntOpcionGen >= 1 Then
            ' The certificate store is opened only when a later stage needs signing.
            Dim store As New X509Certificates.X509Store("My", X509Certificates.StoreLocation.CurrentUser)
            store.Open(OpenFlags.ReadOnly)

            If Length(StoreCert) = 0 Then
                CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
            Else
                ' Find with validOnly False also returns certificates that would not pass
                ' validation; VerificarCertificado decides. A serial number no longer in the
                ' store gives an empty collection, and the user is asked to pick one instead.
                CertColl = store.Certificates.Find(X509FindType.FindBySerialNumber, StoreCert, False)
                If CertColl.Count = 0 Then CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
            End If

            If Not CertColl Is Nothing AndAlso CertColl.Count > 0 Then
                ' A certificate that fails verification, or no certificate at all, sets
                ' IntOpcionGen to -1; every flagged row then logs the no-option error and no file
                ' is generated.
                Dim StrResult As String = VerificarCertificado(CertColl.Item(0), False)

                If Length(StrResult) = 0 Then
                    ' With the remember setting on, the verified certificate's serial number is
                    ' saved so the next run finds it without a prompt.
                    If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
                        Dim Cert As X509Certificate2 = New X509Certificate2(CertColl.Item(0))
                        ExpertisApp.ExecuteTask(Of String)(AddressOf Business.General.FacturaElec.SaveLastCerID, Cert.SerialNumber)
                    End If
                Else
                    ReDim Preserve LogPrc.Errors(IntCont)
                    LogPrc.Errors(IntCont) = New ClassErrors
                    LogPrc.Errors(IntCont).Elements = "Firma Digital"
                    LogPrc.Errors(IntCont).MessageError = StrResult
                    IntCont = IntCont + 1
                    IntOpcionGen = -1
                End If
            Else
                ReDim Preserve LogPrc.Errors(IntCont)
                LogPrc.Errors(IntCont) = New ClassErrors
                LogPrc.Errors(IntCont).Elements = "Firma Digital"
                LogPrc.Errors(IntCont).MessageError = "No se ha seleccionado una firma digital para el proceso."
                IntCont = IntCont + 1
                IntOpcionGen = -1
            End If
        End If

        ' Inicializo la clase de Mail por si lo tienen que enviar
        Dim MailCnf As New Business.General.MailOptionsInfo
        Dim Cnf As New Business.General.Correos.DataCorreos("FacturaVentaCabecera", ExpertisApp.Token.UserID)
        MailCnf.SmtpServerConfig = ExpertisApp.ExecuteTask(Of Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Business.General.Correos.LoadSmtpServerInfo, Cnf)

        Dim FrmPass As New FrmPassword
        Dim Frm As New frmSendMail
        ' The mail texts and credentials are gathered before any file is created, so a cancel at
        ' either dialog ends the run with nothing generated. The recipient field is hidden because
        ' each invoice is sent to its own mail column.
        If IntOpcionGen >= 2 Then
            Dim strDatos As String
            Dim dtDatosEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Negocio.DatosEmpresa.FilterSinLogos, Nothing)

            If Length(MailCnf.SmtpServerConfig.Asunto) > 0 Then
                Frm.Asunto = MailCnf.SmtpServerConfig.Asunto
            Else
                Frm.Asunto = "Factura Elec. " & dtDatosEmpresa.Rows(0).Item("DescEmpresa")
            End If

            If Length(MailCnf.SmtpServerConfig.Cuerpo) > 0 Then
                Frm.FicheroMensaje = MailCnf.SmtpServerConfig.Cuerpo
            Else
                strDatos = "Estimado Cliente," & vbNewLine
                strDatos &= "Adjunto a este correo encontrará un nuevo documento de factura enviado por parte de " & dtDatosEmpresa.Rows(0).Item("DescEmpresa") & vbNewLine & vbNewLine & vbNewLine
                strDatos &= "Saludos Cordiales." & vbNewLine
                strDatos &= dtDatosEmpresa.Rows(0).Item("DescEmpresa") & vbNewLine & vbNewLine
                strDatos &= dtDatosEmpresa.Rows(0).Item("Direccion") & vbNewLine
                strDatos &= dtDatosEmpresa.Rows(0).Item("CodPostal") & " " & dtDatosEmpresa.Rows(0).Item("Poblacion") & " (" & dtDatosEmpresa.Rows(0).Item("Provincia") & ")" & vbNewLine
                strDatos &= "Teléfono: " & dtDatosEmpresa.Rows(0).Item("Telefono") & vbNewLine
                strDatos &= "Fax: " & dtDatosEmpresa.Rows(0).Item("Fax") & vbNewLine
                strDatos &= "Mail: " & dtDatosEmpresa.Rows(0).Item("EMail")
                Frm.Mensaje = strDatos
            End If

            Frm.VerAdjunto = False
            Frm.VerFichero = True
            Frm.VerPara = False
            Frm.EditarPara = False

            If Frm.ShowDialog <> DialogResult.OK Then
                ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

            FrmPass.DatosInfo = MailCnf.SmtpServerConfig
            FrmPass.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"

            ' Only Cancel stops the run; any other result of the credentials dialog carries on.
            If FrmPass.ShowDialog() = DialogResult.Cancel Then
                ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If

        End If

        For Each Rw As DataRow In DtDatos.Select
            If CBool(Rw(StrCampoFacturaElec)) Then
                ' The base folder is read anew for each row and gets Pendientes\<year>\ from that
                ' row's FechaFactura, so invoices of different years land in different folders.
                Dim StrRuta As String = (New Business.General.Parametro).DirectorioFactElec()

                Dim StrFecha As String
                Dim StrFormato As String = "ddMMyyyy"
                StrFecha = Format(Rw("FechaFactura"), StrFormato)

                If Right(StrRuta, 1) <> "\" Then
                    StrRuta &= "\"
                End If
                StrRuta &= "Pendientes\" & CDate(Rw("FechaFactura")).Year & "\"

                If Not Directory.Exists(StrRuta) Then
                    Directory.CreateDirectory(StrRuta)
                End If
                If IntOpcionGen >= 0 Then
                    Try
                        Dim StrNomFact As String = Replace(Replace(CStr(Rw(StrCampoFactura)), "/", Space(1), Compare:=CompareMethod.Text), "\", Space(1), Compare:=CompareMethod.Text)

                        If Not File.Exists(StrRuta & StrFecha & "_" & StrNomFact & ".pdf") Then
                            ' Generar fichero PDF de la factura actual
                            If Not File.Exists(StrRuta & StrFecha & "_" & StrNomFact & "_S.pdf") Then
                                Dim Rpt As Expertis.Engine.UI.Report
                                Dim Dt As DataTable
                                Dim RTbl As ReportAuxiliarTable
                                Dim Fl As Expertis.Engine.Filter

                                Rpt = New Report(AliasInforme)

                                If Rpt.ReportType = ReportType.ReportExpertis Then
                                    RTbl = New ReportAuxiliarTable("FacturaVentaCabecera")
                                    RTbl.Settings.CopiesDefaultvalue = 1
                                    RTbl.Settings.LinkField = "IDFactura"
                                    ' Clone copies the schema only; importing the single row gives
                                    ' the report exactly this invoice.
                                    Dt = Rw.Table.Clone
                                    Dt.ImportRow(Rw)
                                    RTbl.DataSource = Dt
                                    Rpt.DataSource = RTbl
                                Else
                                    Fl = New Filter
                                    Fl.Add("IDFactura", FilterOperator.Equal, Rw(StrCampoPrimaryKey))
                                    Rpt.Filter.Add(Fl)
                                End If

                                Rpt.ExportOptions.ExportType = Expertis.Engine.UI.ReportExportDestinationType.DiskFile
                                Rpt.ExportOptions.FormatType = Expertis.Engine.UI.ReportExportFormatType.pdf
                                Rpt.ExportOptions.ExportToDiskFile.DiskFileName = StrRuta & StrFecha & "_" & StrNomFact

                                If Not File.Exists(Rpt.ExportOptions.ExportToDiskFile.DiskFileName & "_S.pdf") Then
                                    ExpertisApp.OpenReport(Rpt)
                                End If

                                If Length(Rw(StrCampoMail)) > 0 Then
                                    If Not File.Exists(StrRuta & "\" & StrNomFact & "_" & Rw(StrCampoMail) & ".direc") Then
                                        Dim fcOut As New System.IO.FileStream(StrRuta & "\" & StrNomFact & "_" & Rw(StrCampoMail) & ".direc", _
                                                                              FileMode.Create)
                                        File.SetAttributes(StrRuta & "\" & StrNomFact & "_" & Rw(StrCampoMail) & ".direc", FileAttributes.Hidden)
                                        fcOut.Close()
                                    End If
                                End If
                            End If
                        End If

                        If IntOpcionGen >= 1 Then
                            Dim StrFicheroFirmar As String = StrRuta & StrFecha & "_" & StrNomFact & ".pdf"

                            'Firmar el PDF generado

                            If Not File.Exists(StrRuta & StrFecha & "_" & StrNomFact & "_S.pdf") Then
                                SigData.FicheroFirmarOrigen = StrRuta & StrFecha & "_" & StrNomFact & ".pdf"
                                SigData.FicheroFirmarDestino = StrRuta & StrFecha & "_" & StrNomFact & "_S.pdf"

                                'Firmamos el fichero PDF
                                Dim FIrmar As String = FirmarPDFs(SigData, CertColl.Item(0))

                                If Length(FIrmar) > 0 Then
                                    ReDim Preserve LogPrc.Errors(IntCont)
                                    LogPrc.Errors(IntCont) = New ClassErrors
                                    LogPrc.Errors(IntCont).Elements = CStr(Rw(StrCampoFactura))
                                    LogPrc.Errors(IntCont).MessageError = "El fichero de la factura: " & StrNomFact & ".Error: " & FIrmar
                                    IntCont = IntCont + 1
                                    ' Lowering IntOpcionGen affects the rest of the batch: later
                                    ' rows are not queued for mail, and the final check needs 2,
                                    ' so mails queued earlier are not sent and the PDF log is
                                    ' shown instead.
                                    IntOpcionGen = 1
                                Else
                                    ' Borramos el fichero original de la carpeta
                                    File.Delete(SigData.FicheroFirmarOrigen)

                                    StrFicheroFirmar = SigData.FicheroFirmarDestino
                                End If
                            Else
                                StrFicheroFirmar = StrRuta & StrFecha & "_" & StrNomFact & "_S.pdf"
                            End If

                            'Guardar el pdf en el gestor de docs si se ha firmado una factura correctamente.
                            AltaGDFactura(CInt(Rw(StrCampoPrimaryKey)), "Factura Electrónica: " & StrNomFact, StrFicheroFirmar)

                            If IntOpcionGen >= 2 Then

                                If Length(Rw(StrCampoMail)) > 0 Then
                                    ' Each queued mail uses the credentials entered in FrmPassword
                                    ' before the loop.
                                    MailCnf.SmtpServerConfig = FrmPass.DatosInfo

                                    ReDim Preserve MailCnf.Mails(IntCont2)
                                    MailCnf.Mails(IntCont2) = New EmailInfo
                                    MailCnf.Mails(IntCont2).Email = CStr(Rw(StrCampoMail))
                                    MailCnf.Mails(IntCont2).Asunto = Frm.Asunto
                                    MailCnf.Mails(IntCont2).Mensaje = Frm.Mensaje
                                    MailCnf.Mails(IntCont2).FicheroAdjunto = StrFicheroFirmar
                                    MailCnf.Mails(IntCont2).FicheroMensaje = Frm.FicheroMensaje
                                    IntCont2 = IntCont2 + 1
                                Else
                                    ReDim Preserve LogPrc.Errors(IntCont)
                                    LogPrc.Errors(IntCont) = New ClassErrors
                                    LogPrc.Errors(IntCont).Elements = StrNomFact
                                    LogPrc.Errors(IntCont).MessageError = "Cliente: " & Rw("IDCliente") & " sin especificar su correo electrónico."
                                    IntCont = IntCont + 1
                                End If
                            End If

                            ReDim Preserve LogPrc.CreatedElements(IntCont1)
                            LogPrc.CreatedElements(IntCont1) = New CreateElement
                            LogPrc.CreatedElements(IntCont1).NElement = StrNomFact
                            IntCont1 = IntCont1 + 1
                        Else
                            ReDim Preserve LogPrc.CreatedElements(IntCont1)
                            LogPrc.CreatedElements(IntCont1) = New CreateElement
                            LogPrc.CreatedElements(IntCont1).NElement = StrNomFact
                            IntCont1 = IntCont1 + 1
                        End If

                    Catch ex As Exception
                        ReDim Preserve LogPrc.Errors(IntCont)
                        LogPrc.Errors(IntCont) = New ClassErrors
                        LogPrc.Errors(IntCont).Elements = CStr(Rw(StrCampoFactura))
                        LogPrc.Errors(IntCont).MessageError = ex.Message
                        IntCont = IntCont + 1
                    End Try
                Else
                    ReDim Preserve LogPrc.Errors(IntCont)
                    LogPrc.Errors(IntCont) = New ClassErrors
                    LogPrc.Errors(IntCont).Elements = CStr(Rw(StrCampoFactura))
                    LogPrc.Errors(IntCont).MessageError = "No se seleccionó opción de generación de fichero."
                    IntCont = IntCont + 1
                End If
            Else
                ReDim Preserve LogPrc.Errors(IntCont)
                LogPrc.Errors(IntCont) = New ClassErrors
                LogPrc.Errors(IntCont).Elements = CStr(Rw(StrCampoFactura))
                LogPrc.Errors(IntCont).MessageError = "Cliente: " & Rw("IDCliente") & " sin marca de factura electrónica en: Fichero PDF o Ambos."
                IntCont = IntCont + 1
            End If
        Next

        ' Mails are sent only while IntOpcionGen is still 2 or more and at least one was queued;
        ' their log goes through TareasPendientesEnvioCorreoPDF so the files move to Enviados
        ' before it is shown.
        If (IntOpcionGen >= 2) AndAlso Not MailCnf.Mails Is Nothing AndAlso MailCnf.Mails.Length > 0 Then
            LogPrcMail = Correos.SendMail(MailCnf)

            Dim DirEnvios As New Parametro
            ' ENVIADO LOS CORREOS CON ADJUNTOS PDF
            TareasPendientesEnvioCorreoPDF(LogPrcMail, DirEnvios.DirectorioFactElec)
            Correos.TratarMailLog(LogPrcMail)
        Else
            TratarGenerarFacturasElecLog(LogPrc)
        End If

    End Sub

    ''' <summary>
    ''' Writes the bytes to the path, creating the file or overwriting an existing one.
    ''' </summary>
    Private Shared Sub CrearXML(ByVal StrRutaFichero As String, _
                                ByVal XmlDoc() As Byte)

        Dim fcOut As New System.IO.FileStream(StrRutaFichero, FileMode.Create)

        fcOut.Write(XmlDoc, 0, XmlDoc.Length)
        fcOut.Close()

    End Sub

    ''' <summary>
    ''' Links a file to an invoice in the document manager. Existing documents are found through
    ''' entity rows whose Valor1 is the invoice ID as text; if one already points at this path its
    ''' URL fields are rewritten and saved, otherwise a new document tied to the invoice's key is
    ''' added. Returns True on completion or in SaaS mode, and False on any exception, which is
    ''' swallowed.
    ''' </summary>
    Public Shared Function AltaGDFactura(ByVal IntIDFactura As Integer, _
                                         ByVal StrDescDoc As String, _
                                         ByVal StrRutaFichero As String) As Boolean
        Try

            If New Business.General.Parametro().ExpertisSAAS() Then Return True

            ' Valor1 is matched as a string, so the ID is converted with CStr.
            Dim DtDocEntid As DataTable = New Business.GD.DcmDocumentoEntidad().Filter(New FilterItem("Valor1", FilterOperator.Equal, CStr(IntIDFactura), FilterType.String))
            Dim Dcm As New Business.GD.DcmMaestroDocumento

            If Not DtDocEntid Is Nothing AndAlso DtDocEntid.Rows.Count > 0 Then

                ' An OR filter over every linked IDDocumento loads all the invoice's documents in
                ' one query.
                Dim FltDoc As New Filter(FilterUnionOperator.Or)
                For Each ObjRow As DataRow In DtDocEntid.Select
                    FltDoc.Add("IDDocumento", FilterOperator.Equal, ObjRow("IDDocumento"))
                Next

                Dim DtDocs As DataTable = Dcm.Filter(FltDoc)
                ' When links exist but none of their documents load, nothing is added.
                If Not DtDocs Is Nothing AndAlso DtDocs.Rows.Count > 0 Then
                    ' Single quotes are doubled for the DataTable.Select expression, so a path
                    ' containing D'A becomes D''A inside the quoted literal.
                    Dim DtDoc() As DataRow = DtDocs.Select("URLDestino = '" & Replace(StrRutaFichero, "'", "''") & "'")
                    If DtDoc.Length > 0 Then
                        DtDoc(0)("URL") = StrRutaFichero
                        DtDoc(0)("URLDestino") = StrRutaFichero
                        Dcm.Update(DtDocs)
                    Else
                        ' PrimaryKeyTable supplies a table shaped by the invoice key; one row with
                        ' IDFactura tells AddDocumentoDt which invoice the new document belongs
                        ' to.
                        Dim Dt As DataTable = New Business.Negocio.FacturaVentaCabecera().PrimaryKeyTable
                        Dim Dr As DataRow = Dt.NewRow

                        Dr("IDFactura") = IntIDFactura
                        Dt.Rows.Add(Dr)

                        Dim NewDoc As New Business.GD.DcmMaestroDocumento.DataAddDocComplete(StrDescDoc, StrRutaFichero, StrRutaFichero, 0, -1, Today.Date, Dt, "FacturaVentaCabecera", Nothing, -1)
                        ExpertisApp.ExecuteTask(Of Business.GD.DcmMaestroDocumento.DataAddDocComplete, DataTable)(AddressOf Business.GD.DcmMaestroDocumento.AddDocumentoDt, NewDoc)
                    End If

                End If
            Else
                Dim Dt As DataTable = New Business.Negocio.FacturaVentaCabecera().PrimaryKeyTable
                Dim Dr As DataRow = Dt.NewRow

                Dr("IDFactura") = IntIDFactura
                Dt.Rows.Add(Dr)

                Dim NewDoc As New Business.GD.DcmMaestroDocumento.DataAddDocComplete(StrDescDoc, StrRutaFichero, StrRutaFichero, 0, -1, Today.Date, Dt, "FacturaVentaCabecera", Nothing, -1)
                ExpertisApp.ExecuteTask(Of Business.GD.DcmMaestroDocumento.DataAddDocComplete, DataTable)(AddressOf Business.GD.DcmMaestroDocumento.AddDocumentoDt, NewDoc)
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Moves a document-manager entry from Pendientes to Enviados after the file itself moved. It
    ''' takes the first document linked to this invoice through Entidad FacturaVentaCabecera and
    ''' Campo1 IDFactura, loads it only if its URL equals StrURL, and rewrites Pendientes to
    ''' Enviados in URL and URLDestino, ignoring letter case. Does nothing in SaaS mode or when no
    ''' match is found.
    ''' </summary>
    Public Shared Sub ModificarGDFactura(ByVal IntIDFactura As Integer, _
                                         ByVal StrURL As String)

        If New Business.General.Parametro().ExpertisSAAS() Then Exit Sub

        Dim FltEnti As New Filter

        FltEnti.Add("Entidad", FilterOperator.Equal, "FacturaVentaCabecera")
        FltEnti.Add("Campo1", FilterOperator.Equal, "IDFactura")
        FltEnti.Add("Valor1", FilterOperator.Equal, IntIDFactura, FilterType.String)

        Dim DtDocEntid As DataTable = New Business.GD.DcmDocumentoEntidad().Filter(FltEnti)

        If Not DtDocEntid Is Nothing AndAlso DtDocEntid.Rows.Count > 0 Then
            ' Only the first linked document is considered; if the invoice has several, the one
            ' with the matching URL must be first.
            Dim IntIDDoc As Integer = CInt(DtDocEntid.Rows(0)("IDDocumento"))
            Dim Dcm As New Business.GD.DcmMaestroDocumento

            Dim FltDoc As New Filter
            FltDoc.Add("IDDocumento", FilterOperator.Equal, IntIDDoc)
            FltDoc.Add("URL", FilterOperator.Equal, StrURL)

            Dim DtDoc As DataTable = Dcm.Filter(FltDoc)

            If Not DtDoc Is Nothing AndAlso DtDoc.Rows.Count > 0 Then
                DtDoc.Rows(0)("URL") = Replace(CStr(DtDoc.Rows(0)("URL")), "Pendientes", "Enviados", Compare:=CompareMethod.Text)
                DtDoc.Rows(0)("URLDestino") = Replace(CStr(DtDoc.Rows(0)("URLDestino")), "Pendientes", "Enviados", Compare:=CompareMethod.Text)
                Dcm.Update(DtDoc)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Signs the PDF named in column StrCampoFichero of each row with one certificate chosen up
    ''' front, registers each signed copy against its invoice, deletes the unsigned file and returns
    ''' a log. Unlike FirmarPDF, certificate problems are thrown rather than returned. Here IntCont
    ''' counts successes and IntCont1 errors, the reverse of the generation methods.
    ''' </summary>
    Public Shared Function FirmarFicherosPDF(ByVal Data As DataTable, ByVal StrCampoFichero As String) As LogProcess

        Dim LogPrc As New Business.General.LogProcess
        Dim IntCont As Integer
        Dim IntCont1 As Integer
        Dim SigData As New SignatureInfo

        IntCont = 0
        IntCont1 = 0

        Dim CertColl As X509Certificate2Collection
        Dim store As New X509Certificates.X509Store("My", X509Certificates.StoreLocation.CurrentUser)
        Dim StoreCert As String = String.Empty

        ' The remembered serial number is used only when the remember setting is on; otherwise the
        ' user always picks from the store.
        If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
            StoreCert = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Business.General.FacturaElec.GetLastCerID, New Object)
        End If

        store.Open(OpenFlags.ReadOnly)

        If Length(StoreCert) = 0 Then
            CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
        Else
            ' validOnly False returns any certificate with this serial number; verification
            ' happens below. An unknown serial number gives an empty collection, and the user
            ' is asked to pick one instead.
            CertColl = store.Certificates.Find(X509FindType.FindBySerialNumber, StoreCert, False)
            If CertColl.Count = 0 Then CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
        End If

        If Not CertColl Is Nothing AndAlso CertColl.Count > 0 Then
            Dim StrResult As String = VerificarCertificado(CertColl.Item(0), False)
            If Length(StrResult) = 0 Then

                If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
                    Dim Cert As X509Certificate2 = New X509Certificate2(CertColl.Item(0))
                    ExpertisApp.ExecuteTask(Of String)(AddressOf Business.General.FacturaElec.SaveLastCerID, Cert.SerialNumber)
                End If

                For Each Rw As DataRow In Data.Select

                    SigData.FicheroFirmarOrigen = CStr(Rw(StrCampoFichero))
                    ' The replace ignores case and replaces every ".pdf". For example,
                    ' "F.PDF" becomes "F_S.pdf".
                    SigData.FicheroFirmarDestino = Replace(CStr(Rw(StrCampoFichero)), ".pdf", "_S.pdf", 1, -1, CompareMethod.Text)

                    Dim FIrmar As String = FirmarPDFs(SigData, CertColl.Item(0))

                    If Length(FIrmar) = 0 Then

                        'Buscamos el documento de factura
                        Dim IntIDFact As Integer = CInt(New Business.Negocio.FacturaVentaCabecera().Filter(New FilterItem("NFactura", Rw("Factura")), "FechaFactura DESC").Rows(0)("IDFactura"))
                        AltaGDFactura(IntIDFact, "Factura Electrónica: " & Rw("Factura"), SigData.FicheroFirmarDestino)

                        ReDim Preserve LogPrc.CreatedElements(IntCont)
                        LogPrc.CreatedElements(IntCont) = New CreateElement
                        LogPrc.CreatedElements(IntCont).NElement = CStr(Rw(StrCampoFichero))
                        IntCont = IntCont + 1

                        ' The unsigned original is deleted only after registration and logging
                        ' succeeded.
                        System.IO.File.Delete(SigData.FicheroFirmarOrigen)
                    Else
                        ReDim Preserve LogPrc.Errors(IntCont1)
                        LogPrc.Errors(IntCont1) = New ClassErrors
                        LogPrc.Errors(IntCont1).Elements = CStr(Rw(StrCampoFichero))
                        LogPrc.Errors(IntCont1).MessageError = "No se ha podido firmar el fichero: " & Rw(StrCampoFichero) & ". " & ControlChars.NewLine & FIrmar
                        IntCont1 = IntCont1 + 1
                    End If

                Next
            Else
                store.Close()
                Throw New Exception(StrResult)
            End If
        Else
            store.Close()
            Throw New Exception("No se seleccionó ningún certificado del listado de certificados.")
        End If

        Return LogPrc

    End Function

    ''' <summary>
    ''' Signs every *.pdf in the folder named by data into a _S.pdf beside it, leaving the originals
    ''' and the document manager untouched. An empty folder name returns Nothing instead of a log.
    ''' Each file goes through FirmarPDF, which picks a certificate on every call, so without a
    ''' remembered certificate the user is asked once per file.
    ''' </summary>
    Public Shared Function FirmarFicherosPDF(ByVal data As String) As LogProcess
        If Length(data) <= 0 Then Return Nothing

        Dim LogPrc As New Business.General.LogProcess
        Dim IntCont As Integer
        Dim IntCont1 As Integer
        Dim SigData As New SignatureInfo

        IntCont = 0
        IntCont1 = 0

        ' The pattern also matches files already ending in _S.pdf, so X_S.pdf would be signed into
        ' X_S_S.pdf; the list is taken before signing, so files written during the loop are not
        ' visited in this run.
        Dim Files As String() = Directory.GetFiles(data, "*.pdf")

        For Each Fichero As String In Files

            SigData.FicheroFirmarOrigen = Fichero
            SigData.FicheroFirmarDestino = Replace(Fichero, ".pdf", "_S.pdf", 1, -1, CompareMethod.Text)

            Dim FIrmar As String = FirmarPDF(SigData)

            If Length(FIrmar) = 0 Then

                ReDim Preserve LogPrc.CreatedElements(IntCont)
                LogPrc.CreatedElements(IntCont) = New CreateElement
                LogPrc.CreatedElements(IntCont).NElement = CStr(Fichero)
                IntCont = IntCont + 1

            Else
                ReDim Preserve LogPrc.Errors(IntCont1)
                LogPrc.Errors(IntCont1) = New ClassErrors
                LogPrc.Errors(IntCont1).Elements = CStr(Fichero)
                LogPrc.Errors(IntCont1).MessageError = "No se ha podido firmar el fichero: " & CStr(Fichero) & ". " & ControlChars.NewLine & FIrmar
                IntCont1 = IntCont1 + 1
            End If

        Next

        Return LogPrc
    End Function

    ''' <summary>
    ''' Signs one PDF with a certificate it picks itself: the remembered serial number when that
    ''' setting is on and the certificate is still in the current user's store, otherwise the user's
    ''' choice. After VerificarCertificado accepts it, the serial may be saved, the document is
    ''' signed without a visible signature and written to FicheroFirmarDestino. Returns an empty
    ''' string on success and the exception text on any failure, never throwing.
    ''' </summary>
    Public Shared Function FirmarPDF(ByVal data As SignatureInfo) As String
        Dim ScResult As String = String.Empty

        Try

            Dim CertColl As X509Certificate2Collection
            Dim store As New X509Certificates.X509Store("My", X509Certificates.StoreLocation.CurrentUser)
            Dim StoreCert As String = String.Empty

            If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
                StoreCert = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Business.General.FacturaElec.GetLastCerID, New Object)
            End If

            store.Open(OpenFlags.ReadOnly)

            If Length(StoreCert) = 0 Then
                CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
            Else
                CertColl = store.Certificates.Find(X509FindType.FindBySerialNumber, StoreCert, False)
                If CertColl.Count = 0 Then CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
            End If

            If Not CertColl Is Nothing AndAlso CertColl.Count > 0 Then
                Dim StrResult As String = VerificarCertificado(CertColl.Item(0), False)

                If Length(StrResult) = 0 Then

                    If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
                        Dim Cert As X509Certificate2 = New X509Certificate2(CertColl.Item(0))
                        ExpertisApp.ExecuteTask(Of String)(AddressOf Business.General.FacturaElec.SaveLastCerID, Cert.SerialNumber)
                    End If

                    Dim PdfFirma As New PDFSign

                    PdfFirma.SignedBy = data.InfoContactoFirma
                    PdfFirma.SigningReason = "Factura Electrónica"
                    PdfFirma.SigningLocation = data.LocalizacionFirma
                    PdfFirma.CertifySignature = CertifyMethod.Person
                    PdfFirma.VisibleSignature = False
                    ' A timestamp server is used only when one is configured; otherwise none is
                    ' set on the signer.
                    Dim StrURLSerTimeStamp As String = New Business.General.Parametro().ServidorTimeStampCert()
                    If Length(StrURLSerTimeStamp) > 0 Then
                        PdfFirma.TimeStamping.ServerURL = New Uri(StrURLSerTimeStamp)
                    End If

                    PdfFirma.DigitalSignatureCertificate = CertColl.Item(0)

                    PdfFirma.LoadPDFDocument(data.FicheroFirmarOrigen)
                    ' The signed bytes go to the destination path; the source file is left for the
                    ' caller to delete.
                    Dim SignedDocument() As Byte = PdfFirma.ApplyDigitalSignature()
                    System.IO.File.WriteAllBytes(data.FicheroFirmarDestino, SignedDocument)
                    store.Close()
                Else
                    store.Close()
                    Throw New Exception(StrResult)
                End If
            Else
                store.Close()
                Throw New Exception("No se seleccionó ningún certificado del listado de certificados.")
            End If

        Catch ex As Exception
            ScResult = ex.Message
        End Try

        Return ScResult

    End Function

    ''' <summary>
    ''' Same signing as FirmarPDF but with a certificate supplied by the caller, so batches pick it
    ''' once; the certificate is still verified on every call. With Cert Nothing nothing is signed
    ''' or written and the empty string is still returned, which callers read as success.
    ''' </summary>
    Public Shared Function FirmarPDFs(ByVal data As SignatureInfo, ByVal Cert As X509Certificate2) As String
        Dim ScResult As String = String.Empty

        Try
            If Not Cert Is Nothing Then
                Dim StrResult As String = VerificarCertificado(Cert, False)
                If Length(StrResult) = 0 Then

                    Dim PdfFirma As New PDFSign

                    PdfFirma.DigitalSignatureCertificate = Cert
                    PdfFirma.SignedBy = data.InfoContactoFirma
                    PdfFirma.SigningReason = "Factura Electrónica"
                    PdfFirma.SigningLocation = data.LocalizacionFirma
                    PdfFirma.VisibleSignature = False

                    Dim StrURLSerTimeStamp As String = New Business.General.Parametro().ServidorTimeStampCert()
                    If Length(StrURLSerTimeStamp) > 0 Then
                        PdfFirma.TimeStamping.ServerURL = New Uri(StrURLSerTimeStamp)
                    End If

                    PdfFirma.LoadPDFDocument(data.FicheroFirmarOrigen)
                    PdfFirma.CertifySignature = CertifyMethod.Person

                    Dim SignedDocument() As Byte = PdfFirma.ApplyDigitalSignature()
                    System.IO.File.WriteAllBytes(data.FicheroFirmarDestino, SignedDocument)

                Else
                    Throw New Exception(StrResult)
                End If
            End If

        Catch ex As Exception
            ScResult = ex.Message
        End Try

        Return ScResult

    End Function

    ''' <summary>
    ''' Verifies every certificate in the current user's store and shows one message listing them,
    ''' numbered from 1. A certificate that passes adds only its number and subject, since
    ''' VerificarCertificado returns an empty string for it.
    ''' </summary>
    Public Shared Function VerificarCertificados() As Object
        'Recuperar lista de certificados 
        Dim Store As New X509Certificates.X509Store("My", X509Certificates.StoreLocation.CurrentUser)
        Store.Open(OpenFlags.ReadOnly)
        Dim strMessage As String = String.Empty
        Dim i As Integer = 1
        For Each Cert As X509Certificate In Store.Certificates
            Dim StrResul As String = VerificarCertificado(New X509Certificate2(Cert))
            StrResul = i & ".- Certificado: " & Cert.Subject & ". " & StrResul
            strMessage &= StrResul & ControlChars.NewLine & ControlChars.NewLine
            i = i + 1
        Next

        ExpertisApp.GenerateMessage(strMessage, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Store.Close()
    End Function

    ''' <summary>
    ''' Lets the user pick one certificate and reports either the verification problem or that none
    ''' was found.
    ''' </summary>
    Public Shared Sub VerificarCertificadoSelUsuario()
        Dim CertColl As X509Certificate2Collection
        Dim store As New X509Certificates.X509Store("My", X509Certificates.StoreLocation.CurrentUser)
        store.Open(OpenFlags.ReadOnly)
        CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", _
                                                           "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
        If Not CertColl Is Nothing AndAlso CertColl.Count > 0 Then
            Dim StrResult As String = VerificarCertificado(New X509Certificate2(CertColl.Item(0)))

            If Length(StrResult) > 0 Then
                ExpertisApp.GenerateMessage(StrResult, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("No se han encontrado errores en la firma digital.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se seleccionó ningún certificado del listado de certificados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        store.Close()
    End Sub

    ''' <summary>
    ''' Accepts a certificate whose status from VerifyDigitalCertificate is Trusted or TimeStamped
    ''' by returning an empty string; any other status returns text with the issuer and the status
    ''' member name. Callers treat any non-empty result as failure.
    ''' </summary>
    Public Shared Function VerificarCertificado(ByVal Cert As X509Certificate2, _
                                                Optional ByVal BlnReturnCorrectMessage As Boolean = True) As String
        Dim PdfSig As New PDFSign
        Dim CertSt As DigitalCertificateStatus = PdfSig.VerifyDigitalCertificate(Cert)

        Select Case CertSt
            Case DigitalCertificateStatus.Trusted, DigitalCertificateStatus.TimeStamped
                Return String.Empty
            Case Else
                Return "Validación de Certificado: " & Cert.Issuer & "." & vbNewLine & vbNewLine & CertSt.ToString
        End Select

    End Function

#End Region

#Region "Tratar Logs Firmar XML"
    ''' <summary>
    ''' Signs the file named in each row's NombreFichero column with FirmarXmlFacturae and logs it
    ''' under the StrCampoFichero column's value. Each call picks its own certificate, so without a
    ''' remembered certificate the user is asked per file.
    ''' </summary>
    Public Shared Function FirmarFicherosXML(ByVal Data As DataTable, ByVal StrCampoFichero As String) As LogProcess
        Dim LogPrc As New Business.General.LogProcess
        Dim IntCont As Integer
        Dim IntCont1 As Integer

        IntCont = 0
        IntCont1 = 0

        For Each Rw As DataRow In Data.Select
            Dim StrFIrmar As String = FirmarXmlFacturae(Rw("NombreFichero"))

            If Length(StrFIrmar) = 0 Then
                ReDim Preserve LogPrc.CreatedElements(IntCont)
                LogPrc.CreatedElements(IntCont) = New CreateElement
                LogPrc.CreatedElements(IntCont).NElement = CStr(Rw(StrCampoFichero))
                IntCont = IntCont + 1
            Else
                ReDim Preserve LogPrc.Errors(IntCont1)
                LogPrc.Errors(IntCont1) = New ClassErrors
                LogPrc.Errors(IntCont1).Elements = CStr(Rw(StrCampoFichero))
                LogPrc.Errors(IntCont1).MessageError = "No se ha podido firmar el fichero: " & Rw(StrCampoFichero) & ". " & ControlChars.NewLine & StrFIrmar
                IntCont1 = IntCont1 + 1
            End If
        Next
        Return LogPrc
    End Function

    ''' <summary>
    ''' Signs an XML invoice with XAdES-EPES, or XAdES-XL when that setting is on, then renames the
    ''' file to _S.xsig and writes the signed XML there; StrFichero is ByRef and returns the new
    ''' name. The certificate is chosen as in FirmarPDF but not checked with VerificarCertificado.
    ''' Returns an empty string on success and a message on failure, except that loading the file
    ''' happens outside the Try and throws to the caller.
    ''' </summary>
    Public Shared Function FirmarXmlFacturae(ByRef StrFichero As String) As String

        Dim doc As New XmlDocument
        ' Whitespace is kept as read so the saved file differs from the input only by the added
        ' signature.
        doc.PreserveWhitespace = True
        doc.Load(StrFichero)

        ' Se firma con XADES-EPES

        Dim Profile As String
        Profile = "supplier"

        Dim objFirma As New Xades.XadesSignature

        Dim StrURLSerTimeStamp As String = New Business.General.Parametro().ServidorTimeStampCert()

        Try

            Dim CertColl As X509Certificate2Collection
            Dim store As New X509Certificates.X509Store("My", X509Certificates.StoreLocation.CurrentUser)
            Dim StoreCert As String = String.Empty

            If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
                StoreCert = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Business.General.FacturaElec.GetLastCerID, New Object)
            End If

            store.Open(OpenFlags.ReadOnly)

            If Length(StoreCert) = 0 Then
                CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
            Else
                CertColl = store.Certificates.Find(X509FindType.FindBySerialNumber, StoreCert, False)
                If CertColl.Count = 0 Then CertColl = X509Certificate2UI.SelectFromCollection(store.Certificates, "Certificados Instalados", "Seleccione un Certificado", X509SelectionFlag.SingleSelection)
            End If

            If Not CertColl Is Nothing AndAlso CertColl.Count > 0 Then
                If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
                    Dim Cert As X509Certificate2 = New X509Certificate2(CertColl.Item(0))
                    ExpertisApp.ExecuteTask(Of String)(AddressOf Business.General.FacturaElec.SaveLastCerID, Cert.SerialNumber)
                End If

                ' XAdES-XL needs a timestamp server; without one configured the method returns an
                ' error instead of falling back to EPES.
                If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseXADESXL, Nothing) Then
                    If Length(StrURLSerTimeStamp) > 0 Then
                        objFirma.XadesXL(doc, Profile, StrURLSerTimeStamp, CertColl(0), "FactOffice")
                    Else
                        Throw New Exception("Se ha de configurar un servidor de estampado de tiempo para firmar en formato XADES-XL.")
                    End If
                Else
                    objFirma.XadesEpes(doc, Profile, CertColl(0), "FactOffice")
                End If

                ' The replace ignores case and covers every .xml in the path: F1.XML becomes
                ' F1_S.xsig.
                Dim StrNewFName As String = Replace(StrFichero, ".xml", "_S.xsig", Compare:=CompareMethod.Text)
                ' The unsigned file is moved, not copied, and the Save below writes the signed
                ' document over it; if the move fails, for example because the target exists, the
                ' catch returns the error and nothing is saved.
                File.Move(StrFichero, StrNewFName)
                StrFichero = StrNewFName

            Else
                Return "No se seleccionó un certificado del listado de certificados."
            End If
        Catch ex As Exception
            Return "Ocurrió un error en el proceso de Firma: " & ex.Message & "."
        End Try
        ' Reached only when the Try finished without returning, so the signed XML lands under the
        ' new name.
        doc.Save(StrFichero)
        Return String.Empty
    End Function

    ''' <summary>
    ''' Overload taking the certificate from the caller, otherwise the same steps. With Cert Nothing
    ''' no signing or rename happens, but the loaded document is still saved back to the original
    ''' path and an empty string returned.
    ''' </summary>
    Public Shared Function FirmarXmlFacturae(ByRef StrFichero As String, ByVal Cert As X509Certificate2) As String

        Dim doc As New XmlDocument
        doc.PreserveWhitespace = True
        doc.Load(StrFichero)

        ' Se firma con XADES-EPES

        Dim Profile As String
        Profile = "supplier"

        Dim objFirma As New Xades.XadesSignature
        Dim StrURLSerTimeStamp As String = New Business.General.Parametro().ServidorTimeStampCert()

        Try

            If Not Cert Is Nothing Then
                If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseLastCert, New Object) Then
                    ' The serial number is saved straight from the supplied certificate, with no
                    ' store lookup.
                    ExpertisApp.ExecuteTask(Of String)(AddressOf Business.General.FacturaElec.SaveLastCerID, Cert.SerialNumber)
                End If
                If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf Business.General.FacturaElec.GetUseXADESXL, Nothing) Then
                    If Length(StrURLSerTimeStamp) > 0 Then
                        objFirma.XadesXL(doc, Profile, StrURLSerTimeStamp, Cert, "FactOffice")
                    Else
                        Throw New Exception("Se ha de configurar un servidor de estampado de tiempo para firmar en formato XADES-XL.")
                    End If
                Else
                    objFirma.XadesEpes(doc, Profile, Cert, "FactOffice")
                End If
                Dim StrNewFName As String = Replace(StrFichero, ".xml", "_S.xsig", Compare:=CompareMethod.Text)
                File.Move(StrFichero, StrNewFName)
                StrFichero = StrNewFName
            End If

        Catch ex As Exception
            Return "Ocurrió un error en el proceso de Firma: " & ex.Message & "."
        End Try

        doc.Save(StrFichero)
        Return String.Empty

    End Function
#End Region

End Class
