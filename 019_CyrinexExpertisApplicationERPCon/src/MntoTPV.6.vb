' Prints point-of-sale tickets and runs the sale screen's entry and total logic. DesglosarImporte
' groups the grid lines by VAT type and computes the base, VAT and equivalence surcharge shown in
' the total labels. The article-entry methods move scanned or searched codes from TxtCodigo into
' the sale lines. Each print method either passes the generated ticket text to a thread that
' drives a receipt printer, or writes a text file that a PrintDocument handler reads page by page.
' textoPendienteImpresion carries leftover text between pages, and lockImpresion lets only one
' receipt-printer thread use MyDataTPV.Ticket at a time.
Option Compare Text

Imports System.IO
Imports System.Text
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.TPV.ControlTPV
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI.WinControls

Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets

Partial Public Class MntoTPV
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones "

    Public WithEvents BtnCodigo As Cyrinex.Expertis.Engine.UI.Button

    ''' <summary>
    ''' Text still to print on the next page; Nothing means the next page must read the ticket file
    ''' from the start.
    ''' </summary>
    Private textoPendienteImpresion As String
    ''' <summary>
    ''' Shared by every print thread started by the three print methods, so the ticket stored in
    ''' MyDataTPV.Ticket is not overwritten by another thread while it is printed.
    ''' </summary>
    Private ReadOnly lockImpresion As New Object

#End Region

