' Runs one report from configuration through to output and cleanup. OpenReportApplication turns on
' event-driven setup and then calls OpenReport. OpenReport lets the host adjust design objects,
' selection criteria, data source and export options through events, can prompt the user, and
' fills the auxiliary table for temporary-file reports. It then dispatches on the session
' execution mode: the standard mode loads a Crystal ReportDocument, and the thin mode writes
' server-rendered bytes as a PDF. Output goes to disk, printer, mail or a viewer window.
' FinalizeProcess deletes the temporary files, auxiliary records and profile view recorded in the
' fields. It runs right after a direct output, or when the viewer window closes.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine

Public Class ReportManager

#Region "Eventos"

   Public Event SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs)
   Public Event SetReportOptions(ByVal sender As Object, ByVal e As ReportExportOptionsEventArgs)
   Public Event SetReportSelectionCriteria(ByVal sender As Object, ByVal e As ReportSelectionCriteriaEventArgs)
   Public Event SetReportDataSource(ByVal sender As Object, ByVal e As ReportDataSourceEventArgs)
   Public Event ReportExported(ByVal sender As Object, ByVal e As ReportExportedEventArgs)
#End Region

#Region "Declaraciones"
   ''' <summary>
   ''' True only while OpenReportApplication is running. It decides whether
   ''' ConfigureReportByEventsAndContinue raises its events or returns True at once.
   ''' </summary>
   Private mLaunchedByApplication As Boolean
   ''' <summary>
   ''' Taken from the report at construction and created empty in OpenReport when missing. The
   ''' prompt dialog and CreateTemporaryFile change it in place, so those changes persist for later
   ''' exports through this manager.
   ''' </summary>
   Private mExportOptions As ReportExportOptions
   ''' <summary>
   ''' Declared WithEvents so the report's ReportExported event can be relayed to this manager's own
   ''' subscribers.
   ''' </summary>
   Private WithEvents mReport As Report
   ''' <summary>
   ''' Folder for generated files when the requested file name has no directory part. See
   ''' GetDownloadFilename.
   ''' </summary>
   Private mTempDirectory As String
   Private mDownloadPath As String
   ''' <summary>
   ''' Path of the exported attachment. FinalizeProcess deletes it.
   ''' </summary>
   Private mTemporalMailAtachmentPath As String
   ''' <summary>
   ''' Set only in standard mode when the template is used locally. DeleteTemporalProfileFilterView
   ''' reads its ReportViewName afterwards.
   ''' </summary>
   Private mProfileFilter As ProfileFilterReport

#End Region

