' Wraps a report definition, found by alias or passed in, and sends an already loaded Crystal
' Reports document to a disk file or a printer. After each attempt it raises ReportExported with
' the outcome. The constructor resolves the report and builds its ReportData from the session
' token, the connection info and the Informes folder, then creates default export options. Most
' public properties just forward to that ReportData. ReportPointer must be assigned before
' ExportToDisk or Print do any work. The option classes below hold the caller's choices, and
' ExportToDiskFileOptions keeps the save dialog's filter order, the file extensions and the format
' types in step.
Imports System.Drawing.Printing


#If Not LIGHT Then
Public Class Report

    ''' <summary>
    ''' Raised from the Finally block of each export and print method, so listeners receive
    ''' Exported, NotExported or Error even when the call throws.
    ''' </summary>
    Public Event ReportExported(ByVal sender As Object, ByVal e As ReportExportedEventArgs)

#Region "Class Members"

    ''' <summary>
    ''' Loaded Crystal document set through ReportPointer. When it is Nothing, ExportToDisk and
    ''' Print skip all work and only report NotExported.
    ''' </summary>
    Private mReportPointer As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Holds everything about the report except the document and the header table; most public
    ''' properties read or write through it.
    ''' </summary>
    Private mReportData As ReportData
    Private mReportOptions As ReportExportOptions
    ''' <summary>
    ''' Header table for AuxiliarTable reports. Initialize creates one with LinkField copied from
    ''' the report data, and the DataSource setter can replace it.
    ''' </summary>
    Private mAuxiliarTable As ReportAuxiliarTable
    Private mDataBaseDescription As String
    Private mUtcDatetime As System.DateTime

#End Region

