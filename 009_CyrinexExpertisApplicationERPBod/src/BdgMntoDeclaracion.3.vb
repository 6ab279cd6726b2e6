' Drives the declaration maintenance form's row actions: loading movements into the current
' declaration, exporting its report to PDF on disk or as an Outlook attachment, opening linked
' source documents, and exporting grids to Excel. Every action reads the current header row
' (IDDeclaracion, IDModelo, the date range), so a declaration must be selected first. The PDF path
' runs GetArchivoConPath, which uses GetPrefijoPDF for the file name, then GenerarFicheroPDF,
' which uses GetAliasPDF for the report; both choices depend on the program alias that opened the
' form. Option Compare Text makes string comparisons in this file case-insensitive, including the
' Select Case checks on that alias.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.Windows.forms
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.BodegaModelos.CSmartEnum
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Partial Public Class BdgMntoDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' These model grids are declared WithEvents so that handlers in other parts of the class can
    ''' bind to them with Handles clauses.
    ''' </summary>
    Public WithEvents GridModeloINFOVI As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridModeloINFOVITotales As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents AdvIDDeclaracionAnterior As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblDeclaracionAnterior As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents GridModeloRegEmbotelladoTotales As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridModeloRegEntradasSalidasVinoTotales As Cyrinex.Expertis.Engine.UI.Grid