#Region "Constructor"
   ''' <summary>
   ''' A Nothing report is accepted. OpenReport then exits without doing anything.
   ''' </summary>
   Sub New(ByVal report As Report)
       Me.mReport = report
       If Not report Is Nothing Then
           Me.mExportOptions = report.ExportOptions
       End If
       Me.mTempDirectory = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)
   End Sub
#End Region

#Region "Operación con Reportes"

   Public Sub OpenReportApplication()
       Try
           ' The Finally resets the flag even when OpenReport throws, so a later direct OpenReport
           ' call skips the configuration events.
           Me.mLaunchedByApplication = True
           OpenReport()
       Catch
           Throw
       Finally
           Me.mLaunchedByApplication = False
       End Try
   End Sub

   ''' <summary>
   ''' Raises the events in a fixed order: design objects, selection criteria, data source, export
   ''' options. It returns False as soon as a handler sets Cancel, which makes OpenReport stop
   ''' before any output.
   ''' </summary>
   Private Function ConfigureReportByEventsAndContinue() As Boolean
       If Not Me.mLaunchedByApplication Then Return True
       Dim designArgs As New ReportDesignObjectsEventArgs(Me.mReport.ReportData)
       RaiseEvent SetReportDesignObjects(Me, designArgs)
       If designArgs.Cancel Then Return False
       ' The type list for criteria includes ReportFrame but not Custom. The data source list
       ' below is the reverse.
       Dim criteriaArgs As New ReportSelectionCriteriaEventArgs(Me.mReport.ReportData)
       ' Selection criteria are requested only for these four types. For other types,
       ' criteriaArgs.Cancel stays False.
       If Me.mReport.ReportType = ReportType.Horizontal _
               Or Me.mReport.ReportType = ReportType.ReportFrame _
               Or Me.mReport.ReportType = ReportType.Tree _
               Or Me.mReport.ReportType = ReportType.Vertical Then
           RaiseEvent SetReportSelectionCriteria(Me, criteriaArgs)
       End If
       If criteriaArgs.Cancel Then Return False
       Dim dataSourceArgs As New ReportDataSourceEventArgs(Me.mReport.Alias)
       If Me.mReport.ReportType = ReportType.Horizontal _
               Or Me.mReport.ReportType = ReportType.Custom _
               Or Me.mReport.ReportType = ReportType.Tree _
               Or Me.mReport.ReportType = ReportType.Vertical Then
           RaiseEvent SetReportDataSource(Me, dataSourceArgs)
           If dataSourceArgs.Cancel Then Return False
           ' The handler's DataSource replaces the report's source, even if the handler left it as
           ' Nothing.
           Me.mReport.DataSource = dataSourceArgs.DataSource
       ElseIf Me.mReport.ReportType = ReportType.TemporaryFiles Then
           ' For TemporaryFiles, the auxiliary table's current source, link field and copy
           ' settings are loaded into the args first. The handler sees them and may change them,
           ' and all four values are then copied back.
           Dim auxTable As ReportAuxiliarTable = Me.mReport.AuxiliarTable
           dataSourceArgs.DataSource = auxTable.DataSource
           dataSourceArgs.AuxiliarTableSettings.LinkField = auxTable.Settings.LinkField
           dataSourceArgs.AuxiliarTableSettings.CopiesDefaultvalue = auxTable.Settings.CopiesDefaultvalue
           dataSourceArgs.AuxiliarTableSettings.CopiesSource = auxTable.Settings.CopiesSource
           RaiseEvent SetReportDataSource(Me, dataSourceArgs)
           If dataSourceArgs.Cancel Then Return False
           auxTable.Settings.LinkField = dataSourceArgs.AuxiliarTableSettings.LinkField
           auxTable.DataSource = dataSourceArgs.DataSource
           auxTable.Settings.CopiesDefaultvalue = dataSourceArgs.AuxiliarTableSettings.CopiesDefaultvalue
           auxTable.Settings.CopiesSource = dataSourceArgs.AuxiliarTableSettings.CopiesSource
       End If
       Dim optionsArgs As New ReportExportOptionsEventArgs(Me.mReport.Alias)
       ' Options is not read back from optionsArgs after the event, so assigning a different
       ' object there has no effect.
       optionsArgs.Options = mExportOptions
       RaiseEvent SetReportOptions(Me, optionsArgs)
       If optionsArgs.Cancel Then Return False
       Return True
   End Function
   Public Sub OpenReport()
       If Me.mReport Is Nothing Then Exit Sub
       ' Guarantees a non-Nothing options object for every later dereference in the export
       ' methods.
       If Me.mExportOptions Is Nothing Then Me.mExportOptions = New ReportExportOptions
       If Not ConfigureReportByEventsAndContinue() Then Exit Sub
       Try
           ' Bloque de exportación
           Dim auxTable As ReportAuxiliarTable = Me.mReport.AuxiliarTable
           Dim cancelPrinting As Boolean
           If Not Me.mExportOptions Is Nothing AndAlso Me.mExportOptions.PromptUser Then
               Dim frm As New PromptUserDialog
               frm.ExportType = Me.mExportOptions.ExportType
               frm.ReportType = Me.mReport.ReportType
               frm.FormatType = Me.mExportOptions.FormatType
               ' Pre-fills the copies box with the auxiliary table's default value.
               frm.Copies.Text = CStr(auxTable.Settings.CopiesDefaultvalue)
               ' Printer shown in the dialog, in order of precedence: the export options printer,
               ' then the report's printer, then translated placeholder text.
               If Len(Me.mExportOptions.PrintSettings.PrinterName) > 0 Then
                   frm.PrinterName.Text = Me.mExportOptions.PrintSettings.PrinterName
               ElseIf Len(Me.mReport.PrinterName) > 0 Then
                   frm.PrinterName.Text = Me.mReport.PrinterName
               Else
                   frm.PrinterName.Text = ExpertisApp.Traslate("Impresora configurada por defecto en el informe.")
               End If
               If frm.ShowDialog() = DialogResult.OK Then
                   Me.mExportOptions.ExportType = frm.ExportType
                   Me.mExportOptions.FormatType = frm.FormatType

                   If Me.mReport.ReportType = ReportType.TemporaryFiles Then
                       ' The typed copy count is kept only when no copies source is configured.
                       ' Non-numeric text makes CInt throw, and the exception propagates out of
                       ' OpenReport.
                       If IsNothing(auxTable.Settings.CopiesSource) Then
                           auxTable.Settings.CopiesDefaultvalue = CInt(frm.Copies.Text)
                       End If
                   End If
               Else
                   ' A cancelled dialog skips all output, and FinalizeProcess is not called.
                   cancelPrinting = True
               End If
           End If
           If Not cancelPrinting Then
               If Me.mReport.ReportType = ReportType.TemporaryFiles Then
                   ' UpdateData supplies the process ID. The report filter is restricted to
                   ' ProcessKey equal to that ID.
                   Me.mReport.ProcessID = auxTable.UpdateData
                   Me.mReport.Filter.Add(New GuidFilterItem(ReportAuxiliarTable.ProcessKey, FilterOperator.Equal, mReport.ProcessID))
               End If

               ' Any other execution mode produces no output.
               Select Case ExpertisApp.SessionDescriptor.ReportExecutionMode
                   Case ReportExecutionMode.UnSet, ReportExecutionMode.Standard
                       OpenReportNormalMode()
                   Case ReportExecutionMode.Thin
                       OpenReportLightClientMode()
               End Select
           End If
       Catch ex As Exception
           Throw
       End Try
   End Sub

   Private Sub CreateTemporaryFile()
       ' If with two arguments only replaces Nothing, so an empty DiskFileName is passed through
       ' as it is, unlike the thin-mode check.
       Me.mTemporalMailAtachmentPath = Me.GetDownloadFilename(If(Me.mExportOptions.ExportToDiskFile.DiskFileName, Me.mReport.FileName), Me.mExportOptions.FormatType)
       ' Forces a silent disk export to the attachment path. These settings stay in mExportOptions
       ' afterwards.
       Me.mExportOptions.ExportType = ReportExportDestinationType.DiskFile
       Me.mExportOptions.ShowExportToDiskDialog = False
       Me.mExportOptions.ExportToDiskFile.DiskFileName = Me.mTemporalMailAtachmentPath
       mReport.ExportToDisk()
   End Sub

   Private Sub SendTemporaryFileByMail()
       ' Builds the message from the mail options. ShowMail displays it, and the generated file is
       ' its attachment.
       Dim mail As New MapiMailMessage(mExportOptions.ExportToMail.MailSubject, mExportOptions.ExportToMail.MailMessage)
       AddRecipients(mail.Recipients, mExportOptions.ExportToMail.MailToList, MapiMailMessage.RecipientType.To)
       AddRecipients(mail.Recipients, mExportOptions.ExportToMail.MailCCList, MapiMailMessage.RecipientType.CC)
       mail.Files.Add(Me.mTemporalMailAtachmentPath)
       mail.ShowMail()
   End Sub
   Private Sub AddRecipients(ByVal recipients As RecipientCollection, ByVal recipientList As String, ByVal recipientType As MapiMailMessage.RecipientType)
       If Not String.IsNullOrEmpty(recipientList) Then
           ' Entries are split on semicolons, and empty entries are skipped. For example, "a;;b;"
           ' adds a and b. Spaces are not trimmed.
           Dim a As String() = recipientList.Split(";"c)
           For Each s As String In a
               If Not String.IsNullOrEmpty(s) Then recipients.Add(s, recipientType)
           Next
       End If
   End Sub

   Private Sub CheckReportAndDownload()
       ' Downloads the template when there is no local file, or when the local write time is older
       ' than the report's UtcDatetime. Setting the write time to UtcDatetime after writing makes
       ' the next check pass without another download.
       If Not System.IO.File.Exists(Me.mReport.FilePath) OrElse System.IO.File.GetLastWriteTimeUtc(mReport.FilePath) < mReport.UtcDatetime Then
           Dim appService As New BE.ApplicationService
           Dim data() As Byte = appService.GetReportTemplate(mReport.FileName)
           ' On a failed download, a message is shown and execution continues with whatever local
           ' file exists.
           If data Is Nothing Then
               ExpertisApp.GenerateMessage("No se pudo descargar el fichero de informe {0}", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, mReport.FileName)
           Else
               If Not Directory.Exists(Me.mReport.Path) Then Directory.CreateDirectory(Me.mReport.Path)
               File.WriteAllBytes(Me.mReport.FilePath, data)
               File.SetLastWriteTimeUtc(mReport.FilePath, mReport.UtcDatetime)
           End If
       End If
   End Sub

   Private Sub OpenReportNormalMode()
       Dim finaliceProgress As Boolean
       Try
           Dim appService As New BE.ApplicationService
           ' With the report service, the server returns the report bytes, and
           ' DownLoadReportNormalMode loads them. Profile filters are applied only in the
           ' local-template branch.
           If ExpertisApp.SessionDescriptor.UseReportService = UseReportServiceValue.Yes Then
               Dim data() As Byte = appService.GetReport(mReport.ReportData, ExpertisApp.SessionDescriptor.ReportExecutionMode)
               DownLoadReportNormalMode(mReport.FileName, data)
           Else
               CheckReportAndDownload()
               Dim reportManager As New Cyrinex.Expertis.Engine.ReportManager(False)
               mReport.ReportPointer = reportManager.GetReportDocument(mReport.ReportData)
               ' Len of a non-empty Entity converts to True, so profile filtering needs a
               ' non-frame report with an entity.
               If mReport.ReportType <> ReportType.ReportFrame AndAlso Len(mReport.Entity) Then
                   If mReport.ReportPointer.Database.Tables.Count > 0 Then
                       mProfileFilter = appService.GetProfileFilterReport(Me.mReport.Entity, Me.mReport.ReportPointer.Database.Tables(0).Location)
                   End If
                   If Not mProfileFilter Is Nothing Then
                       Select Case mProfileFilter.Profilefilter.FilterType
                           Case ProfileType.Standar
                               ' An existing formula is wrapped and joined with AND. For example,
                               ' {T.x}=1 becomes ({T.x}=1) AND (profile filter).
                               If Not String.IsNullOrEmpty(mReport.ReportPointer.RecordSelectionFormula) Then
                                   mReport.ReportPointer.RecordSelectionFormula = "(" + mReport.ReportPointer.RecordSelectionFormula + ")" + " AND "
                               End If
                               Dim cf As New CrystalFilterComposer(mReport.ReportPointer.Database.Tables(0).Location, Cyrinex.Expertis.Engine.ReportManager.GetReportProviderType(mReport.ReportPointer.DataSourceConnections(0)))
                               mReport.ReportPointer.RecordSelectionFormula &= "(" & Me.mProfileFilter.Profilefilter.ComposeFilter(cf, Nothing) & ")"
                           Case ProfileType.View
                               ' A View profile repoints the first table to the view.
                               ' FinalizeProcess drops that view later.
                               mReport.ReportPointer.Database.Tables(0).Location = Me.mProfileFilter.ReportViewName
                       End Select
                   End If
               End If
           End If
           ' The flag is set only for direct outputs. The viewer branch leaves it False, so
           ' cleanup waits until RepotViewerClosing runs.
           If Me.mExportOptions.ExportType = ReportExportDestinationType.DiskFile Then
               finaliceProgress = True
               mReport.ExportToDisk()
           ElseIf Me.mExportOptions.ExportType = ReportExportDestinationType.Printer Then
               finaliceProgress = True
               mReport.Print()
           ElseIf Me.mExportOptions.ExportType = ReportExportDestinationType.Mail Then
               finaliceProgress = True
               ' Mail is sent in three steps: export to a temporary disk file, show a MAPI message
               ' with that file attached, then call the report's own ExportToMail.
               CreateTemporaryFile()
               SendTemporaryFileByMail()
               mReport.ExportToMail()
           Else
               ShowReportViewer()
           End If
       Finally
           If finaliceProgress Then FinalizeProcess()
       End Try
   End Sub
   Private Sub OpenReportLightClientMode()
       Dim finaliceProgress As Boolean
       Try
           Dim appService As New BE.ApplicationService
           Dim data() As Byte = appService.GetReport(mReport.ReportData, ExpertisApp.SessionDescriptor.ReportExecutionMode)
           ' Uses the disk file name when it is non-empty, otherwise the report's file name.
           Dim filename As String = If(String.IsNullOrEmpty(Me.mExportOptions.ExportToDiskFile.DiskFileName), Me.mReport.FileName, Me.mExportOptions.ExportToDiskFile.DiskFileName)
           If Me.mExportOptions.ExportType = ReportExportDestinationType.DiskFile Then
               finaliceProgress = True
               If Me.mExportOptions.ShowExportToDiskDialog Then
                   Dim frmDialog As New SaveFileDialog
                   ' Thin mode always produces PDF, so the dialog offers only a .pdf name.
                   ' Cancelling exits, but the Finally still calls FinalizeProcess because the
                   ' flag is already set.
                   frmDialog.FileName = Path.GetFileNameWithoutExtension(filename) & ".pdf"
                   frmDialog.CheckFileExists = False
                   frmDialog.Filter = "Portable Document Format (*.pdf)|*.pdf"
                   frmDialog.Title = ExpertisApp.Traslate("Exportar como ...")
                   frmDialog.RestoreDirectory = True
                   If frmDialog.ShowDialog = DialogResult.Cancel Then Exit Sub
                   Me.mExportOptions.ExportToDiskFile.DiskFileName = frmDialog.FileName
               End If
               ' If no dialog was shown and DiskFileName is empty, the file name from above is
               ' used. A name without a directory goes to the temporary folder.
               Dim realDiskFile As String = GetDownloadFilename(If(String.IsNullOrEmpty(Me.mExportOptions.ExportToDiskFile.DiskFileName), filename, Me.mExportOptions.ExportToDiskFile.DiskFileName), ReportExportFormatType.PDF)
               WriteBytesToFile(data, realDiskFile)
           ElseIf Me.mExportOptions.ExportType = ReportExportDestinationType.Mail Then
               finaliceProgress = True
               DownLoadReportLightClientMode(filename, data)
               ' The downloaded PDF itself becomes the attachment, so FinalizeProcess deletes it
               ' through both fields.
               mTemporalMailAtachmentPath = mDownloadPath
               SendTemporaryFileByMail()
           Else
               ' Preview mode shows the PDF in a WebBrowser window. Cleanup runs when that window
               ' closes.
               DownLoadReportLightClientMode(filename, data)
               ShowWebBrowser()
           End If
       Finally
           If finaliceProgress Then FinalizeProcess()
       End Try
   End Sub