#Region "Class constructors"

    ''' <summary>
    ''' Resolves the report by alias through ExpertisApp.GetUserReport before running the shared
    ''' initialization.
    ''' </summary>
    Public Sub New(ByVal [alias] As String)
        Dim info As ReportInfo

        ' Len returns 0 for Nothing as well as for an empty string, so both are rejected.
        If Len([alias]) = 0 Then
            Throw New Exception(New BE.ApplicationService().GetMessageText("El Alias no puede ser nulo."))
        End If

        ' Pedimos los datos del informe
        info = ExpertisApp.GetUserReport([alias])
        ' A Nothing result covers both an unknown alias and one the user may not run; the alias is
        ' passed in to fill the "|" placeholder of the message.
        If IsNothing(info) Then
            Throw New Exception(ParseFormatString(New BE.ApplicationService().GetMessageText("No se ha encontrado el informe con el alias | o no tiene permisos para ejecutarlo."), [alias]))
        End If
        Initialize(info)
    End Sub

    ''' <summary>
    ''' Skips the alias lookup and uses the given ReportInfo as it is.
    ''' </summary>
    Public Sub New(ByVal info As ReportInfo)
        Initialize(info)
    End Sub

    ''' <summary>
    ''' Shared setup for both constructors. It takes the database description from the current
    ''' session token and points the report path at the Informes subfolder of the application path.
    ''' ReportData is then built from these plus the connection info.
    ''' </summary>
    Private Sub Initialize(ByVal info As ReportInfo)

        ' Leemos la base de datos a la que pertenecen esa entidad (suponemos que el informe no consulta múltiples DB)
        Dim tkn As TokenInfo = ExpertisApp.Token
        mDataBaseDescription = tkn.DataBase.DataBaseDescription
        ' Definimos la ruta de los informes
        Dim path As String = System.IO.Path.Combine(ExpertisApp.Path(), "Informes")
        mReportData = New ReportData(info, ExpertisApp.GetConnectionInfo(), path, mDataBaseDescription)
        mReportOptions = New ReportExportOptions()
        ' Creamos un objeto para guardar los datos de la tabla auxiliar
        ' utilizada para la inclusión del encabezado de los informes
        mAuxiliarTable = New ReportAuxiliarTable()
        ' The header table must link on the same field as the report data, so the value is copied
        ' here, right after ReportData exists.
        mAuxiliarTable.Settings.LinkField = mReportData.LinkField

        ' Stored from the ReportInfo through the Friend property, so other code in the assembly
        ' can read or change it later.
        UtcDatetime = info.UtcDateTime

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Assigned by other code in the assembly once the Crystal document is loaded; ExportToDisk and
    ''' Print operate on this object.
    ''' </summary>
    Friend Property ReportPointer() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Get
            Return mReportPointer
        End Get
        Set(ByVal Value As CrystalDecisions.CrystalReports.Engine.ReportDocument)
            mReportPointer = Value
        End Set
    End Property

    Public Property ExportOptions() As ReportExportOptions
        Get
            Return mReportOptions
        End Get
        Set(ByVal Value As ReportExportOptions)
            mReportOptions = Value
        End Set
    End Property

    Public ReadOnly Property [Alias]() As String
        Get
            Return mReportData.Alias
        End Get
    End Property

    ''' <summary>
    ''' Reads always come from ReportData. A ReportAuxiliarTable stored by the setter for an
    ''' AuxiliarTable report is not returned here but through AuxiliarTable.
    ''' </summary>
    Public Property DataSource() As Object
        Get
            Return mReportData.DataSource
        End Get
        Set(ByVal Value As Object)
            ' Only a non-Nothing value on an AuxiliarTable report is diverted. Nothing, or any
            ' value for other report types, goes to ReportData.DataSource.
            If (mReportData.ReportType = ReportType.AuxiliarTable) And (Not IsNothing(Value)) Then
                ' The caller's object replaces the one created in Initialize, so its LinkField is
                ' whatever the caller set, not the value copied there.
                If TypeOf Value Is ReportAuxiliarTable Then
                    ' Hay que tener en cuenta que el tipo de datos de entrada
                    ' es el mismo en caso de informes con y sin tabla auxiliar.
                    ' Por otra parte, los informes con tabla auxiliar no pueden
                    ' tener como origen de datos una tabla interna.
                    mAuxiliarTable = CType(Value, ReportAuxiliarTable)
                Else
                    Throw New Exception(New BE.ApplicationService().GetMessageText("El tipo de dato no es válido como origen de datos de un informe de tipo tabla auxiliar."))
                End If
            Else
                mReportData.DataSource = Value
            End If
        End Set
    End Property

    Public Property RecordSelectionFormula() As String
        Get
            Return mReportData.RecordSelectionFormula()
        End Get
        Set(ByVal value As String)
            mReportData.RecordSelectionFormula = value
        End Set
    End Property

    Public ReadOnly Property Filter() As Engine.Filter
        Get
            Return mReportData.Filter
        End Get
    End Property

    Public ReadOnly Property Formulas() As ReportDesignObjects.Formulas
        Get
            Return mReportData.Formulas
        End Get
    End Property

    Public ReadOnly Property Parameters() As Engine.ReportDesignObjects.Parameters
        Get
            Return mReportData.Parameters
        End Get
    End Property

    Public ReadOnly Property SortFields() As Engine.ReportDesignObjects.SortFields
        Get
            Return mReportData.SortFields
        End Get
    End Property

    Public ReadOnly Property FileName() As String
        Get
            Return mReportData.FileName
        End Get
    End Property

    Public ReadOnly Property Path() As String
        Get
            Return mReportData.Path
        End Get
    End Property

    Public ReadOnly Property FilePath() As String
        Get
            Return mReportData.FilePath
        End Get
    End Property

    Public ReadOnly Property ReportID() As Guid
        Get
            Return mReportData.ReportID
        End Get
    End Property

    Public Property Caption() As String
        Get
            Return mReportData.Caption
        End Get
        Set(ByVal Value As String)
            mReportData.Caption = Value
        End Set
    End Property

    Public ReadOnly Property ReportType() As ReportType
        Get
            Return mReportData.ReportType
        End Get
    End Property

    Public ReadOnly Property LinkField() As String
        Get
            Return mReportData.LinkField
        End Get
    End Property

    Public ReadOnly Property PrinterName() As String
        Get
            Return mReportData.PrinterName
        End Get
    End Property

    Public ReadOnly Property Subreports() As ReportDesignObjects.Subreports
        Get
            Return mReportData.Subreports
        End Get
    End Property

    Public Property ProcessID() As System.Guid
        Get
            Return mReportData.ProcessID
        End Get
        Set(ByVal Value As System.Guid)
            mReportData.ProcessID = Value
        End Set
    End Property

    Friend ReadOnly Property Entity() As String
        Get
            Return mReportData.Entity
        End Get
    End Property

    Friend Property AuxiliarTable() As ReportAuxiliarTable
        Get
            Return mAuxiliarTable
        End Get
        Set(ByVal value As ReportAuxiliarTable)
            mAuxiliarTable = value
        End Set
    End Property

    Friend Property UtcDatetime() As System.DateTime
        Get
            Return mUtcDatetime
        End Get
        Set(ByVal value As System.DateTime)
            mUtcDatetime = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Writes the document to a file. The name and format come either from a save dialog or from
    ''' ExportOptions.ExportToDiskFile and FormatType, and a missing extension is added from the
    ''' format. Crystal's options are then set for a disk destination with format-specific settings,
    ''' and Export runs. The outcome is Exported, NotExported on cancel or with no document, or
    ''' Error when anything throws; the exception is rethrown after the event.
    ''' </summary>
    Friend Sub ExportToDisk()
        Dim Cancelado As Boolean
        Dim PathInicial As String
        Dim exportResult As ReportExportStatus

        ' Stays NotExported unless Export completes, so a cancelled dialog or a missing document
        ' reports NotExported.
        exportResult = ReportExportStatus.NotExported
        ' Saved so the Finally block can restore the working directory whatever the outcome.
        PathInicial = System.Environment.CurrentDirectory

        Try
            If Not mReportPointer Is Nothing Then
                Dim DiskFileName As String
                Dim FormatType As ReportExportFormatType
                Dim FileSaveDialog As SaveFileDialog
                Dim FileExtension As String
                ' Copiamos el valor por defecto de FormatType
                FormatType = mReportOptions.FormatType
                ' This flag is set either directly or through ReportExportOptions.PromptUser.
                If mReportOptions.ShowExportToDiskDialog Then
                    ' Se ha de mostrar un SaveFileDialog para pedir el path y nombre del fichero
                    ' de destino. El formato es elegido por el usuario.
                    DiskFileName = System.IO.Path.GetFileNameWithoutExtension(mReportData.FileName)
                    ' Mostramos el cuadro de diálogo que nos permite seleccionar un archivo.
                    FileSaveDialog = New SaveFileDialog

                    ' The dialog starts with the report file name stripped of its extension.
                    FileSaveDialog.FileName = DiskFileName
                    FileSaveDialog.CheckFileExists = False
                    FileSaveDialog.Filter = ExportToDiskFileOptions.FileDialogFilter
                    ' Preselects the filter for the configured format. ExcelRecord shares .xls
                    ' with Excel and HTML40 shares .html with HTML32, so those two formats
                    ' preselect entries 2 and 4.
                    FileSaveDialog.FilterIndex = ExportToDiskFileOptions.FileDialogFilterIndex(FormatType)
                    FileSaveDialog.Title = ExpertisApp.Traslate("Exportar como ...")
                    FileSaveDialog.RestoreDirectory = True

                    If FileSaveDialog.ShowDialog() = DialogResult.OK Then
                        ' The chosen filter entry, not the typed extension, decides the format:
                        ' entry 6 gives PDF even if the typed name ends in .doc.
                        FormatType = ExportToDiskFileOptions.FileDialogFormatType(FileSaveDialog.FilterIndex)
                        DiskFileName = FileSaveDialog.FileName
                    Else
                        Cancelado = True
                    End If
                Else
                    ' No se ha de mostrar ningún SaveFileDialog. Usamos los valores de las propiedades.
                    ' En este caso la aplicación ya debe de haber especificado un formato. Miramos
                    ' si los datos son correctos.
                    DiskFileName = mReportOptions.ExportToDiskFile.DiskFileName
                    ' GetFileName yields an empty name for Nothing or for a path ending in a
                    ' separator, and such targets are rejected here.
                    If Len(System.IO.Path.GetFileName(DiskFileName)) = 0 Then
                        Throw New Exception(New BE.ApplicationService().GetMessageText("Ha ocurrido el siguiente error en el proceso de exportación del informe. No se ha especificado el archivo de destino."))
                    End If
                    ' A bare name such as "informe.pdf" has an empty directory part, for which
                    ' Directory.Exists returns False. The configured name must therefore include
                    ' an existing folder.
                    If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(DiskFileName)) Then
                        Throw New Exception(ParseFormatString(New BE.ApplicationService().GetMessageText("La ruta '|' no existe."), System.IO.Path.GetDirectoryName(DiskFileName)))
                    End If
                    Cancelado = False
                End If

                ' Realizamos la exportación del informe
                ' =====================================
                If Not Cancelado Then
                    ' Calculamos la extensión del archivo de destino
                    FileExtension = System.IO.Path.GetExtension(DiskFileName)

                    ' Without the dialog, FormatType comes from ExportOptions, whose default is
                    ' PDF unless the caller set NoFormat.
                    If FormatType = ReportExportFormatType.NoFormat Then
                        ' El formato de exportación no ha sido especificado.
                        Cancelado = True
                        Throw New Exception(New BE.ApplicationService().GetMessageText("Ha ocurrido el siguiente error en el proceso de exportación del informe. No se especificado ningún formato para el archivo de destino."))
                    End If
                    ' Example: "C:\out\informe" with PDF becomes "C:\out\informe.pdf". A name that
                    ' already has any extension is left untouched, even if it does not match the
                    ' format.
                    If Len(FileExtension) = 0 Then
                        ' Los datos de exportación no incluyen la extensión del archivo
                        ' de destino. La calculamos y se la añadimos
                        FileExtension = ExportToDiskFileOptions.FormatTypeFileExtension(FormatType)
                        DiskFileName = DiskFileName & FileExtension
                    End If

                    ' Fijamos los parámetros de la exportación del informe
                    Dim crExportOptions As CrystalDecisions.Shared.ExportOptions
                    crExportOptions = mReportPointer.ExportOptions()
                    crExportOptions.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                    ' The local enum is converted to Crystal's format type by numeric value, so
                    ' each ReportExportFormatType value must equal the matching Crystal value for
                    ' the right format to be written.
                    crExportOptions.ExportFormatType = FormatType
                    With crExportOptions
                        .DestinationOptions = New CrystalDecisions.Shared.DiskFileDestinationOptions
                        CType(.DestinationOptions, CrystalDecisions.Shared.DiskFileDestinationOptions).DiskFileName = DiskFileName
                    End With

                    ' Específicamente para informes EXCEL (puros) y HTML
                    Select Case FormatType
                        ' Plain Excel clears FormatOptions so Crystal uses its own settings for
                        ' that format.
                        Case ReportExportFormatType.Excel
                            crExportOptions.FormatOptions = Nothing
                        ' Data-only Excel keeps object formatting, page header and footer, column
                        ' alignment and relative positions, and writes summaries as worksheet
                        ' functions.
                        Case ReportExportFormatType.ExcelRecord
                            ' El formato es sólo datos
                            Dim excelOptions As New CrystalDecisions.Shared.ExcelDataOnlyFormatOptions
                            excelOptions.ExportObjectFormatting = True
                            excelOptions.ExportPageHeaderAndPageFooter = True
                            excelOptions.MaintainColumnAlignment = True
                            excelOptions.MaintainRelativeObjectPosition = True
                            excelOptions.UseWorksheetFunctionsForSummaries = True
                            crExportOptions.FormatOptions = excelOptions
                        Case ReportExportFormatType.HTML40, ReportExportFormatType.HTML32
                            Dim htmlOptions As New CrystalDecisions.Shared.HTMLFormatOptions
                            ' HTML output uses the target file's folder as the base folder and the
                            ' full target path as the file name.
                            htmlOptions.HTMLBaseFolderName = System.IO.Path.GetDirectoryName(DiskFileName)
                            htmlOptions.HTMLFileName = DiskFileName
                            crExportOptions.FormatOptions = htmlOptions
                    End Select
                    ' Generamos el archivo de salida
                    If Not Cancelado Then
                        mReportPointer.Export()
                        exportResult = ReportExportStatus.Exported
                    End If
                End If

            End If
        Catch
            ' Any failure, including the validation messages above, is reported as Error and then
            ' rethrown to the caller.
            exportResult = ReportExportStatus.Error
            Throw
        Finally
            ' Restores the directory saved at the start, since the save dialog may change it; only
            ' then does the event fire with the final status.
            System.Environment.CurrentDirectory = PathInicial
            OnReportExported(New ReportExportedEventArgs(mReportData.Alias, ReportExportDestinationType.DiskFile, exportResult))
        End Try
    End Sub

    Friend Sub ExportToMail()
        Dim exportResult As ReportExportStatus

        exportResult = ReportExportStatus.NotExported

        Try
            Exit Sub

        Catch eException As CrystalDecisions.CrystalReports.Engine.InvalidArgumentException
            exportResult = ReportExportStatus.NotExported
        Catch
            exportResult = ReportExportStatus.Error
            Throw
        Finally
            OnReportExported(New ReportExportedEventArgs(mReportData.Alias, ReportExportDestinationType.Mail, exportResult))
        End Try
    End Sub

    ''' <summary>
    ''' Prints the document. It starts from new printer settings with the report's own print options
    ''' copied in, then applies any configured printer and the copies, collation and page range from
    ''' ExportOptions.PrintSettings. The user can optionally adjust these in a print dialog before
    ''' the job is sent. Status handling and the event follow the same pattern as ExportToDisk.
    ''' </summary>
    Friend Sub Print()
        Dim exportResult As ReportExportStatus

        exportResult = ReportExportStatus.NotExported

        Try
            If Not mReportPointer Is Nothing Then
                Dim crPrintOptions As CrystalDecisions.CrystalReports.Engine.PrintOptions
                Dim PrinterSettings As PrinterSettings
                Dim PrintDialog As PrintDialog
                Dim bCancelado As Boolean

                ' Establecemos los opciones de impresión del informe
                crPrintOptions = mReportPointer.PrintOptions()
                ' A new PrinterSettings targets the system default printer until PrinterName is
                ' changed.
                PrinterSettings = New Printing.PrinterSettings
                ' The report's print options are copied in first, so the values applied afterwards
                ' from ExportOptions take precedence.
                crPrintOptions.CopyTo( _
                    PrinterSettings, PrinterSettings.DefaultPageSettings)

                ' An empty PrinterName keeps the default printer. A name that is not installed
                ' leaves IsValid False and is reported by name.
                If Len(mReportOptions.PrintSettings.PrinterName) > 0 Then
                    ' Antes de nada, miramos si la impresora existe
                    PrinterSettings.PrinterName = mReportOptions.PrintSettings.PrinterName
                    If Not PrinterSettings.IsValid Then
                        Throw New Exception( _
                            ParseFormatString(New BE.ApplicationService().GetMessageText("La impresora | no se reconoce en el equipo de impresión."), _
                            Quoted(mReportOptions.PrintSettings.PrinterName)))
                    End If
                End If

                ' Also stops the job when no printer name is configured and there is no usable
                ' default printer.
                If Not PrinterSettings.IsValid Then
                    Throw New Exception( _
                        New BE.ApplicationService().GetMessageText("No se ha establecido ninguna impresora válida."))
                End If

                ' Copiamos los valores de PrintOptions en las propiedades de PrinterSettings
                ' Collated
                If PrinterSettings.Collate <> mReportOptions.PrintSettings.Collated Then
                    ' Collation and copies come from PrintOptions, whose setters already force at
                    ' least one copy and no collation for a single copy.
                    PrinterSettings.Collate = mReportOptions.PrintSettings.Collated
                End If
                ' Copies
                If PrinterSettings.Copies <> mReportOptions.PrintSettings.Copies Then
                    PrinterSettings.Copies = CShort(mReportOptions.PrintSettings.Copies)
                End If
                ' FromPage
                If mReportOptions.PrintSettings.StartPage > 0 Then
                    ' Page limits apply only when positive; the default of 0 leaves the printer's
                    ' own range in place.
                    PrinterSettings.FromPage = mReportOptions.PrintSettings.StartPage
                End If
                ' ToPage
                If mReportOptions.PrintSettings.EndPage > 0 Then
                    PrinterSettings.ToPage = mReportOptions.PrintSettings.EndPage
                End If

                bCancelado = False
                If mReportOptions.ShowPrinterSettingsDialog Then
                    ' Mostramos el cuadro de impresión
                    PrintDialog = New PrintDialog
                    ' The extended dialog style is used only when the process runs as 64-bit.
                    PrintDialog.UseEXDialog = ExpertisApp.IsRunningInX64

                    ' Incorporamos los datos de la impresora al cuadro de diálogo
                    PrintDialog.PrinterSettings = PrinterSettings

                    ' The user can narrow the job to a page range but cannot print to file or
                    ' print a selection.
                    PrintDialog.AllowPrintToFile = False
                    PrintDialog.AllowSelection = False
                    PrintDialog.AllowSomePages = True
                    ' Any result other than OK, including closing the dialog, skips printing and
                    ' leaves the status NotExported.
                    If Not (PrintDialog.ShowDialog() = DialogResult.OK) Then
                        bCancelado = True
                    End If
                End If

                ' En caso de que no se haya cancelado, imprimimos el informe
                If Not bCancelado Then
                    Try
                        ' If the call with True as the last argument throws, it is retried once
                        ' with False. A failure of the retry reaches the outer Catch and is
                        ' reported as Error.
                        mReportPointer.PrintToPrinter(PrinterSettings, PrinterSettings.DefaultPageSettings, True)
                    Catch
                        mReportPointer.PrintToPrinter(PrinterSettings, PrinterSettings.DefaultPageSettings, False)
                    End Try
                    exportResult = ReportExportStatus.Exported
                End If

            End If
        Catch
            exportResult = ReportExportStatus.Error
            Throw
        Finally
            OnReportExported(New ReportExportedEventArgs(mReportData.Alias, ReportExportDestinationType.Printer, exportResult))
        End Try
    End Sub

#End Region

#Region "Class internal methods"

    ''' <summary>
    ''' All three export and print routes call this from their Finally blocks; an override should
    ''' call the base version to keep the event raised.
    ''' </summary>
    Protected Overridable Sub OnReportExported(ByVal e As ReportExportedEventArgs)
        RaiseEvent ReportExported(Me, e)
    End Sub

    Friend ReadOnly Property ReportData() As ReportData
        Get
            Return mReportData
        End Get
    End Property

#End Region

End Class


#Region " Report export options "

''' <summary>
''' Keeps the save dialog filter, the per-format extensions and the filter index mapping together.
''' Entries in FileDialogFilter are numbered 1 to 8 in concatenation order, and FileDialogFormatType
''' relies on that order, so adding or moving a filter means updating both.
''' </summary>
Public NotInheritable Class ExportToDiskFileOptions

    Private Const FilterSeparator As String = "|"
    Private Const AllFilesFileDialogFilter As String = "All files (*.*)|*.*"
    Private Const CrystalFileDialogFilter As String = "Crystal Report (*.rpt)|*.rpt"
    Private Const ExcelFileDialogFilter As String = "Excel (*.xls)|*.xls"
    Private Const ExcelRecordFileDialogFilter As String = "Datos Excel (*.xls)|*.xls"
    Private Const HTML32FileDialogFilter As String = "HTML 3.2 (*.html)|*.html"
    Private Const HTML40FileDialogFilter As String = "HTML 4.0 (*.html)|*.html"
    Public Const PDFFileDialogFilter As String = "Portable Document Format (*.pdf)|*.pdf"
    Private Const RTFFileDialogFilter As String = "Rich Text (*.rtf)|*.rtf"
    Private Const WordFileDialogFilter As String = "Microsoft Word file(*.doc)|*.doc"
    ''' <summary>
    ''' Joined with "|" into description and pattern pairs: eight pairs, sixteen parts in all.
    ''' AllFilesFileDialogFilter is not included.
    ''' </summary>
    Public Const FileDialogFilter As String = _
        CrystalFileDialogFilter + FilterSeparator + _
        ExcelFileDialogFilter + FilterSeparator + _
        ExcelRecordFileDialogFilter + FilterSeparator + _
        HTML32FileDialogFilter + FilterSeparator + _
        HTML40FileDialogFilter + FilterSeparator + _
        PDFFileDialogFilter + FilterSeparator + _
        RTFFileDialogFilter + FilterSeparator + _
        WordFileDialogFilter

    Public Const CrystalReportExtension As String = ".rpt"
    Public Const ExcelExtension As String = ".xls"
    Public Const HTML32Extension As String = ".html"
    Public Const HTML40Extension As String = ".html"
    Public Const PDFExtension As String = ".pdf"
    Public Const RTFExtension As String = ".rtf"
    Public Const WordExtension As String = ".doc"