#Region " Subs "


    ''' <summary>
    ''' Returns the ticket total and fills the base, VAT and surcharge labels. An empty or missing
    ''' grid table shows 0.00 in all three labels and returns 0.
    ''' </summary>
    Protected Overridable Function DesglosarImporte() As Double
        Dim bEsIVAImcluido As Boolean
        Dim dImporteTotal As Double = 0
        Dim dBaseImponibleTotal As Double
        Dim dBruto As Double = 0

        Dim dIVATotal As Double
        dBaseImponibleTotal = 0
        dIVATotal = 0


        Dim t As DataTable = CType(Me.GrdTPV.DataSource, DataTable)


        Dim oListDBI As DataBaseImponible()

        If Not IsNothing(t) AndAlso t.Rows.Count > 0 Then
            oListDBI = New DataBaseImponible() {}
            Dim dr As DataRow
            Dim oDbi As DataBaseImponible

            ' Rows are read sorted by VAT type, and rows with no VAT type are skipped. Each VAT
            ' type gets one group, found by a linear search and otherwise appended by growing the
            ' array by one slot.
            For Each dr In t.Select(Nothing, "IDTipoIVA")

                If Length(dr("IDTipoIva")) > 0 Then


                    Dim IDTipoIVA As String = CStr(dr("IDTipoIva"))
                    oDbi = Nothing

                    'Buscamos si ya existe una agrupacion con ese IDTipoIVA
                    Dim i As Integer
                    For i = 0 To oListDBI.Length - 1
                        If oListDBI(i).IDTipoIva = IDTipoIVA Then oDbi = oListDBI(i)
                    Next

                    If oDbi Is Nothing Then

                        ReDim Preserve oListDBI(oListDBI.Length)
                        oDbi = New DataBaseImponible(IDTipoIVA)
                        oListDBI(oListDBI.Length - 1) = oDbi

                    End If

                    ' A line with a nonzero VAT-inclusive price adds that gross price to
                    ' ImporteIVA. Any other line adds its net Importe to BaseImponible, so one
                    ' group can hold both gross and net amounts.
                    If dr("ImportePVP") <> 0 Then
                        oDbi.ImporteIVA += dr("ImportePVP")
                    Else
                        oDbi.BaseImponible += dr("Importe")
                    End If

                End If

            Next

            lblImpRE.Text = CStr(0)

            Dim dbi As DataBaseImponible
            For Each dbi In oListDBI

                Dim drTIVA() As DataRow = MyDataTPV.MTiposIVA.Select("IDTipoIVA = '" & dbi.IDTipoIva & "'")

                ' The VAT type must exist in MTiposIVA, because the first matching row is read
                ' with no check.
                Dim dFactor As Double = CDbl(drTIVA(0)("Factor"))
                If dbi.ImporteIVA <> 0 Then

                    bEsIVAImcluido = True

                    ' For gross amounts, the VAT share is taken out of the gross. Example with 121
                    ' gross at factor 21: 121 - 12100/121 = 21 VAT, then base = 0 + 121 - 21 =
                    ' 100. Despite its name, dBaseImponible holds the VAT amount.
                    Dim dBaseImponible As Double = xRound(dbi.ImporteIVA - (dbi.ImporteIVA * 100) / (100 + dFactor), Me.MyDataTPV.NDecimalesImporte)
                    dbi.BaseImponible = xRound(dbi.BaseImponible + dbi.ImporteIVA - xRound(dBaseImponible, Me.MyDataTPV.NDecimalesImporte), Me.MyDataTPV.NDecimalesImporte)
                    dbi.ImporteIVA = dBaseImponible


                Else
                    ' For net amounts, VAT is added on the base, e.g. base 100 at factor 21 gives
                    ' 21.
                    dbi.ImporteIVA = dbi.ImporteIVA + xRound(dbi.BaseImponible * dFactor / 100, Me.MyDataTPV.NDecimalesImporte)

                End If

                dBaseImponibleTotal += dbi.BaseImponible
                dIVATotal += dbi.ImporteIVA

                Dim dRE As Double = 0
                ' The surcharge is applied only when the current header has TieneRE. Example: base
                ' 100 with IVARE 5.2 gives 5.2, rounded to the configured decimals, and is added
                ' to dBruto.
                If CBool(Nz(CurrentRow("TieneRE"), False)) Then
                    dRE = xRound((dbi.BaseImponible * Nz(drTIVA(0)("IVARE"), 0)) / 100, Me.MyDataTPV.NDecimalesImporte)
                    dBruto += dRE

                End If

                ' Once any group had gross amounts, the flag stays set for the rest of the loop.
                ' From then on the total is the grid's ImportePVP sum, rounded to 2 decimals, plus
                ' the surcharge collected so far, instead of the running base + VAT + surcharge.
                If Not bEsIVAImcluido Then
                    dImporteTotal += dbi.BaseImponible + dbi.ImporteIVA + dRE
                Else
                    dImporteTotal = Nz(Math.Round(Me.GrdTPV.GetTotal(Me.GrdTPV.Columns("ImportePVP"), Janus.Windows.GridEX.AggregateFunction.Sum), 2), 0) + dBruto
                End If

            Next

            Me.lblImpRE.Text = Format(dBruto, "#0.00")

            Me.LblBI.Text = Format(dBaseImponibleTotal, "#0.00")
            Me.LblIVA.Text = Format(dIVATotal, "#0.00")


            Return dImporteTotal

        Else
            Me.lblImpRE.Text = Format(dBruto, "#0.00")

            Me.LblBI.Text = Format(dBaseImponibleTotal, "#0.00")
            Me.LblIVA.Text = Format(dIVATotal, "#0.00")


            Return 0

        End If


    End Function

    Protected Overridable Sub ShowActualNAlbaran()
        ' Appending String.Empty turns a DBNull resource into empty text. The resource is also
        ' copied into the new-header row when one exists.
        Me.ULblTicket.Text = CStr(Me.CurrentRow("NAlbaran"))

        Me.ulblRecurso.Text = CStr(Me.CurrentRow("IDRecurso") & String.Empty)
        If Not MyDataTPV Is Nothing AndAlso Not MyDataTPV.HeaderNewRow Is Nothing AndAlso MyDataTPV.HeaderNewRow.Rows.Count > 0 Then
            MyDataTPV.HeaderNewRow.Rows(0)("IDRecurso") = Me.ulblRecurso.Text
        End If

    End Sub


    Protected Overridable Sub GetContadorTPV()
        Dim cont As String = String.Empty
        ' A provisional counter takes priority over the configured sales-note counter. If neither
        ' is set, nothing changes.
        If Length(MyDataTPV.IDContadorProvisional) > 0 Then
            cont = MyDataTPV.IDContadorProvisional
        ElseIf Length(MyDataTPV.IDContadorAlbaranVentaTPV) <> 0 Then
            cont = MyDataTPV.IDContadorAlbaranVentaTPV
        End If
        If Length(cont) > 0 Then
            Dim dtCont As DataTable

            ' Loads the counters of the sales-note header entity and looks for the chosen counter
            ' by ID. On a match, its provisional value becomes the next note number. The
            ' new-header row must already hold a row.
            dtCont = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Contador.CounterDt, GetType(AlbaranVentaCabecera).Name)
            Dim r As DataRow() = dtCont.Select("IDContador = '" & cont & "'")
            If Not IsNothing(r) AndAlso r.Length > 0 Then

                Me.MyDataTPV.HeaderNewRow.Rows(0)("IDContador") = cont
                Me.MyDataTPV.HeaderNewRow.Rows(0)("NAlbaran") = r(0)("ValorProvisional")
            End If
        End If

    End Sub

    Protected Overridable Sub ShowNAlbaranContador()

        ' The next note number is asked for by cost centre, seller and machine, and the returned
        ' text is shown as the ticket number.
        Dim de As New DataGetNAlbaranCont(Me.MyDataTPV.IDCentroGestion, Me.MyDataTPV.IDVendedor, Me.MyDataTPV.IDMaquina)
        Me.ULblTicket.Text = ExpertisApp.ExecuteTask(Of DataGetNAlbaranCont, String)(AddressOf GetNAlbaranContador, de)
    End Sub


    Protected Overridable Sub VisualizarTicketsAparcados()

        Dim frmMostrarTK As New frmTicketsAparcados
        Dim tpvinfo As New ClsTPVInfo()

        tpvinfo.CentroGestion = Me.MyDataTPV.IDCentroGestion
        tpvinfo.Caja = Me.MyDataTPV.IDMaquina

        ' The parked-tickets dialog receives the centre, till and, when a new header exists, its
        ' resource.
        If Not Me.MyDataTPV.HeaderNewRow Is Nothing AndAlso Me.MyDataTPV.HeaderNewRow.Rows.Count > 0 Then
            tpvinfo.IDRecurso = CType(MyDataTPV.HeaderNewRow.Rows(0)("IDRecurso") & String.Empty, String)
        End If

        frmMostrarTK.TPVInfo = tpvinfo
        ' On OK, the dialog's ModoBusquedaAlbaran value is used as the IDAlbaran to load.
        If frmMostrarTK.ShowDialog() = DialogResult.OK Then
            'Recuperamos la Información del formulario de Apararcados
            tpvinfo = frmMostrarTK.TPVInfo

            'Mostramos ventana del dataset de albaranes P
            Me.GotoRecord(DataProviderActions.FilterByFilter, New FilterItem("IDAlbaran", FilterOperator.Equal, tpvinfo.ModoBusquedaAlbaran), Nothing)

            'Posicionamos en el Grid
            If Not Me.GrdTPV.DataSource Is Nothing AndAlso CType(Me.GrdTPV.DataSource, DataTable).Rows.Count > 0 Then
                CType(Me.GrdTPV.DataSource, DataTable).DefaultView.RowFilter = Nothing
                ' Hides message lines that hang from a parent line. Lines of any other type, and
                ' messages with no parent, stay visible.
                CType(Me.GrdTPV.DataSource, DataTable).DefaultView.RowFilter = "TipoLineaAlbaran <> " & eTipoLineaAlbaran.Mensaje & " OR IDLineaPadre IS NULL"
            End If

            Me.PosicionarArticuloIntro()
            Me.CheckAparcarButton()

        End If

    End Sub

    Protected Overridable Sub ArticuloIntro()

        ' Articles are accepted only while no payment method has been entered and the invoice
        ' counter still equals its original value.
        If Me.MyDataTPV.MFormasPagoTPV Is Nothing OrElse _
       (Me.MyDataTPV.MFormasPagoTPV.Rows.Count = 0 AndAlso Me.MyDataTPV.IDContadorFacturaVentaTPV = Me.MyDataTPV.IDContadorFacturaVentaOriginTPV) Then
            Dim art As New GestionArticuloTPV
            Dim oDataArticuloIntro As DataArticuloIntro

            'Limpiamos la cadena del articulo
            Me.TxtCodigo.Text = Strings.Replace(Me.TxtCodigo.Text, vbCr, String.Empty)
            Me.TxtCodigo.Text = Strings.Replace(Me.TxtCodigo.Text, vbLf, String.Empty)
            Me.TxtCodigo.Text = Strings.Replace(Me.TxtCodigo.Text, vbTab, String.Empty)

            If Length(Me.TxtCodigo.Text) > 0 Then
                ' LecturaArticuloCantidad splits the text into article code and quantity. A result
                ' of Nothing clears the box and returns focus to it.
                oDataArticuloIntro = art.LecturaArticuloCantidad(Me.TxtCodigo.Text)

                If Not oDataArticuloIntro Is Nothing Then
                    ' An article that already has a lot breakdown is not inserted again. The
                    ' message has two '|' marks, matched by the two extra arguments: the article
                    ' code and a line break.
                    If Not Me.ComprobarLoteArticulo(oDataArticuloIntro.CodArticulo) Then
                        Me.MostrarTextoDisplay(oDataArticuloIntro.CodArticulo & " " & oDataArticuloIntro.Cantidad.ToString)
                        Me.TxtCodigo.Text = oDataArticuloIntro.CodArticulo
                        oDataArticuloIntro.Entidad = EnumEntidadArticulo.Articulo
                        oDataArticuloIntro.TipoLineaPorDefecto = MyDataTPV.MTipoLinea

                        ' After inserting the line, the focus, quantities, promotion states and
                        ' park button are refreshed in that order.
                        art.InsertarArticuloIntro(oDataArticuloIntro, Me.CurrentRow, CType(Me.GrdTPV.DataSource, DataTable))

                        Me.PosicionarArticuloIntro()
                        Me.RefreshQuanityAmounts()
                        Me.ComprobarEstadosPromocion()
                        Me.CheckAparcarButton()
                    Else
                        Dim sMensaje As String = "El artículo | tiene desglose de lotes previo.|Borre los lotes para poder modificar la cantidad."
                        ExpertisApp.GenerateMessage(sMensaje, MessageBoxButtons.OK, MessageBoxIcon.Information, oDataArticuloIntro.CodArticulo, vbNewLine)
                        Me.TxtCodigo.Text = String.Empty
                        Me.PosicionarArticuloIntro()
                    End If
                Else
                    Me.TxtCodigo.Text = String.Empty
                    Me.PosicionarArticuloIntro()
                End If
            End If
        End If

    End Sub

    Protected Overridable Sub InicializarArticuloIntro()
        Me.TxtCodigo.Text = String.Empty
        Me.TxtInputData.Text = String.Empty
    End Sub

    Protected Overridable Sub PosicionarArticuloIntro()
        Me.TxtCodigo.Focus()
        Me.TxtCodigo.DeselectAll()
        ' Puts the caret at the end of the text, so further typing appends to the code.
        Me.TxtCodigo.Select(Me.TxtCodigo.Text.Length, 0)
    End Sub

    Protected Overridable Sub PosicionarGrid()

        Dim bEsTK As Boolean = True
        If Me.GrdTPV.RowCount > 0 Then
            Me.GrdTPV.Focus()
            Me.GrdTPV.Row = 0
            ' bEsTK is always True, so ticket rows go to the PVP column and non-ticket rows go to
            ' the Precio column. An empty grid leaves focus unchanged.
            Select Case CBool(Me.CurrentRow("Ticket"))
                Case False
                    Me.GrdTPV.Col = Me.GrdTPV.Columns("Precio").Index
                Case bEsTK
                    Me.GrdTPV.Col = Me.GrdTPV.Columns("PVP").Index
            End Select
        Else
            Exit Sub
        End If

    End Sub

    Protected Overridable Sub HabilitarDeshabilitarArticuloIntro(ByVal Enabled As Boolean)
        TxtCodigo.Enabled = Enabled
        ' Disabling the entry also clears any partly typed code.
        If TxtCodigo.Enabled = False Then TxtCodigo.Text = String.Empty
        BtnCodigo.Enabled = Enabled
    End Sub

    Protected Overridable Sub AbrirBusquedaArticulo()

        Dim frmBuscador As New BuscadorTPV
        frmBuscador.EntityName = "Articulo"
        frmBuscador.ViewName = "AdvArticulo"

        ' The result grid shows code and description, and the search matches code, description or
        ' barcode.
        Dim Columns As New List(Of DataGrdColInfo)
        Columns.Add(New DataGrdColInfo("IDArticulo", "Cod. Artículo", 150, True))
        Columns.Add(New DataGrdColInfo("DescArticulo", "Desc. Artículo", 500, True))
        frmBuscador.GridCols = Columns

        Dim FindCols As New List(Of String)
        FindCols.Add("IDArticulo")
        FindCols.Add("DescArticulo")
        FindCols.Add("CodigoBarras")
        frmBuscador.FindCols = FindCols

        frmBuscador.CampoReferencia = "IDArticulo"

        ' Only articles that are for sale, active and visible in the point of sale are offered.
        Dim f As New Filter()
        f.Add("Venta", FilterOperator.Equal, 1)
        f.Add("Activo", FilterOperator.Equal, 1)
        f.Add("VisibleTPV", FilterOperator.Equal, 1)
        frmBuscador.FilterResult = f

        frmBuscador.PermitirCaracteresEspeciales = True

        If frmBuscador.ShowDialog() = DialogResult.OK Then
            Dim dt As DataTable
            dt = frmBuscador.Resultado

            ' The chosen code is appended to the text already in the box and then processed as if
            ' it had been typed. Both input boxes are cleared afterwards.
            Me.TxtCodigo.Text &= dt.Rows(0)("IDArticulo")

            Me.ArticuloIntro()
            Me.PosicionarArticuloIntro()
            Me.InicializarArticuloIntro()

        End If

    End Sub

    'Funciones para impresión 

    Public Overridable Sub ImprimirTicketTPV(ByVal dttickettpv As DataTable, ByVal dtFormasCobro As DataTable, ByVal dtTipoIVA As DataTable, ByVal IntPuntosVentas As Integer, ByVal IntPuntosTotales As Integer, ByVal StrIDTarjeta As String)

        ' Bundles the ticket tables, loyalty points, card, ticket flag and the amounts paid,
        ' handed over and returned as change into one object for the ticket generators.
        Dim oInfoImprimirTicket As New InfoImprimirTicket(dttickettpv, dtFormasCobro, dtTipoIVA, IntPuntosVentas, IntPuntosTotales, StrIDTarjeta, CType(Me.CurrentRow("Ticket"), Boolean), MyDataTPV.PagoTotal, MyDataTPV.PagoEntregado, MyDataTPV.PagoCambio)

        ' On the OPOS path the ticket text is handed to the print thread, which stores it in
        ' MyDataTPV.Ticket because EnviarImpresora reads it from there. Printing runs off the UI thread.
        If MyDataTPV.TicketTPVOPOS Then
            Dim Thread As New Threading.Thread( _
            New Threading.ParameterizedThreadStart(AddressOf EnviarImpresoraTicket))
            Thread.Start(TicketTPV.ImprimirOPOS(oInfoImprimirTicket))
        Else

            ' The file name is built from the app folder, the centre and the machine, e.g. centre
            ' C1 and machine M2 give AlbaranVtaTPVTicket-C1-M2.txt. PrintPageTicket rebuilds this
            ' same name, so both places must stay in step.
            Dim nombre As String = ExpertisApp.Path() + "\AlbaranVtaTPVTicket"
            If Length(Me.MyDataTPV.IDCentroGestion) > 0 Then
                nombre &= "-" & Me.MyDataTPV.IDCentroGestion
            End If
            If Length(Me.MyDataTPV.IDMaquina) > 0 Then
                nombre &= "-" & Me.MyDataTPV.IDMaquina
            End If

            ' Any old file is removed before ImprimirTXT writes the new ticket.
            If File.Exists(nombre & ".txt") Then File.Delete(nombre & ".txt")
            TicketTPV.ImprimirTXT(nombre, oInfoImprimirTicket)

            Dim dImpresion As New System.Drawing.Printing.PrintDocument()
            dImpresion.DefaultPageSettings.Margins.Top = 0
            dImpresion.DefaultPageSettings.Margins.Left = 0
            dImpresion.DefaultPageSettings.Margins.Right = 0
            AddHandler dImpresion.PrintPage, AddressOf PrintPageTicket
            dImpresion.DocumentName = nombre & ".txt"
            ' Cleared before Print, so the first page reads the fresh file instead of text left by
            ' an earlier job.
            textoPendienteImpresion = Nothing
            ' Print raises PrintPage once per page and returns after the last page. Only then are
            ' the handler detached and the temporary file deleted.
            dImpresion.Print()

            RemoveHandler dImpresion.PrintPage, AddressOf PrintPageTicket
            dImpresion.Dispose()

            If File.Exists(nombre & ".txt") Then File.Delete(nombre & ".txt")
        End If
    End Sub

    Protected Overridable Sub EnviarImpresora()
        Try
            Dim printer As New Impresora
            ' The printer is opened with 1000 and cut with 90. Finally closes it even when
            ' printing fails. Any exception from opening, printing or closing is caught and
            ' discarded, so it never reaches the caller or the print thread.
            printer.Open(1000)
            Try
                printer.Imprimir(MyDataTPV.Ticket.ToString, MyDataTPV.RutaLogoTicket)
                printer.Cortar(90)
            Finally
                printer.close()
            End Try
        Catch ex As Exception

        End Try
    End Sub

    Private Sub EnviarImpresoraTicket(ByVal ticket As Object)
        ' Storing the ticket and printing it happen under one lock, so two tickets started close
        ' together print one after the other.
        SyncLock lockImpresion
            MyDataTPV.Ticket = ticket
            EnviarImpresora()
        End SyncLock
    End Sub

    ''' <summary>
    ''' The text still to print: the rest left by the previous page, or on the first page the
    ''' whole ticket file.
    ''' </summary>
    Private Function TextoPorImprimir(ByVal archivoTiket As String) As String
        If Not textoPendienteImpresion Is Nothing Then Return textoPendienteImpresion
        ' Encoding.Default reads the file with the system's default code page.
        Dim objReader As New StreamReader(archivoTiket & ".txt", Encoding.Default)
        Dim facturatxt As String = objReader.ReadToEnd()
        objReader.Close()
        Return facturatxt
    End Function

    Protected Overridable Sub PrintPageTicket(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Comenzamos en la posicion 0

        Dim cantidadEnPagina As Integer
        Dim cantidadEnLinea As Integer = 0

        Dim archivoTiket As String = ExpertisApp.Path() + "\AlbaranVtaTPVTicket"
        If Length(Me.MyDataTPV.IDCentroGestion) > 0 Then
            archivoTiket &= "-" & Me.MyDataTPV.IDCentroGestion
        End If
        If Length(Me.MyDataTPV.IDMaquina) > 0 Then
            archivoTiket &= "-" & Me.MyDataTPV.IDMaquina
        End If


        ' A fixed-width font keeps the text file's column layout on paper.
        Dim fuente As Font = New Font("Courier New", 8)
        Dim facturatxt As String = TextoPorImprimir(archivoTiket)

        ' MeasureString reports in cantidadEnPagina how many characters fit inside the margin
        ' bounds. DrawString then draws the whole text clipped to those bounds, so only that many
        ' characters appear on this page.
        e.Graphics.MeasureString(facturatxt, fuente, e.MarginBounds.Size, StringFormat.GenericTypographic, cantidadEnPagina, cantidadEnLinea)


        e.Graphics.DrawString(facturatxt, fuente, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)

        ' Drops what was printed and keeps the rest for the next page. Example: 2000 characters
        ' with 1500 fitting leaves 500, so HasMorePages is True and the next call prints from the
        ' field.
        facturatxt = facturatxt.Substring(cantidadEnPagina)
        textoPendienteImpresion = facturatxt

        'Indicamos que aún hay mas texto


        'si todo cupio en la página, 
        'cantidadEnPagina será igual a la longitud de la cadena
        'asi es que la subcadena será vacia y con la condición
        'detenemos la impresión
        e.HasMorePages = facturatxt.Length > 0


    End Sub
    Public Overridable Sub ImprimirTicketTPVRegalo(ByVal dttickettpv As DataTable, ByVal dtFormasCobro As DataTable, ByVal dtTipoIVA As DataTable)
        ' The gift ticket is built from the line, payment and VAT tables only, with no points,
        ' card or payment amounts.
        Dim oInfoImprimirTicket As New InfoImprimirTicket

        oInfoImprimirTicket.TicketTPV = dttickettpv
        oInfoImprimirTicket.FormasCobro = dtFormasCobro
        oInfoImprimirTicket.TipoIVA = dtTipoIVA

        If MyDataTPV.TicketTPVOPOS Then
            ' The ticket text is passed to Start, and the thread stores it for EnviarImpresora.
            Dim Thread As New Threading.Thread( _
          New Threading.ParameterizedThreadStart(AddressOf EnviarImpresoraTicket))
            Thread.Start(TicketTPVRegalo.ImprimirOPOS(oInfoImprimirTicket))
        Else
            ' Uses the AlbaranVtaTPVTicketRegalo base name, which PrintPageTicketRegalo must
            ' rebuild in the same way.
            Dim nombre As String = ExpertisApp.Path() + "\AlbaranVtaTPVTicketRegalo"
            If Length(Me.MyDataTPV.IDCentroGestion) > 0 Then
                nombre &= "-" & Me.MyDataTPV.IDCentroGestion
            End If
            If Length(Me.MyDataTPV.IDMaquina) > 0 Then
                nombre &= "-" & Me.MyDataTPV.IDMaquina
            End If

            If File.Exists(nombre & ".txt") Then File.Delete(nombre & ".txt")
            TicketTPVRegalo.ImprimirTXT(nombre, oInfoImprimirTicket)

            Dim dImpresion As New System.Drawing.Printing.PrintDocument()
            dImpresion.DefaultPageSettings.Margins.Top = 0
            dImpresion.DefaultPageSettings.Margins.Left = 0
            dImpresion.DefaultPageSettings.Margins.Right = 0
            AddHandler dImpresion.PrintPage, AddressOf PrintPageTicketRegalo
            ' Resets the pending text so the first page reads the new gift-ticket file.
            textoPendienteImpresion = Nothing
            dImpresion.DocumentName = nombre & ".txt"
            dImpresion.Print()
            RemoveHandler dImpresion.PrintPage, AddressOf PrintPageTicketRegalo
            dImpresion.Dispose()

            If File.Exists(nombre & ".txt") Then File.Delete(nombre & ".txt")
        End If
    End Sub

    Protected Overridable Sub PrintPageTicketRegalo(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Comenzamos en la posicion 0

        Dim cantidadEnPagina As Integer
        Dim cantidadEnLinea As Integer = 0

        Dim archivoTiket As String = ExpertisApp.Path() + "\AlbaranVtaTPVTicketRegalo"
        If Length(Me.MyDataTPV.IDCentroGestion) > 0 Then
            archivoTiket &= "-" & Me.MyDataTPV.IDCentroGestion
        End If
        If Length(Me.MyDataTPV.IDMaquina) > 0 Then
            archivoTiket &= "-" & Me.MyDataTPV.IDMaquina
        End If

        Dim fuente As Font = New Font("Courier New", 8)
        ' Reads the whole file on the first page and afterwards the remainder left by the previous
        ' page.
        Dim facturatxt As String = TextoPorImprimir(archivoTiket)

        e.Graphics.MeasureString(facturatxt, fuente, e.MarginBounds.Size, StringFormat.GenericTypographic, cantidadEnPagina, cantidadEnLinea)


        e.Graphics.DrawString(facturatxt, fuente, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)

        ' Keeps the characters that did not fit. An empty remainder ends the job.
        facturatxt = facturatxt.Substring(cantidadEnPagina)
        textoPendienteImpresion = facturatxt

        'Indicamos que aún hay mas texto


        'si todo cupio en la página, 
        'cantidadEnPagina será igual a la longitud de la cadena
        'asi es que la subcadena será vacia y con la condición
        'detenemos la impresión
        e.HasMorePages = facturatxt.Length > 0


    End Sub
    Public Overridable Sub ImprimirTicketTPVVale(ByVal dttickettpv As DataTable, ByVal DtDatosVale As DataTable)
        ' The voucher ticket carries only the voucher data and the ticket lines.
        Dim oInfoImprimirTicket As New InfoImprimirTicket
        oInfoImprimirTicket.DatosVale = DtDatosVale
        oInfoImprimirTicket.TicketTPV = dttickettpv

        If MyDataTPV.TicketTPVOPOS Then
            Dim Thread As New Threading.Thread( _
            New Threading.ParameterizedThreadStart(AddressOf EnviarImpresoraTicket))
            Thread.Start(TicketTPVVale.ImprimirOPOS(oInfoImprimirTicket))

        Else
            ' Uses the AlbaranVtaTPVTicketVale base name, which PrintPageTicketVale must rebuild
            ' in the same way.
            Dim nombre As String = ExpertisApp.Path() + "\AlbaranVtaTPVTicketVale"
            If Length(Me.MyDataTPV.IDCentroGestion) > 0 Then
                nombre &= "-" & Me.MyDataTPV.IDCentroGestion
            End If
            If Length(Me.MyDataTPV.IDMaquina) > 0 Then
                nombre &= "-" & Me.MyDataTPV.IDMaquina
            End If


            If File.Exists(nombre & ".txt") Then File.Delete(nombre & ".txt")
            TicketTPVVale.ImprimirTXT(nombre, oInfoImprimirTicket)
            Dim dImpresion As New System.Drawing.Printing.PrintDocument()
            dImpresion.DefaultPageSettings.Margins.Top = 0
            dImpresion.DefaultPageSettings.Margins.Left = 0
            dImpresion.DefaultPageSettings.Margins.Right = 0
            AddHandler dImpresion.PrintPage, AddressOf PrintPageTicketVale
            ' Resets the pending text so pages of an earlier job are not reprinted.
            textoPendienteImpresion = Nothing
            dImpresion.DocumentName = nombre & ".txt"
            dImpresion.Print()

            RemoveHandler dImpresion.PrintPage, AddressOf PrintPageTicketVale
            dImpresion.Dispose()

            ' The temporary voucher file is deleted only after Print has returned from the last
            ' page.
            If File.Exists(nombre & ".txt") Then File.Delete(nombre & ".txt")

        End If
    End Sub

    Protected Overridable Sub PrintPageTicketVale(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Comenzamos en la posicion 0

        Dim cantidadEnPagina As Integer
        Dim cantidadEnLinea As Integer = 0

        Dim archivoTiket As String = ExpertisApp.Path() + "\AlbaranVtaTPVTicketVale"
        If Length(Me.MyDataTPV.IDCentroGestion) > 0 Then
            archivoTiket &= "-" & Me.MyDataTPV.IDCentroGestion
        End If
        If Length(Me.MyDataTPV.IDMaquina) > 0 Then
            archivoTiket &= "-" & Me.MyDataTPV.IDMaquina
        End If

        Dim fuente As Font = New Font("Courier New", 8)
        ' Reads from the voucher file or from the text left over by the previous page.
        Dim facturatxt As String = TextoPorImprimir(archivoTiket)

        e.Graphics.MeasureString(facturatxt, fuente, e.MarginBounds.Size, StringFormat.GenericTypographic, cantidadEnPagina, cantidadEnLinea)


        e.Graphics.DrawString(facturatxt, fuente, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)

        ' The unprinted remainder is saved, and the job continues while it is not empty.
        facturatxt = facturatxt.Substring(cantidadEnPagina)
        textoPendienteImpresion = facturatxt

        'Indicamos que aún hay mas texto


        'si todo cupio en la página, 
        'cantidadEnPagina será igual a la longitud de la cadena
        'asi es que la subcadena será vacia y con la condición
        'detenemos la impresión
        e.HasMorePages = facturatxt.Length > 0


    End Sub

#End Region

End Class