#Region "Gestión de Visores"
   Private Sub ShowReportViewer()
       Dim rv As New ReportViewer
       ' Closing the viewer triggers FinalizeProcess, which closes the report pointer that the
       ' viewer displays.
       AddHandler rv.Closing, AddressOf RepotViewerClosing
       rv.Name = mReport.ReportID.ToString
       rv.Text = mReport.Caption
       rv.MdiParent = ExpertisApp.MDIFrame
       rv.ReportManager = Me
       rv.ShowPreview()
   End Sub

   Private Sub ShowWebBrowser()
       ' Without a download path no window opens, and FinalizeProcess is not reached on this path.
       If Not String.IsNullOrEmpty(Me.mDownloadPath) Then
           Dim wb As New WebBrowser
           AddHandler wb.Closing, AddressOf RepotViewerClosing
           wb.Name = mReport.ReportID.ToString
           wb.Text = mReport.Caption
           wb.MdiParent = ExpertisApp.MDIFrame
           wb.Url = Me.mDownloadPath
           wb.Show()
           wb.WindowState = FormWindowState.Maximized
       End If
   End Sub

   ''' <summary>
   ''' Shared Closing handler for both viewer kinds.
   ''' </summary>
   Private Sub RepotViewerClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
       FinalizeProcess()
   End Sub

#End Region

#Region "Gestión de Ficheros"
   ''' <summary>
   ''' The server bytes are saved with the Crystal report extension and loaded into a new
   ''' ReportDocument, which becomes the report pointer used for output.
   ''' </summary>
   Private Sub DownLoadReportNormalMode(ByVal filename As String, ByVal data() As Byte)
       Me.mDownloadPath = GetDownloadFilename(filename, ReportExportFormatType.CrystalReport)
       WriteBytesToFile(data, Me.mDownloadPath)
       Dim cr As New CrystalDecisions.CrystalReports.Engine.ReportDocument
       cr.Load(Me.mDownloadPath)
       mReport.ReportPointer = cr
   End Sub
   ''' <summary>
   ''' A name without a directory gets a tick suffix and goes to the temporary folder. For example,
   ''' "Sales.rpt" becomes Sales_&lt;ticks&gt;&lt;ext&gt; there. A name with a directory keeps that
   ''' directory and has its extension replaced. The format's extension is supplied by
   ''' FormatTypeFileExtension.
   ''' </summary>
   Private Function GetDownloadFilename(ByVal filename As String, ByVal exportFormat As ReportExportFormatType) As String
       Dim dir As String = Path.GetDirectoryName(filename)
       Dim extension As String = ExportToDiskFileOptions.FormatTypeFileExtension(exportFormat)
       If String.IsNullOrEmpty(dir) Then
           Dim fn As String = String.Concat(Path.GetFileNameWithoutExtension(filename), "_", DateTime.Now.Ticks, extension)
           Return Path.Combine(Me.mTempDirectory, fn)
       Else
           Dim fn As String = Path.GetFileNameWithoutExtension(filename) & extension
           Return Path.Combine(dir, fn)
       End If
   End Function

   Private Sub DownLoadReportLightClientMode(ByVal filename As String, ByVal data() As Byte)
       Me.mDownloadPath = GetDownloadFilename(filename, ReportExportFormatType.PDF)
       WriteBytesToFile(data, Me.mDownloadPath)
   End Sub

   ''' <summary>
   ''' Forwards the report's export notification with this manager as sender.
   ''' </summary>
   Private Sub mReport_ReportExported(ByVal sender As Object, ByVal e As ReportExportedEventArgs) Handles mReport.ReportExported
       RaiseEvent ReportExported(Me, e)
   End Sub

   ''' <summary>
   ''' An error deleting the auxiliary records is shown to the user, and the profile view is
   ''' dropped regardless. The report pointer is closed regardless, outside the Try.
   ''' </summary>
   Private Sub FinalizeProcess()
       ' Temporary file deletion already ignores its own errors, so this handler mainly reports a
       ' failed auxiliary record deletion.
       Try
           DeleteTemporalReportFile(Me.mDownloadPath)
           DeleteTemporalReportFile(Me.mTemporalMailAtachmentPath)
           DeleteAuxiliarTableRecords()
       Catch ee As Exception
           ExpertisApp.GenerateMessage("{0}", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ee.Message)
       End Try
       Try
           ' Failures to drop the view are ignored.
           DeleteTemporalProfileFilterView()
       Catch
       End Try
       ' Clearing the pointer makes ReportSource return Nothing afterwards, and prevents a second
       ' close if this runs again.
       If Not Me.mReport.ReportPointer Is Nothing Then
           Me.mReport.ReportPointer.Close()
           Me.mReport.ReportPointer = Nothing
       End If
   End Sub
   Private Sub DeleteAuxiliarTableRecords()
       ' Only TemporaryFiles reports have auxiliary records to delete.
       If Not mReport Is Nothing AndAlso mReport.ReportType = ReportType.TemporaryFiles AndAlso Not mReport.AuxiliarTable Is Nothing Then
           Try
               Me.mReport.AuxiliarTable.DeleteData()
           Catch e As Exception
               Dim service As New BE.ApplicationService
               ' The error is rethrown with translated text, and FinalizeProcess shows it.
               Throw New Exception(ParseFormatString(service.GetMessageText("Se ha producido el siguiente error en el proceso de eliminación de registros en la tabla de impresión auxiliar: |"), e.Message))
           End Try
       End If
   End Sub
   ''' <summary>
   ''' Empty paths are skipped. A delete failure is ignored and leaves the file in place.
   ''' </summary>
   Private Sub DeleteTemporalReportFile(ByVal fullFileName As String)
       If String.IsNullOrEmpty(fullFileName) Then Exit Sub
       If File.Exists(fullFileName) Then
           Try
               File.Delete(fullFileName)
           Catch
           End Try
       End If
   End Sub

   Private Sub DeleteTemporalProfileFilterView()
       ' Runs only when a View profile supplied a view name.
       If Not Me.mProfileFilter Is Nothing AndAlso Not String.IsNullOrEmpty(Me.mProfileFilter.ReportViewName) Then
           Dim service As New BE.ApplicationService
           service.DropReportHorizontalFilterView(Me.mProfileFilter.ReportViewName)
       End If
   End Sub

   ''' <summary>
   ''' Returns the loaded Crystal document, or Nothing before loading and after FinalizeProcess.
   ''' </summary>
   Public ReadOnly Property ReportSource() As Object
       Get
           Return mReport.ReportPointer
       End Get
   End Property