#Region "Class members"

    Private mDiskFileName As String

#End Region

#Region "Class constructor"

    Friend Sub New()

    End Sub

#End Region

#Region "Class properties"

    Public Property DiskFileName() As String
        Get
            Return mDiskFileName
        End Get
        Set(ByVal Value As String)
            mDiskFileName = Value
        End Set
    End Property

#End Region

#Region "Class methods"

    ''' <summary>
    ''' Returns the 1-based filter entry whose pattern matches the extension. Example: ".pdf" is
    ''' checked against ".rpt", ".xls", ".xls", ".html" and ".html", then matches the sixth pair and
    ''' returns 6. An empty extension returns 1, and an extension matching no pair runs the loop to
    ''' its end and returns 9.
    ''' </summary>
    Friend Shared Function FileDialogFilterIndex(ByVal extension As String) As Integer
        Dim filters() As String
        Dim ndx As Integer

        ' Por defecto es el primer elemento del FilterIndex
        ndx = 1
        If Len(extension) = 0 Then Return ndx

        ' Parseamos el valor de FileDialogFilter
        filters = Split(FileDialogFilter, FilterSeparator, -1, CompareMethod.Text)
        ' Split puts descriptions at even positions and patterns at odd ones, so stepping by 2
        ' from 1 visits only patterns. Substring(1) drops the leading "*", so "*.pdf" compares as
        ' ".pdf".
        For i As Integer = 1 To UBound(filters) Step 2
            If extension = filters(i).Substring(1) Then
                ' La extensión está en esta posición: la retornamos y salimos
                Return ndx
            End If
            ndx += 1
        Next
        Return ndx
    End Function

    ''' <summary>
    ''' Maps the format to its extension and then looks up the filter entry. Unlisted formats such
    ''' as NoFormat fall back to entry 1. Because the search returns the first match, ExcelRecord
    ''' resolves to 2 and HTML40 to 4.
    ''' </summary>
    Friend Shared Function FileDialogFilterIndex(ByVal formatType As ReportExportFormatType) As Integer
        Dim extension As String

        Select Case formatType
            Case ReportExportFormatType.CrystalReport
                extension = CrystalReportExtension
            Case ReportExportFormatType.Excel
                extension = ExcelExtension
            Case ReportExportFormatType.ExcelRecord
                extension = ExcelExtension
            Case ReportExportFormatType.HTML32
                extension = HTML32Extension
            Case ReportExportFormatType.HTML40
                extension = HTML40Extension
            Case ReportExportFormatType.PDF
                extension = PDFExtension
            Case ReportExportFormatType.RTF
                extension = RTFExtension
            Case ReportExportFormatType.WordForWindows
                extension = WordExtension
            Case Else
                Return 1
        End Select
        Return FileDialogFilterIndex(extension)
    End Function

    ''' <summary>
    ''' Gives the extension that ExportToDisk appends when the target name has none. NoFormat and
    ''' other unlisted types give an empty string, so nothing is appended.
    ''' </summary>
    Public Shared Function FormatTypeFileExtension(ByVal type As ReportExportFormatType) As String
        Select Case type
            Case ReportExportFormatType.CrystalReport
                Return CrystalReportExtension
            Case ReportExportFormatType.Excel
                Return ExcelExtension
            Case ReportExportFormatType.ExcelRecord
                Return ExcelExtension
            Case ReportExportFormatType.HTML32
                Return HTML32Extension
            Case ReportExportFormatType.HTML40
                Return HTML40Extension
            Case ReportExportFormatType.PDF
                Return PDFExtension
            Case ReportExportFormatType.RTF
                Return RTFExtension
            Case ReportExportFormatType.WordForWindows
                Return WordExtension
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Inverse of the filter order: 1 is Crystal Report through 8 is Word. Any other index returns
    ''' NoFormat, which ExportToDisk rejects.
    ''' </summary>
    Friend Shared Function FileDialogFormatType(ByVal filterIndex As Integer) As ReportExportFormatType
        Dim type As ReportExportFormatType

        type = ReportExportFormatType.NoFormat
        Select Case filterIndex
            Case 1
                type = ReportExportFormatType.CrystalReport
            Case 2
                type = ReportExportFormatType.Excel
            Case 3
                type = ReportExportFormatType.ExcelRecord
            Case 4
                type = ReportExportFormatType.HTML32
            Case 5
                type = ReportExportFormatType.HTML40
            Case 6
                type = ReportExportFormatType.PDF
            Case 7
                type = ReportExportFormatType.RTF
            Case 8
                type = ReportExportFormatType.WordForWindows
        End Select
        Return type
    End Function

#End Region

End Class

''' <summary>
''' Plain holder for mail recipients, subject and body; its setters store the values unchanged.
''' </summary>
Public NotInheritable Class ExportToMailOptions

