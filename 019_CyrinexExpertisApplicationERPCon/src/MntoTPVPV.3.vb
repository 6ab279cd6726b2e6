' Runs the sales screen of a point-of-sale form: choosing the seller and management centre,
' entering articles by code, by search or with a quantity multiplier, deleting lines, checking
' pending promotions and printing the ticket of a saved order. Articles typed in TxtCodigo go
' through ArticuloIntro, which adds them to the DataTable bound to GrdTPV and then refreshes
' promotions and totals. Printing takes the two tables returned by GenerarTicketPedidoTPV and
' either fills the shared Ticket buffer for a printer thread or writes a text file that
' PrintPageTicket reads back page by page. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.TPV.ControlTPV

Imports System.IO
Imports System.Drawing.Printing
Imports System.Threading

Partial Public Class MntoTPVPV
    Inherits SimpleMnto

    ' Obtiene el Id de la categoría de artículos de la página seleccionada del botón de categorías
    ' Obtiene el Id de la categoría de artículos de la pestaña seleccionada
    ' Estado del Formulario

    ' Tickets

#Region " Acciones de botones de la Toolbar "

    ''' <summary>
    ''' Prints only a saved order: the grid must have rows and the form must be showing loaded data,
    ''' not a new record. The current IDPedido is sent to GenerarTicketPedidoTPV through
    ''' ExpertisApp.ExecuteTask, and a Nothing result prints nothing.
    ''' </summary>
    Protected Overridable Sub Action_Imprimir()
        If Me.GrdTPV.RecordCount > 0 AndAlso Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataLoaded Then
            Dim fResult As ControlTPV.DataGeneraTicketPedidoTPV
            Dim dtResult As ControlTPV.DataResultGenerarTicketPedidoTPV

            fResult = New ControlTPV.DataGeneraTicketPedidoTPV
            fResult.IDPedido = CInt(Me.CurrentRow("IDPedido"))
            dtResult = ExpertisApp.ExecuteTask(Of ControlTPV.DataGeneraTicketPedidoTPV, ControlTPV.DataResultGenerarTicketPedidoTPV)(AddressOf ControlTPV.GenerarTicketPedidoTPV, fResult)
            If Not dtResult Is Nothing Then
                ImprimirTicketPedidoTPV(dtResult.TickectTPV, dtResult.TipoIVA)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The seller can only change between sales, while the form is on a new record with no lines in
    ''' the grid. Otherwise a warning is shown and nothing changes.
    ''' </summary>
    Protected Overridable Sub Action_CambioVendedor()
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.NewRecord AndAlso Me.GrdTPV.RecordCount = 0 Then
            Dim dResult As System.Windows.Forms.DialogResult
            Dim frm As FrmSelCentroGest
            Dim fltr As Filter

            frm = New FrmSelCentroGest
            dResult = frm.ShowDialog
            If dResult = System.Windows.Forms.DialogResult.OK Then
                ' Si no hay datos del inicio, se crea la entidad para almacenar los nuevos datos
                If Me.mDatosInicio Is Nothing Then
                    ' mDatosInicio is created lazily here, so on the first run it is built from
                    ' the dialog values alone.
                    Me.mDatosInicio = New DataPantallaInicio
                End If
                ' Se establecen los datos del inicio
                Me.mDatosInicio.IDCentroGestion = frm.CentroGestion
                Me.mDatosInicio.DescCentroGestion = frm.DescCentroGestion
                Me.mDatosInicio.IDVendedor = frm.Vendedor
                Me.mDatosInicio.DescVendedor = frm.DescVendedor
                Me.mDatosInicio.IDMaquina = frm.Maquina
                Me.mLogoEmpresa = frm.Logo

                ' mLogoEmpresa must be set before ConfigureLogo, which is called right after.
                ConfigureLogo()

                ' Se cambia el nombre del vendedor
                Me.ULblVendedor.Text = Me.mDatosInicio.DescVendedor

                ' Hacer filtro para ventas de este vendedor y de esta máquina
                fltr = New Filter
                ' FilterCriteria is replaced before Action_NuevaVenta runs: it holds the selected
                ' IDCentroGestion plus null checks on IDVendedorTPV and IDTPV.
                fltr.Add(New IsNullFilterItem("IDVendedorTPV", False))
                fltr.Add("IDCentroGestion", Me.mDatosInicio.IDCentroGestion)
                fltr.Add(New IsNullFilterItem("IDTPV", False))
                Me.FilterCriteria = fltr

                ' Nueva venta
                Action_NuevaVenta()
            ElseIf dResult = System.Windows.Forms.DialogResult.Cancel Then
                ' Cancel only raises mCerrarVentana. Any other dialog result disables MainPanel,
                ' so no sale can be entered until the setup is finished.
                Me.mCerrarVentana = True
                Exit Sub
            Else
                Me.MainPanel.Enabled = False
                ExpertisApp.GenerateMessage("Debe completar la configuración para realizar ventas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se puede cambiar el vendedor en estos momentos.|Debe terminar la venta actual o cancelarla.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns False at the first row where nothing was ordered (QPedida = 0) but
    ''' QPendientePromocion is still above zero, after telling the user. Returns True when no row
    ''' matches, including when the table is empty. Select() without arguments returns the table's
    ''' current rows, so rows already marked deleted are not checked.
    ''' </summary>
    Protected Overridable Function CheckCantidadesPromociones() As Boolean
        Dim arr() As DataRow
        Dim dr As DataRow
        Dim i As Integer
        Dim dtDatosGrid As DataTable

        dtDatosGrid = CType(Me.GrdTPV.DataSource, DataTable)
        arr = dtDatosGrid.Select()
        For i = 0 To arr.Length - 1
            dr = arr(i)

            If dr("QPedida") = 0 AndAlso dr("QPendientePromocion") > 0 Then
                ExpertisApp.GenerateMessage("Quedan productos por promocionar", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        Next

        Return True
    End Function

#Region "Impresión Ticket"

    ''' <summary>
    ''' Builds a 40-column ticket from two tables. The first row of dttickettpv gives the header and
    ''' total, each row of it gives an article line, and dtTipoIVA gives one line per tax rate.
    ''' IDCentroGestion and IDTPV are read from CurrentRow, so the order being printed must stay
    ''' current while printing runs.
    ''' </summary>
    Public Overridable Sub ImprimirTicketPedidoTPV(ByVal dttickettpv As DataTable, ByVal dtTipoIVA As DataTable)
        Dim idCentroGestion As String
        Dim idTPV As String

        If dttickettpv Is Nothing OrElse dttickettpv.Rows.Count = 0 Then
        ElseIf dtTipoIVA Is Nothing OrElse dtTipoIVA.Rows.Count = 0 Then
            Exit Sub
        Else
            idCentroGestion = CurrentRow("IDCentroGestion") & String.Empty
            idTPV = CurrentRow("IDTPV") & String.Empty

            ' When the TPVTicketsOPOS parameter is on, the text is built in the shared Ticket
            ' buffer. Otherwise it goes to a temporary file that is sent to the default printer.
            If New Parametro().TPVTicketsOPOS() Then
                Dim ThreadImpresoraTicketPedido As Thread

                ThreadImpresoraTicketPedido = New Thread(AddressOf EnviarImpresora)
                ' The buffer is emptied first so that text from an earlier ticket is not printed
                ' again.
                Me.Ticket.Remove(0, Ticket.Length)
                Dim dr As DataRow
                Dim dRows() As DataRow

                Me.Ticket.AppendLine()
                Me.Ticket.AppendLine(String.Format("{0,-23}", dttickettpv.Rows(0)("DescEmpresa"), 23))
                Me.Ticket.AppendLine(String.Format("{0,-26}", dttickettpv.Rows(0)("Direccion"), 26))
                Me.Ticket.AppendLine(String.Format("{0,-26}", dttickettpv.Rows(0)("CodPostal") & String.Empty & Space(1) & dttickettpv.Rows(0)("Poblacion") & String.Empty, 26))
                Me.Ticket.AppendLine("TELEFONO:  " & dttickettpv.Rows(0)("Telefono"))
                Me.Ticket.AppendLine("N.I.F.: " & dttickettpv.Rows(0)("Cif"))
                Me.Ticket.AppendLine()
                Me.Ticket.AppendLine("CAJA  : " & dttickettpv.Rows(0)("DescCentroGestion"))
                Me.Ticket.AppendLine("PEDIDO: " & dttickettpv.Rows(0)("NPedido"))
                Me.Ticket.AppendLine("FECHA : " & dttickettpv.Rows(0)("FechaPedido"))
                Me.Ticket.AppendLine()
                Me.Ticket.AppendLine("----------------------------------------")
                Me.Ticket.AppendLine("ARTICULO           CANT. PRECIO    TOTAL")
                Me.Ticket.AppendLine("----------------------------------------")

                dRows = dttickettpv.Select
                For Each dr In dRows
                    ' Columns are 16 + 1 + 5 + 1 + 8 + 1 + 8 = 40 characters, matching the dashed
                    ' separator. Each value is padded, then cut with Strings.Left to its width.
                    ' For example, QPedida 2 becomes " 2.00", and 123.5 becomes "123.50", cut to
                    ' "123.5".
                    Me.Ticket.AppendLine(Strings.Left(String.Format("{0,-16}", dr("DescArticulo")), 16) & " " & Strings.Left(String.Format("{0,5}", Format(dr("QPedida"), "#,0.00")), 5) & " " & _
                                         Strings.Left(String.Format("{0,8}", Format(dr("PVP"), "#,0.00")), 8) & " " & Strings.Left(String.Format("{0,8}", Format(dr("ImportePVP"), "#,0.00")), 8))
                Next
                Me.Ticket.AppendLine("----------------------------------------")
                Me.Ticket.AppendLine()
                Me.Ticket.AppendLine("   TOTAL  : " & Strings.Left(String.Format("{0,8}", Format(dttickettpv.Rows(0)("ImpTotal"), "#,0.00")), 8))
                Me.Ticket.AppendLine()
                Me.Ticket.AppendLine("IVA:        BASE     %       IVA")
                Me.Ticket.AppendLine("----------------------------------------")

                dRows = dtTipoIVA.Select
                For Each dr In dRows
                    ' The rate uses "#.00", so 4 formats as "4.00" and fills the 4-character
                    ' column exactly.
                    Me.Ticket.AppendLine("        " & Strings.Left(String.Format("{0,8}", Format(dr("BaseImponible"), "#,0.00")), 8) & "  " & Strings.Left(String.Format("{0,4}", Format(dr("factor"), "#.00")), 4) & _
                                         "  " & Strings.Left(String.Format("{0,8}", Format(dr("Importe"), "#,0.00")), 8))
                Next

                Me.Ticket.AppendLine()
                Me.Ticket.AppendLine()

                ' The thread starts only after the buffer is complete, so EnviarImpresora runs on
                ' a separate thread with the finished text.
                ThreadImpresoraTicketPedido.Start()
            Else
                Dim printDoc As PrintDocument
                Dim pathdoc As String

                ' The file name adds the centre and terminal when they are present. For example,
                ' centre "01" with no IDTPV gives ExpertisApp.Path & "\PedidoVtaTPVTicket-01.txt".
                ' PrintPageTicket rebuilds the same name from CurrentRow, so both must agree.
                pathdoc = ExpertisApp.Path & "\PedidoVtaTPVTicket"

                If Length(idCentroGestion) > 0 Then
                    pathdoc &= "-" & idCentroGestion
                End If

                If Length(idTPV) > 0 Then
                    pathdoc &= "-" & idTPV
                End If

                ' The file is deleted first because the StreamWriter below opens it in append
                ' mode. Without this, a leftover ticket would be printed before the new one.
                If File.Exists(pathdoc & ".txt") Then
                    File.Delete(pathdoc & ".txt")
                End If

                'Fichero Ticket Venta
                Dim sw As New StreamWriter(pathdoc & ".txt", True, System.Text.Encoding.Default)

                sw.WriteLine()
                sw.WriteLine(String.Format("{0,-23}", dttickettpv.Rows(0)("DescEmpresa"), 23))
                sw.WriteLine(String.Format("{0,-26}", dttickettpv.Rows(0)("Direccion"), 26))
                sw.WriteLine(String.Format("{0,-26}", dttickettpv.Rows(0)("CodPostal") & String.Empty & Space(1) & dttickettpv.Rows(0)("Poblacion") & String.Empty, 26))
                sw.WriteLine("TELEFONO:  " & dttickettpv.Rows(0)("Telefono"))
                sw.WriteLine("N.I.F.: " & dttickettpv.Rows(0)("Cif"))
                sw.WriteLine()
                sw.WriteLine("CAJA  : " & dttickettpv.Rows(0)("DescCentroGestion"))
                sw.WriteLine("PEDIDO: " & dttickettpv.Rows(0)("NPedido"))
                sw.WriteLine("FECHA : " & dttickettpv.Rows(0)("FechaPedido"))
                sw.WriteLine()
                sw.WriteLine("----------------------------------------")
                sw.WriteLine("ARTICULO           CANT. PRECIO    TOTAL")
                sw.WriteLine("----------------------------------------")

                Dim dr As DataRow
                Dim dRows() As DataRow

                dRows = dttickettpv.Select
                For Each dr In dRows
                    sw.WriteLine(Strings.Left(String.Format("{0,-16}", dr("DescArticulo")), 16) & " " & Strings.Left(String.Format("{0,5}", Format(dr("QPedida"), "#,0.00")), 5) & " " & _
                                         Strings.Left(String.Format("{0,8}", Format(dr("PVP"), "#,0.00")), 8) & " " & Strings.Left(String.Format("{0,8}", Format(dr("ImportePVP"), "#,0.00")), 8))
                Next

                sw.WriteLine("----------------------------------------")
                sw.WriteLine()
                sw.WriteLine("   TOTAL  : " & Strings.Left(String.Format("{0,8}", Format(dttickettpv.Rows(0)("ImpTotal"), "#,0.00")), 8))
                sw.WriteLine()
                sw.WriteLine("IVA:        BASE     %       IVA")
                sw.WriteLine("----------------------------------------")

                Dim drTmp As DataRow
                Dim drTmps() As DataRow

                drTmps = dtTipoIVA.Select
                For Each drTmp In drTmps
                    sw.WriteLine("        " & Strings.Left(String.Format("{0,8}", Format(drTmp("BaseImponible"), "#,0.00")), 8) & "  " & Strings.Left(String.Format("{0,4}", Format(drTmp("factor"), "#.00")), 4) & _
                                         "  " & Strings.Left(String.Format("{0,8}", Format(drTmp("Importe"), "#,0.00")), 8))
                Next
                ' The extra blank lines are printed as paper after the last text line.
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                sw.WriteLine()
                ' The writer must be closed before Print, because PrintPageTicket opens and
                ' rewrites the same file.
                sw.Close()

                printDoc = New PrintDocument
                printDoc.DefaultPageSettings.Margins.Top = 0
                printDoc.DefaultPageSettings.Margins.Left = 0
                printDoc.DefaultPageSettings.Margins.Right = 0

                ' The handler is attached only for this print job. Print raises PrintPage for each
                ' page before returning, so the handler can be removed and the file deleted
                ' straight after.
                AddHandler printDoc.PrintPage, AddressOf Me.PrintPageTicket
                printDoc.DocumentName = pathdoc & ".txt"
                printDoc.Print()
                RemoveHandler printDoc.PrintPage, AddressOf Me.PrintPageTicket

                printDoc.Dispose()

                If File.Exists(pathdoc & ".txt") Then
                    File.Delete(pathdoc & ".txt")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles one page each time it is called. It reads the whole remaining text from the ticket
    ''' file and draws it inside the margins. It measures how many characters fit and asks for
    ''' another page while text remains. Courier New is fixed-width, so the space padding of the
    ''' ticket keeps its columns aligned.
    ''' </summary>
    Protected Overridable Sub PrintPageTicket(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim idCentroGestion As String
        Dim idTPV As String
        Dim pathdoc As String = ExpertisApp.Path & "\PedidoVtaTPVTicket"
        Dim charsFitted As Integer
        Dim linesFilled As Integer
        Dim printFont As New Font("Courier New", 8)

        idCentroGestion = CurrentRow("IDCentroGestion") & String.Empty
        idTPV = CurrentRow("IDTPV") & String.Empty

        charsFitted = 0
        linesFilled = 0

        ' Determine the number of characters and lines 
        ' of text that can be printed on a page of paper.
        ' The Graphics.MeasureString() method does this nicely.
        If Length(idCentroGestion) > 0 Then
            pathdoc &= "-" & idCentroGestion
        End If

        If Length(idTPV) > 0 Then
            pathdoc &= "-" & idTPV
        End If

        ' The file is reopened on every page because it holds only the text not yet printed.
        Dim sr As New StreamReader(pathdoc & ".txt", System.Text.Encoding.Default)
        Dim text As String = sr.ReadToEnd
        sr.Close()

        ' charsFitted gets the number of characters of text that fit in the margin area. That
        ' number is the cut point for the next page.
        e.Graphics.MeasureString(text, printFont, e.MarginBounds.Size, StringFormat.GenericTypographic, _
                                 charsFitted, linesFilled)

        ' Draws as much of the text as will fit on the page.
        e.Graphics.DrawString(text, printFont, System.Drawing.Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        printFont.Dispose()
        ' Remove the portion of the text that has been printed.
        text = text.Substring(charsFitted)
        ' The file keeps only the text still to print, so the next page starts where this one ended.
        File.WriteAllText(pathdoc & ".txt", text, System.Text.Encoding.Default)
        ' An empty remainder ends the job. Otherwise PrintPage is raised again for a new page.
        e.HasMorePages = text.Length > 0
    End Sub

#End Region

    ''' <summary>
    ''' Sets up the panels for the form state. A sale shows the lower split panel and builds the
    ''' category buttons. The history state collapses that panel and clears the current category.
    ''' Any other state only hides the additional panel.
    ''' </summary>
    Protected Overridable Sub ConfigureForm()
        Me.HideAdditionalPanel = True

        Select Case Me.mStatusForm
            Case EnumStatusForm.Venta
                ' Visibilidad (Contracción) del SplitContainer
                Me.SplHeaderGrid.Panel2Collapsed = False

                ConfigureCategoriesButtons()
            Case EnumStatusForm.Historico
                ' Visibilidad (Contracción) del SplitContainer
                Me.SplHeaderGrid.Panel2Collapsed = True

                ' Se inicializa a nulas
                Me.mActualCateg = Nothing
                Me.mActualCategID = String.Empty
        End Select
    End Sub

    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Protected Overridable Sub Action_Salir()
        Me.Close()
    End Sub

    ' Se borra la fila seleccionada del grid
    Protected Overridable Sub Action_BorrarLinea()
        ' Row is -1 when no grid row is selected, so nothing is deleted then. After a deletion,
        ' RefreshQuanityAmounts recalculates quantities and amounts.
        If Me.GrdTPV.Row <> -1 Then
            Me.GrdTPV.Delete()
            RefreshQuanityAmounts()
        End If
    End Sub

    ''' <summary>
    ''' Opens the warehouse dialog for the current management centre. This requires mDatosInicio to
    ''' be set, for example by Action_CambioVendedor. When a grid line is selected, its IDArticulo
    ''' is passed so the dialog starts on that article.
    ''' </summary>
    Protected Overridable Sub Action_Almacenes()
        Dim frm As frmGestionAlmacenTPV
        Dim SelDataTPV As DataTPV

        frm = New frmGestionAlmacenTPV
        SelDataTPV = New DataTPV
        SelDataTPV.IDCentroGestion = Me.mDatosInicio.IDCentroGestion
        frm.SelDataTPV = SelDataTPV
        If Me.GrdTPV.RowCount > 0 AndAlso Me.GrdTPV.Row <> -1 Then
            frm.IDArticulo = CStr(Me.GrdTPV.GetValue("IDArticulo"))
        End If
        frm.ShowDialog()
    End Sub

#Region " Métodos y Eventos de controles"

    ''' <summary>
    ''' Runs the article search, then puts focus back in the code box for the next entry.
    ''' </summary>
    Private Sub BtnCodigo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCodigo.Click
        AbrirBusquedaArticulo()
        PosicionarArticuloIntro()
    End Sub

    ''' <summary>
    ''' Searches the Articulo entity through the AdvArticulo view. Only articles with Venta = 1 and
    ''' Activo = 1 are shown, and the user can search by code or description. On OK, the chosen code
    ''' is appended to TxtCodigo and then added as a line.
    ''' </summary>
    Protected Overridable Sub AbrirBusquedaArticulo()
        Dim CamposBuscador As List(Of DataGrdColInfo)
        Dim CamposBusqueda As List(Of String)
        Dim frm As BuscadorTPV
        Dim fltr As Filter
        Dim dt As DataTable

        frm = New BuscadorTPV
        frm.EntityName = "Articulo"
        frm.ViewName = "AdvArticulo"

        CamposBuscador = New List(Of DataGrdColInfo)
        CamposBuscador.Add(New DataGrdColInfo("IDArticulo", "Cod. Artículo", 150, True))
        CamposBuscador.Add(New DataGrdColInfo("DescArticulo", "Desc. Artículo", 300, True))
        frm.GridCols = CamposBuscador

        CamposBusqueda = New List(Of String)
        CamposBusqueda.Add("IDArticulo")
        CamposBusqueda.Add("DescArticulo")
        frm.FindCols = CamposBusqueda
        frm.CampoReferencia = "IDArticulo"

        fltr = New Filter
        fltr.Add("Venta", FilterOperator.Equal, 1)
        fltr.Add("Activo", FilterOperator.Equal, 1)
        frm.FilterResult = fltr
        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            dt = frm.Resultado
            With Me.TxtCodigo
                ' The code is appended, not assigned, so any text already in the box stays in
                ' front of it. Only the first row of the result is used.
                .Text &= dt.Rows(0)("IDArticulo")
                ' ArticuloIntro adds the line, and the following calls leave the box empty and
                ' focused.
                ArticuloIntro()
                PosicionarArticuloIntro()
                InicializarArticuloIntro()
            End With
        End If
    End Sub

#Region " Control 'TxtCodigo' "

    ''' <summary>
    ''' mblnCodigoFoco makes the reset happen only on the first focus while the flag is False. After
    ''' that, gaining focus keeps mstrNomColGrid and TxtInputData.
    ''' </summary>
    Protected Overridable Sub TxtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.GotFocus
        If Not Me.mblnCodigoFoco Then
            Me.mstrNomColGrid = String.Empty
            Me.TxtInputData.Text = String.Empty
        End If

        Me.mblnCodigoFoco = True
    End Sub

    ''' <summary>
    ''' F2 without Ctrl asks for a quantity and rewrites the box as quantity, multiplier character
    ''' and code. For example, 3 and code "A100" give "3" &amp; cnCHAR_MULTIPLICADOR &amp; "A100".
    ''' Return or Tab with text in the box adds the article and clears it. Ctrl+F2, and any other
    ''' key pressed without Ctrl, is passed to ProcessDialogKey.
    ''' </summary>
    Protected Overridable Sub txtCodArticulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.F2
                If Not e.Control Then
                    Dim dialog As MultiplicarArticulo
                    Dim dResult As System.Windows.Forms.DialogResult
                    Dim dCantidad As Double
                    Dim dArticuloIntro As DataArticuloIntro
                    Dim gest As GestionArticuloTPV

                    ClearHelpLabels()

                    dialog = New MultiplicarArticulo

                    dResult = dialog.ShowDialog()

                    If dResult = System.Windows.Forms.DialogResult.OK Then
                        dCantidad = dialog.Cantidad

                        gest = New GestionArticuloTPV
                        ' The current text is parsed first, so an existing quantity prefix is
                        ' replaced rather than doubled. When parsing gives Nothing, the text is
                        ' left unchanged.
                        dArticuloIntro = gest.LecturaArticuloCantidad(Me.TxtCodigo.Text)

                        If Not dArticuloIntro Is Nothing Then
                            Me.TxtCodigo.Text = CStr(dCantidad) & gest.cnCHAR_MULTIPLICADOR & dArticuloIntro.CodArticulo & String.Empty
                        End If
                    End If
                Else
                    ProcessDialogKey(e.KeyCode)
                End If
            Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Tab
                If Me.TxtCodigo.Text.Length > 0 Then
                    ArticuloIntro()
                    InicializarArticuloIntro()
                End If
            Case Else
                If Not e.Control Then
                    Me.ProcessDialogKey(e.KeyCode)
                End If
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Does nothing while mdtFormasPagoTPV has rows, so articles can only be added when it is
    ''' Nothing or empty. The code is parsed by LecturaArticuloCantidad, and a valid article is
    ''' inserted into the grid table for CurrentRow. An unknown code just clears the box and returns
    ''' focus to it.
    ''' </summary>
    Protected Overridable Sub ArticuloIntro()
        If Me.mdtFormasPagoTPV Is Nothing OrElse Me.mdtFormasPagoTPV.Rows.Count = 0 Then
            Dim gestionArticulo As GestionArticuloTPV
            Dim dArticuloIntro As DataArticuloIntro

            gestionArticulo = New GestionArticuloTPV

            ' Carriage returns, line feeds and tabs are removed so that a terminator typed or sent
            ' with the code does not become part of it.
            Me.TxtCodigo.Text = Replace(Me.TxtCodigo.Text, vbCr, String.Empty)
            Me.TxtCodigo.Text = Replace(Me.TxtCodigo.Text, vbLf, String.Empty)
            Me.TxtCodigo.Text = Replace(Me.TxtCodigo.Text, vbTab, String.Empty)

            If Length(Me.TxtCodigo.Text) > 0 Then
                dArticuloIntro = gestionArticulo.LecturaArticuloCantidad(Me.TxtCodigo.Text)

                If Not dArticuloIntro Is Nothing Then
                    Me.TxtCodigo.Text = dArticuloIntro.CodArticulo
                    ' Entidad is set to Ninguna before insertion, and the box is set to the plain
                    ' code, without the quantity prefix.
                    dArticuloIntro.Entidad = EnumEntidadArticulo.Ninguna
                    gestionArticulo.InsertarArticuloIntro(dArticuloIntro, CurrentRow, CType(Me.GrdTPV.DataSource, DataTable))
                    ' Promotions are checked before the totals are refreshed, so the refreshed
                    ' amounts include any promotion changes.
                    ComprobarEstadosPromocion()
                    Me.TxtCodigo.Text = String.Empty
                    PosicionarArticuloIntro()
                    RefreshQuanityAmounts()
                Else
                    Me.TxtCodigo.Text = String.Empty
                    PosicionarArticuloIntro()
                End If
            End If
        End If
    End Sub

    ' Inicializa el input de código
    Protected Overridable Sub InicializarArticuloIntro()
        ' Empties the code box without moving focus.
        Me.TxtCodigo.Text = String.Empty
    End Sub

    ' Posiciona el foco del código del artículo
    Protected Overridable Sub PosicionarArticuloIntro()
        ' SelectAll makes the next typed or scanned code replace whatever is left in the box.
        Me.TxtCodigo.Focus()
        Me.TxtCodigo.SelectAll()
    End Sub

    ''' <summary>
    ''' Turns article entry on or off. Disabling also clears any partly typed code, and the search
    ''' button always follows the state of the box.
    ''' </summary>
    Protected Overridable Sub HabilitarDeshabilitarArticuloIntro(ByVal Enabled As Boolean)
        Me.TxtCodigo.Enabled = Enabled
        If Not Me.TxtCodigo.Enabled Then
            Me.TxtCodigo.Text = String.Empty
        End If
        Me.BtnCodigo.Enabled = Enabled
    End Sub

#End Region

End Class