#End Region

''' <summary>
''' Uses mReport.ExportOptions rather than mExportOptions. The dialog flag is forced on for this
''' export and then restored to its earlier value.
''' </summary>
Public Sub ExportToDiskFromViewer()
   Dim prev As Boolean = mReport.ExportOptions.ShowExportToDiskDialog
   mReport.ExportOptions.ShowExportToDiskDialog = True
   mReport.ExportToDisk()
   mReport.ExportOptions.ShowExportToDiskDialog = prev
End Sub
''' <summary>
''' CreateTemporaryFile sets mExportOptions to a silent disk export, and those settings remain after
''' this call.
''' </summary>
Public Sub ExportToMailFromViewer()
   Dim frm As New ExportToMailDialog
   If frm.ShowDialog = DialogResult.OK Then
       Me.mExportOptions.FormatType = frm.FormatType
       CreateTemporaryFile()
       SendTemporaryFileByMail()
       mReport.ExportToMail()
   End If
End Sub
''' <summary>
''' Forces the printer settings dialog for this print and then restores the previous flag.
''' </summary>
Public Sub PrintFromViewer()
   Dim prev As Boolean = mReport.ExportOptions.ShowPrinterSettingsDialog
   mReport.ExportOptions.ShowPrinterSettingsDialog = True
   mReport.Print()
   mReport.ExportOptions.ShowPrinterSettingsDialog = prev
End Sub
#End Region

End Class