#Region "Eventos"
    ''' <summary>
    ''' Asks for movement types in a dialog, then loads movements for the current declaration's
    ''' model and date range. Nothing happens if the dialog is cancelled.
    ''' </summary>
    Protected Overridable Sub AccionCargarMovimientos()
        Using frm As New frmCargarMovimientos
        frm.IDModelo = CStr(Me.CurrentRow("IDModelo"))
        If frm.ShowDialog() = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            ' The arguments pack the declaration key, the model, the FechaDesde–FechaHasta range
            ' and the types chosen in the dialog. CDate and CStr throw if those header fields are
            ' DBNull.
            Dim oDatos As New BdgDeclaracionCabecera.DataCargarMov(Me.CurrentRow("IDDeclaracion"), _
                                                                   CStr(Me.CurrentRow("IDModelo")), _
                                                                   CDate(Me.CurrentRow("FechaDesde")), _
                                                                   CDate(Me.CurrentRow("FechaHasta")), _
                                                                   frm.IDTipos)

            ' The load runs through ExpertisApp.ExecuteTask with the packed data. The wait cursor
            ' is restored only after this call returns.
            ExpertisApp.ExecuteTask(Of BdgDeclaracionCabecera.DataCargarMov)(AddressOf BdgDeclaracionCabecera.CargarMovimientos, oDatos)
            Me.Cursor = Cursors.Default

            ExpertisApp.GenerateMessage("Proceso finalizado.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

            ' Requery reloads the form so the rows just loaded appear in its grids.
            Me.Requery.InvokeOnClick()
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Asks the user for a folder, writes the PDF there, then offers to open it with the shell's
    ''' default handler. A cancelled folder dialog gives Nothing, so the length check skips
    ''' everything.
    ''' </summary>
    Protected Overridable Sub AccionEnviarPDF()
        Dim ArchivoConPath As String = GetArchivoConPath()
        If Length(ArchivoConPath) > 0 Then
            GenerarFicheroPDF(ArchivoConPath)
            If ExpertisApp.GenerateMessage("Fichero generado. ¿Desea abrirlo?", _
                                           Windows.Forms.MessageBoxButtons.YesNo, _
                                           Windows.Forms.MessageBoxIcon.Question) _
               = Windows.Forms.DialogResult.Yes Then
                Dim myInfo As New ProcessStartInfo(ArchivoConPath)
                myInfo.WindowStyle = ProcessWindowStyle.Maximized
                Process.Start(myInfo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the PDF to a fixed path under the application folder, attaches it to a new Outlook
    ''' mail and then deletes the file.
    ''' </summary>
    Protected Overridable Sub AccionEnviarPDFOutlook()
        Dim ArchivoConPath As String = GetArchivoConPath(True)
        If Length(ArchivoConPath) > 0 Then
            'generarlo como fichero
            If IO.File.Exists(ArchivoConPath) Then
                IO.File.Delete(ArchivoConPath)
            End If
            GenerarFicheroPDF(ArchivoConPath)

            'cargarlo en outlook
            Dim data As New Cyrinex.Expertis.IntegracionOffice.IntegracionOutlook.dataCorreo
            data.RutaAttachments = ArchivoConPath
            ' The subject is the translated prefix followed by the bare file name, for example the
            ' prefix plus eight date digits plus ".pdf".
            data.Subject = ExpertisApp.Traslate("Envío del Libro ") & IO.Path.GetFileName(ArchivoConPath)
            Cyrinex.Expertis.IntegracionOffice.IntegracionOutlook.NuevoCorreo(data)

            'borrarlo
            IO.File.Delete(ArchivoConPath)
        End If
    End Sub

    ''' <summary>
    ''' Exports the report for the current declaration to ArchivoConPath as a PDF. It does nothing
    ''' unless both the report alias and the path are non-empty.
    ''' </summary>
    Protected Overridable Sub GenerarFicheroPDF(ByVal ArchivoConPath As String)
        Dim aliasLibro As String = GetAliasPDF()

        If Length(aliasLibro) > 0 Then
            If Length(ArchivoConPath) > 0 Then
                Dim oRpt As New Report(aliasLibro)
                Dim f As New Filter()
                ' The filter limits the report to the current row's IDDeclaracion.
                f.Add(New FilterItem("IDDeclaracion", Me.CurrentRow("IDDeclaracion")))
                oRpt.Filter.Add(f)
                oRpt.ExportOptions.ExportType = ReportExportDestinationType.DiskFile
                oRpt.ExportOptions.FormatType = ReportExportFormatType.PortableDocFormat
                oRpt.ExportOptions.ExportToDiskFile.DiskFileName = ArchivoConPath
                ExpertisApp.OpenReport(oRpt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the form's program alias to its report alias. Five model aliases are covered; any other
    ''' alias falls through and returns Nothing, and GenerarFicheroPDF then skips the export.
    ''' </summary>
    Protected Overridable Function GetAliasPDF() As String
        Select Case Me.ProgramInfo.Alias
            Case General.cnALIAS_MODELO_ENTRADAS_SALIDAS
                Return General.cnALIAS_RPT_MODELO_ENTRADAS_SALIDAS
            Case General.cnALIAS_MODELO_REG_EMBOTELLADO
                Return General.cnALIAS_RPT_MODELO_REG_EMBOTELLADO
            Case General.cnALIAS_MODELO_PROC_ELABORACION
                Return General.cnALIAS_RPT_MODELO_PROC_ELABORACION
            Case General.cnALIAS_MODELO_MOV_PRODUCTOS
                Return General.cnALIAS_RPT_MODELO_MOV_PRODUCTOS
            Case General.cnALIAS_MODELO_PRACT_ENOLOGICAS
                Return General.cnALIAS_RPT_MODELO_PRACT_ENOLOGICAS
            Case Else
        End Select
    End Function

    ''' <summary>
    ''' Maps the program alias to a file-name prefix. The entradas/salidas alias has a report in
    ''' GetAliasPDF but no case here, so its files are named by the date alone.
    ''' </summary>
    Protected Overridable Function GetPrefijoPDF() As String
        Select Case Me.ProgramInfo.Alias
            Case General.cnALIAS_MODELO_REG_EMBOTELLADO
                Return General.cnPREFIJO_PDF_MODELO_REG_EMBOTELLADO
            Case General.cnALIAS_MODELO_PROC_ELABORACION
                Return General.cnPREFIJO_PDF_MODELO_PROC_ELABORACION
            Case General.cnALIAS_MODELO_MOV_PRODUCTOS
                Return General.cnPREFIJO_PDF_MODELO_MOV_PRODUCTOS
            Case General.cnALIAS_MODELO_PRACT_ENOLOGICAS
                Return General.cnPREFIJO_PDF_MODELO_PRACT_ENOLOGICAS
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Builds the PDF path as prefix + Today formatted as yyyyMMdd + ".pdf". For example, a prefix
    ''' P on a given day gives P followed by eight digits, year then month then day. In Outlook mode
    ''' the folder is ExpertisApp.Path() and no dialog is shown; otherwise the user picks a folder
    ''' starting at the Desktop.
    ''' </summary>
    Protected Overridable Function GetArchivoConPath(Optional ByVal Outlook As Boolean = False) As String
        Dim stName As String = GetPrefijoPDF()
        If Outlook Then
            Dim stRoot As String = stName & Format(Today, "yyyyMMdd")
            Dim RutaPath As String = ExpertisApp.Path()

            Dim stPath As String = RutaPath & "\" & stRoot
            Return stPath & ".pdf"
        Else
            Dim oDlg As New FolderBrowserDialog
            oDlg.RootFolder = Environment.SpecialFolder.Desktop
            If oDlg.ShowDialog() = DialogResult.OK Then
                Dim stRoot As String = oDlg.SelectedPath & "\" & stName & Format(Today, "yyyyMMdd")
                Return stRoot & ".pdf"
            End If
        End If
        ' Reached only when the folder dialog is cancelled. Callers treat Nothing as "no path".
        Return Nothing
    End Function

    ''' <summary>
    ''' The AccionAbrir* methods share one pattern. An empty or zero key returns at once; otherwise
    ''' any open instance of the target form is closed and the form is reopened with a filter on the
    ''' key, so the form shows the requested record.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo(ByVal IDArticulo As String)
        If Length(IDArticulo) = 0 Then Exit Sub
        Const _FORM As String = "MARTICULO"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, New StringFilterItem("IDArticulo", FilterOperator.Equal, IDArticulo), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirDAA(ByVal IDDAA As Guid)
        If IDDAA.Equals(Guid.Empty) Then Exit Sub
        Const _FORM As String = "BDGDAA"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, New FilterItem("IDDaa", FilterOperator.Equal, IDDAA), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirAlbaran(ByVal IDAlbaran As Int32)
        If IDAlbaran = 0 Then Exit Sub
        Const _FORM As String = "MALB"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, New FilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirEntradaVino(ByVal NDocumento As Int32)
        If NDocumento = 0 Then Exit Sub
        Const _FORM As String = "BDGENTVIN"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, New FilterItem("NEntrada", FilterOperator.Equal, NDocumento), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirEntradaUva(ByVal NEntrada As String)
        If Length(NEntrada) = 0 Then Exit Sub
        Const _FORM As String = "BDGENTR"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, New FilterItem("NEntrada", FilterOperator.Equal, NEntrada), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirOperacion(ByVal NOperacion As String)
        If Length(NOperacion) = 0 Then Exit Sub
        Const _FORM As String = "BDGOPERCN"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, New FilterItem("NOperacion", FilterOperator.Equal, NOperacion), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompra(ByVal IDAlbaran As Int32)
        If IDAlbaran = 0 Then Exit Sub
        Const _FORM As String = "MALBCMALBC"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, New FilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Unlike the other open actions, the stock form gets the key through the Hashtable parameter
    ''' as IDMovimiento, not through a filter item.
    ''' </summary>
    Protected Overridable Sub AccionAbrirMovimiento(ByVal NMovimiento As Int32)
        If NMovimiento = 0 Then Exit Sub
        Dim ht As New Hashtable
        ht("IDMovimiento") = NMovimiento
        Const _FORM As String = "MSTOCK"

        If ExpertisApp.IsFormOpen(_FORM) Then
            ExpertisApp.CloseForm(_FORM)
        End If
        ExpertisApp.OpenForm(_FORM, Nothing, ht, Nothing)
    End Sub

    ''' <summary>
    ''' Exports the grid's rows to Excel only when the grid exists, has a data source and that
    ''' source has at least one row. The DirectCast requires the data source to be a DataTable.
    ''' </summary>
    Protected Overridable Sub AccionExportarExcel(ByVal g As Grid)
        If Not (g Is Nothing) AndAlso Not (g.DataSource Is Nothing) AndAlso DirectCast(g.DataSource, DataTable).Rows.Count > 0 Then
            Util.DataTableToExcel(g.DataSource)
        End If
    End Sub

    ''' <summary>
    ''' Sets column defaults so that new rows typed into a model grid belong to the current model
    ''' and declaration. Optional columns get defaults only if the grid has them, and
    ''' ClaveDeclaracion is copied only when a model is selected in advIDModelo.
    ''' </summary>
    Protected Overridable Sub LoadDefaultValuesModelo(ByVal g As Grid)
        If Not Me.CurrentRow Is Nothing Then
            g.Columns("IDModelo").DefaultValue = Me.CurrentRow("IDModelo")
            g.Columns("IDDeclaracion").DefaultValue = Me.CurrentRow("IDDeclaracion")
            If g.Columns.Contains("TipoDocumento") Then g.Columns("TipoDocumento").DefaultValue = enumBdgTipoDocumento.Ninguno
            If g.Columns.Contains("ClaseMovimiento") Then g.Columns("ClaseMovimiento").DefaultValue = enumBdgClaseMovimiento.cmFinMasivo
            If g.Columns.Contains("ClaveDeclaracion") AndAlso advIDModelo.SelectedRow IsNot Nothing Then g.Columns("ClaveDeclaracion").DefaultValue = advIDModelo.SelectedRow.Item("ClaveDeclaracion")
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides each "open document" command in context menu 2 for the grid's current row.
    ''' Each command is visible only when TipoDocumento matches its document type and the key column
    ''' that action uses is non-empty.
    ''' </summary>
    Protected Overridable Sub VisibilidadAccionesGridComunes(ByVal g As Grid)
        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.DAA AndAlso Length(g.GetValue("IDDocumentoGuid")) > 0 Then
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_DAA).IsVisible = True
        Else
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_DAA).IsVisible = False
        End If

        ' Both sales and purchase albaranes use IDDocumentoInt, so TipoDocumento alone decides
        ' which open command appears.
        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.Albaran AndAlso Length(g.GetValue("IDDocumentoInt")) > 0 Then
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ALBARAN).IsVisible = True
        Else
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ALBARAN).IsVisible = False
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.AlbaranCompra AndAlso Length(g.GetValue("IDDocumentoInt")) > 0 Then
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ALBARAN_COMPRA).IsVisible = True
        Else
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ALBARAN_COMPRA).IsVisible = False
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.EntradaVino AndAlso Length(g.GetValue("NDocumento")) > 0 Then
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ENTRADA_VINO).IsVisible = True
        Else
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ENTRADA_VINO).IsVisible = False
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.EntradaUva AndAlso Length(g.GetValue("NDocumento")) > 0 Then
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ENTRADA_UVA).IsVisible = True
        Else
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ENTRADA_UVA).IsVisible = False
        End If

        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.Operacion AndAlso Length(g.GetValue("NDocumento")) > 0 Then
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_OPERACION).IsVisible = True
        Else
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_OPERACION).IsVisible = False
        End If

        ' A CargaDescarga row opens the stock movement, whose number is read from IDDocumentoInt.
        If g.GetValue("TipoDocumento") = enumBdgTipoDocumento.CargaDescarga AndAlso Length(g.GetValue("IDDocumentoInt")) > 0 Then
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_MOVIMIENTO).IsVisible = True
        Else
            g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_MOVIMIENTO).IsVisible = False
        End If

        ' Grids without an IDArticulo column leave the article command's visibility unchanged.
        If g.Columns.Contains("IDArticulo") Then
            If Length(g.GetValue("IDArticulo")) > 0 Then
                g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ARTICULO).IsVisible = True
            Else
                g.UiCommandManager1.ContextMenus(2).Commands.Item(cnABRIR_ARTICULO).IsVisible = False
            End If
        End If
    End Sub
#End Region

End Class