#Region "Class members"

    Private mMailCCList As String
    Private mMailMessage As String
    Private mMailSubject As String
    Private mMailToList As String

#End Region

#Region "Class constructor"

    Friend Sub New()

    End Sub

#End Region

#Region "Class properties"

    Public Property MailCCList() As String
        Get
            Return mMailCCList
        End Get
        Set(ByVal Value As String)
            mMailCCList = Value
        End Set
    End Property

    Public Property MailMessage() As String
        Get
            Return mMailMessage
        End Get
        Set(ByVal Value As String)
            mMailMessage = Value
        End Set
    End Property

    Public Property MailSubject() As String
        Get
            Return mMailSubject
        End Get
        Set(ByVal Value As String)
            mMailSubject = Value
        End Set
    End Property

    Public Property MailToList() As String
        Get
            Return mMailToList
        End Get
        Set(ByVal Value As String)
            mMailToList = Value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Printer choice, copies, collation and page range applied by Report.Print. The setters enforce at
''' least one copy and a start page not after the end page.
''' </summary>
Public NotInheritable Class PrintOptions

#Region "Class members"

    Private mPrinterName As String
    Private mCopies As Integer
    Private mCollated As Boolean
    Private mStartPage As Integer
    Private mEndPage As Integer

#End Region

#Region "Class constructor"

    ''' <summary>
    ''' One copy by default; both page limits start at 0, meaning unset.
    ''' </summary>
    Friend Sub New()
        mCopies = 1
    End Sub

#End Region

#Region "Class properties"

    Public Property PrinterName() As String
        Get
            Return mPrinterName
        End Get
        Set(ByVal Value As String)
            mPrinterName = Value
        End Set
    End Property

    Public Property Copies() As Integer
        Get
            Return mCopies
        End Get
        Set(ByVal Value As Integer)
            ' Zero or negative copy counts are stored as 1.
            If Value <= 0 Then
                Value = 1
            End If
            mCopies = Value
        End Set
    End Property

    ''' <summary>
    ''' A value greater than EndPage is refused with a warning message and the old value is kept.
    ''' Because EndPage starts at 0, it must be set first. Setting StartPage to 2 while EndPage is 0
    ''' leaves StartPage at 0, whereas setting EndPage to 5 and then StartPage to 2 succeeds.
    ''' </summary>
    Public Property StartPage() As Integer
        Get
            Return mStartPage
        End Get
        Set(ByVal Value As Integer)
            Dim oldValue As Integer

            oldValue = mStartPage
            mStartPage = Value
            If mStartPage > mEndPage Then
                mStartPage = oldValue
                ExpertisApp.GenerateMessage("El valor de la página inicial es mayor que el de la página final.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Refused in the same way when it would fall below StartPage: with StartPage 3, setting
    ''' EndPage to 2 keeps the old EndPage.
    ''' </summary>
    Public Property EndPage() As Integer
        Get
            Return mEndPage
        End Get
        Set(ByVal Value As Integer)
            Dim oldValue As Integer

            oldValue = mEndPage
            mEndPage = Value
            If mStartPage > mEndPage Then
                mEndPage = oldValue
                ExpertisApp.GenerateMessage("El valor de la página inicial es mayor que el de la página final.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Forced to False while Copies is 1, so Copies must be set before Collated. Raising Copies
    ''' afterwards does not turn back on a True that was refused earlier.
    ''' </summary>
    Public Property Collated() As Boolean
        Get
            Return mCollated
        End Get
        Set(ByVal Value As Boolean)
            If mCopies = 1 Then
                mCollated = False
            Else
                mCollated = Value
            End If
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Holds what Report needs for an export or print: destination and format, window state, the three
''' dialog switches, and the disk, mail and print sub-options. The sub-options are created once in
''' the constructor and exposed read-only, so callers edit them in place.
''' </summary>
Public NotInheritable Class ReportExportOptions

#Region "Class members"

    Private mPromptUser As Boolean
    Private mWindowState As FormWindowState
    Private mExportType As ReportExportDestinationType
    Private mFormatType As ReportExportFormatType
    Private mExportToDiskFile As ExportToDiskFileOptions
    Private mExportToMail As ExportToMailOptions
    Private mPrintSettings As PrintOptions
    Private mShowExportToDiskDialog As Boolean
    Private mShowPrinterSettingsDialog As Boolean
    Private mShowExportToMailDialog As Boolean

#End Region

#Region "Class constructor"

    ''' <summary>
    ''' Defaults are no destination, PDF format and a normal window, with all dialog switches off.
    ''' </summary>
    Friend Sub New()
        MyBase.New()
        mExportToDiskFile = New ExportToDiskFileOptions
        mExportToMail = New ExportToMailOptions
        mPrintSettings = New PrintOptions
        mExportType = ReportExportDestinationType.NoDestination
        mFormatType = ReportExportFormatType.PDF
        mWindowState = FormWindowState.Normal
    End Sub

#End Region

#Region "Class properties"

    Public Property WindowState() As FormWindowState
        Get
            Return mWindowState
        End Get
        Set(ByVal Value As FormWindowState)
            mWindowState = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this overwrites all three Show...Dialog flags. Set individual flags afterwards to
    ''' mix prompted and silent paths.
    ''' </summary>
    Public Property PromptUser() As Boolean
        Get
            Return mPromptUser
        End Get
        Set(ByVal Value As Boolean)
            mPromptUser = Value
            mShowPrinterSettingsDialog = mPromptUser
            mShowExportToMailDialog = mPromptUser
            mShowExportToDiskDialog = mPromptUser
        End Set
    End Property

    Public Property ShowPrinterSettingsDialog() As Boolean
        Get
            Return mShowPrinterSettingsDialog
        End Get
        Set(ByVal Value As Boolean)
            mShowPrinterSettingsDialog = Value
        End Set
    End Property

    Public Property ShowExportToMailDialog() As Boolean
        Get
            Return mShowExportToMailDialog
        End Get
        Set(ByVal Value As Boolean)
            mShowExportToMailDialog = Value
        End Set
    End Property

    Public Property ShowExportToDiskDialog() As Boolean
        Get
            Return mShowExportToDiskDialog
        End Get
        Set(ByVal Value As Boolean)
            mShowExportToDiskDialog = Value
        End Set
    End Property

    Public Property ExportType() As ReportExportDestinationType
        Get
            Return mExportType
        End Get
        Set(ByVal Value As ReportExportDestinationType)
            mExportType = Value
        End Set
    End Property

    Public Property FormatType() As ReportExportFormatType
        Get
            Return mFormatType
        End Get
        Set(ByVal Value As ReportExportFormatType)
            mFormatType = Value
        End Set
    End Property

    Public ReadOnly Property ExportToDiskFile() As ExportToDiskFileOptions
        Get
            Return mExportToDiskFile
        End Get
    End Property

    Public ReadOnly Property ExportToMail() As ExportToMailOptions
        Get
            Return mExportToMail
        End Get
    End Property

    Public ReadOnly Property PrintSettings() As PrintOptions
        Get
            Return mPrintSettings
        End Get
    End Property

#End Region

End Class

#End Region
#End If
