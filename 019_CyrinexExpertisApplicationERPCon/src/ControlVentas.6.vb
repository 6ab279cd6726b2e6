' Prints TPV gift and voucher tickets and keeps the sales screen's totals up to date. Each print
' method reads a parameter and then takes one of two paths. On the first path it fills the shared
' Ticket buffer and starts a thread on EnviarImpresora. On the second it writes a temporary text
' file named from the application path, centre and till, prints it through a PrintDocument whose
' PrintPage handler paginates with mStrTicketPendiente, and deletes the file. ActualizarImportes
' rebuilds the total from the grid lines grouped by IVA type and lets the control-caja totals
' override it. Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.Primitives
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Business.TPV.Utiles
Imports Cyrinex.Expertis.Business.TPV.General
Imports Cyrinex.Expertis.Engine.BE.FilterInfo
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Querys
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Comun
Imports System.Text
Imports System.Drawing.Printing
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets

#Region " Control De Ventas "

Partial Public Class ControlVentas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones "

    ''' <summary>
    ''' Holds the ticket text not yet drawn between PrintPage calls; Nothing means the next page
    ''' starts by reading the whole temporary file, so it must be reset before each Print.
    ''' </summary>
    Private mStrTicketPendiente As String

#End Region

#Region "Metodos Impresion Tickets"

    ''' <summary>
    ''' Only the first row of dttickettpv supplies header data (company, address, till, ticket
    ''' number, date); every row becomes one item line showing description and quantity.
    ''' </summary>
    Public Sub ImprimirTicketTPVRegalo(ByVal dttickettpv As DataTable, ByVal dtFormasCobro As DataTable, ByVal dtTipoIVA As DataTable)
        Dim BolEnviarImpresora As Boolean

        ' The TPVTicketsOPOS parameter selects the path: True builds the Ticket buffer for the
        ' EnviarImpresora thread, False writes and prints a temporary text file.
        BolEnviarImpresora = (New Parametro).TPVTicketsOPOS
        If BolEnviarImpresora Then
            ' The thread is created here but started only after the last line is appended, so the
            ' buffer is complete before EnviarImpresora runs.
            Dim c As New Threading.Thread(AddressOf EnviarImpresora)
            ' Clears whatever a previous ticket left in the shared buffer.
            Ticket.Remove(0, Ticket.Length)
            Ticket.AppendLine()
            ' The alignment pads short values to 23 characters but does not cut longer ones, so a
            ' long company name widens the line.
            Ticket.AppendLine(String.Format("{0,-23}", dttickettpv.Rows(0)("DescEmpresa"), 23))
            Ticket.AppendLine(String.Format("{0,-26}", dttickettpv.Rows(0)("Direccion"), 26))
            Ticket.AppendLine(String.Format("{0,-26}", dttickettpv.Rows(0)("CodPostal") & String.Empty & Space(1) & dttickettpv.Rows(0)("Poblacion") & String.Empty, 26))
            Ticket.AppendLine("TELEFONO:  " & dttickettpv.Rows(0)("Telefono"))
            Ticket.AppendLine("N.I.F.: " & dttickettpv.Rows(0)("Cif"))
            Ticket.AppendLine()
            Ticket.AppendLine("CAJA  : " & dttickettpv.Rows(0)("DescCentroGestion"))
            Ticket.AppendLine("TICKET: " & dttickettpv.Rows(0)("NAlbaran"))
            Ticket.AppendLine("FECHA : " & dttickettpv.Rows(0)("FechaAlbaran"))
            Ticket.AppendLine()
            Ticket.AppendLine("----------------------------------------")
            Ticket.AppendLine("ARTICULO           CANT. PRECIO    TOTAL")
            Ticket.AppendLine("----------------------------------------")
            For Each dr As DataRow In dttickettpv.Select
                ' Item line: the description is padded or cut to 18 characters, then a space, then
                ' the quantity right-aligned in 19, giving 38 columns; for example "CAMISETA" with
                ' quantity 2.0 yields "CAMISETA" plus 10 spaces, a space, 18 spaces and "2".
                Ticket.AppendLine(Strings.Left(String.Format("{0,-18}", dr("DescArticulo")), 18) + " " + Strings.Left(String.Format("{0,19}", Format(dr("QServida"), "#0")), 19))
            Next
            Ticket.AppendLine("----------------------------------------")
            ' The run of blank lines feeds paper past the cutter after the last separator.
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            c.Start()

        Else
            ' The file name gets the centre and till appended when present (for example
            ' "...\AlbaranVtaTPVTicketRegalo-C1-2"), so each till has its own file;
            ' PrintPageTicketRegalo must build exactly the same name to read it back.
            Dim filename As String = ExpertisApp.Path() & "\AlbaranVtaTPVTicketRegalo"
            If Length(MStTPVInfo.CentroGestion) > 0 Then filename = filename & "-" & MStTPVInfo.CentroGestion
            If Length(MStTPVInfo.Caja) > 0 Then filename = filename & "-" & MStTPVInfo.Caja
            ' The writer below opens in append mode, so deleting any leftover file first is what
            ' makes it start empty.
            If System.IO.File.Exists(filename & ".txt") Then System.IO.File.Delete(filename & ".txt")
            ' Encoding.Default is also used by the reader in PrintPageTicketRegalo, so accented
            ' characters round-trip unchanged.
            Dim f As New System.IO.StreamWriter(filename & ".txt", True, System.Text.Encoding.Default)
            f.WriteLine()

            f.WriteLine(String.Format("{0,-23}", dttickettpv.Rows(0)("DescEmpresa"), 23))
            f.WriteLine(String.Format("{0,-26}", dttickettpv.Rows(0)("Direccion"), 26))
            f.WriteLine(String.Format("{0,-26}", dttickettpv.Rows(0)("CodPostal") & String.Empty & Space(1) & dttickettpv.Rows(0)("Poblacion") & String.Empty, 26))
            f.WriteLine("TELEFONO:  " & dttickettpv.Rows(0)("Telefono"))
            f.WriteLine("N.I.F.: " & dttickettpv.Rows(0)("Cif"))
            f.WriteLine()
            f.WriteLine("CAJA  : " & dttickettpv.Rows(0)("DescCentroGestion"))
            f.WriteLine("TICKET: " & dttickettpv.Rows(0)("NAlbaran"))
            f.WriteLine("FECHA : " & dttickettpv.Rows(0)("FechaAlbaran"))
            f.WriteLine()
            f.WriteLine("----------------------------------------")
            f.WriteLine("ARTICULO                           CANT.")
            f.WriteLine("----------------------------------------")
            For Each dr As DataRow In dttickettpv.Select
                f.WriteLine(Strings.Left(String.Format("{0,-18}", dr("DescArticulo")), 18) + " " + Strings.Left(String.Format("{0,19}", Format(dr("QServida"), "#0")), 19))
            Next
            f.WriteLine("----------------------------------------")
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.Close()
            Dim p As New System.Drawing.Printing.PrintDocument
            ' Top, left and right margins are zeroed so the text starts at the paper edge; the
            ' bottom margin keeps its default and limits how much fits on each page.
            p.DefaultPageSettings.Margins.Top = 0
            p.DefaultPageSettings.Margins.Left = 0
            p.DefaultPageSettings.Margins.Right = 0
            AddHandler p.PrintPage, AddressOf PrintPageTicketRegalo
            p.DocumentName = filename & ".txt"
            ' Resetting the pending text makes the first PrintPage call read the file instead of
            ' leftover text from an earlier job.
            mStrTicketPendiente = Nothing
            ' Print raises PrintPage once per page and returns after the last one, so the file can
            ' safely be deleted afterwards.
            p.Print()
            ' Detaching the handler keeps the handler list of this PrintDocument from carrying a
            ' stale reference.
            RemoveHandler p.PrintPage, AddressOf PrintPageTicketRegalo
            p.Dispose()
            If System.IO.File.Exists(filename & ".txt") Then System.IO.File.Delete(filename & ".txt")
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of the gift ticket and keeps the rest for the next call, reading the file
    ''' only on the first page.
    ''' </summary>
    Private Sub PrintPageTicketRegalo(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim intNextChar As Integer = 0
        Dim intNextLine As Integer = 0
        Dim FontPrint As New Font("Courier New", 8)
        Dim strContent As String
        Dim filename As String = ExpertisApp.Path() & "\AlbaranVtaTPVTicketRegalo"
        If Length(MStTPVInfo.CentroGestion) > 0 Then filename = filename & "-" & MStTPVInfo.CentroGestion
        If Length(MStTPVInfo.Caja) > 0 Then filename = filename & "-" & MStTPVInfo.Caja
        If mStrTicketPendiente Is Nothing Then
            Dim sr As New System.IO.StreamReader(filename & ".txt", System.Text.Encoding.Default)
            strContent = sr.ReadToEnd()
            sr.Close()
        Else
            strContent = mStrTicketPendiente
        End If
        ' MeasureString reports in intNextChar how many characters fit inside the margin bounds
        ' with this font; for example if 1200 characters are pending and 900 fit, page two
        ' receives the remaining 300.
        e.Graphics.MeasureString(strContent, FontPrint, e.MarginBounds.Size, StringFormat.GenericTypographic, intNextChar, intNextLine)
        ' GenericTypographic is used for both measuring and drawing, so the fitted count matches
        ' what is actually drawn.
        e.Graphics.DrawString(strContent, FontPrint, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        strContent = strContent.Substring(intNextChar)
        e.HasMorePages = (strContent.Length > 0)
        ' On the last page the field goes back to Nothing, leaving no text behind for the next
        ' print job.
        mStrTicketPendiente = If(e.HasMorePages, strContent, Nothing)
    End Sub

    ''' <summary>
    ''' Same two output paths as the gift ticket, but the body shows voucher data from the first row
    ''' of DtDatosVale (id, expiry, notes, amount) instead of item lines.
    ''' </summary>
    Public Sub ImprimirTicketTPVVale(ByVal dttickettpv As DataTable, ByVal DtDatosVale As DataTable)
        Dim BolEnviarImpresora As Boolean
        BolEnviarImpresora = (New Parametro).TPVTicketsOPOS
        If BolEnviarImpresora Then
            Dim c As New Threading.Thread(AddressOf EnviarImpresora)
            Ticket.Remove(0, Ticket.Length)
            Ticket.AppendLine()
            Ticket.AppendLine(String.Format("{0,-23}", dttickettpv.Rows(0)("DescEmpresa"), 23))
            Ticket.AppendLine(String.Format("{0,-26}", dttickettpv.Rows(0)("Direccion"), 26))
            Ticket.AppendLine("TELEFONO:  " & dttickettpv.Rows(0)("Telefono"))
            Ticket.AppendLine("N.I.F.: " & dttickettpv.Rows(0)("Cif"))
            Ticket.AppendLine()
            Ticket.AppendLine("CAJA  : " & dttickettpv.Rows(0)("DescCentroGestion"))
            Ticket.AppendLine("TICKET: " & dttickettpv.Rows(0)("NAlbaran"))
            Ticket.AppendLine("VALE: " & DtDatosVale.Rows(0)("IDVale"))
            Ticket.AppendLine("FECHA : " & dttickettpv.Rows(0)("FechaAlbaran"))
            Ticket.AppendLine("FECHA CADUCIDAD: " & DtDatosVale.Rows(0)("FechaCaducidad"))
            Ticket.AppendLine()
            Ticket.AppendLine("----------------------------------------")
            Ticket.AppendLine("OBSERVACIONES                           ")
            Ticket.AppendLine("----------------------------------------")
            ' Nz turns a null Observaciones into an empty line so string concatenation does not
            ' fail.
            Ticket.AppendLine(Nz(DtDatosVale.Rows(0)("Observaciones"), String.Empty))
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine("========================================")
            ' "#.00" always gives two decimals but no leading zero below one (0.5 prints ".50");
            ' the label plus the 19-character right-aligned amount spans the width of the
            ' separator rules.
            Ticket.AppendLine("IMPORTE              " + Strings.Left(String.Format("{0,19}", Format(CDbl(DtDatosVale.Rows(0)("Importe")), "#.00")), 19))
            Ticket.AppendLine("========================================")
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            Ticket.AppendLine()
            c.Start()

        Else
            ' The voucher file name follows the same centre/till suffix scheme as the gift ticket;
            ' PrintPageTicketVale rebuilds it identically.
            Dim filename As String = ExpertisApp.Path() & "\AlbaranVtaTPVTicketVale"
            If Length(MStTPVInfo.CentroGestion) > 0 Then filename = filename & "-" & MStTPVInfo.CentroGestion
            If Length(MStTPVInfo.Caja) > 0 Then filename = filename & "-" & MStTPVInfo.Caja
            If System.IO.File.Exists(filename & ".txt") Then System.IO.File.Delete(filename & ".txt")
            ' An .rtf file with the same base name is removed as well, although only the .txt file
            ' is written here.
            If System.IO.File.Exists(filename & ".rtf") Then System.IO.File.Delete(filename & ".rtf")
            Dim f As New System.IO.StreamWriter(filename & ".txt", True, System.Text.Encoding.Default)
            f.WriteLine()
            f.WriteLine(String.Format("{0,-23}", dttickettpv.Rows(0)("DescEmpresa"), 23))
            f.WriteLine(String.Format("{0,-26}", dttickettpv.Rows(0)("Direccion"), 26))
            f.WriteLine("TELEFONO:  " & dttickettpv.Rows(0)("Telefono"))
            f.WriteLine("N.I.F.: " & dttickettpv.Rows(0)("Cif"))
            f.WriteLine()
            f.WriteLine("CAJA  : " & dttickettpv.Rows(0)("DescCentroGestion"))
            f.WriteLine("TICKET: " & dttickettpv.Rows(0)("NAlbaran"))
            f.WriteLine("VALE: " & DtDatosVale.Rows(0)("IDVale"))
            f.WriteLine("FECHA : " & dttickettpv.Rows(0)("FechaAlbaran"))
            f.WriteLine("FECHA CADUCIDAD: " & DtDatosVale.Rows(0)("FechaCaducidad"))
            f.WriteLine()
            f.WriteLine("----------------------------------------")
            f.WriteLine("OBSERVACIONES                           ")
            f.WriteLine("----------------------------------------")
            f.WriteLine(Nz(DtDatosVale.Rows(0)("Observaciones"), String.Empty))
            f.WriteLine()
            f.WriteLine()
            f.WriteLine("========================================")
            f.WriteLine("IMPORTE              " + Strings.Left(String.Format("{0,19}", Format(CDbl(DtDatosVale.Rows(0)("Importe")), "#.00")), 19))
            f.WriteLine("========================================")
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.Close()
            Dim p As New System.Drawing.Printing.PrintDocument
            p.DefaultPageSettings.Margins.Top = 0
            p.DefaultPageSettings.Margins.Left = 0
            p.DefaultPageSettings.Margins.Right = 0
            AddHandler p.PrintPage, AddressOf PrintPageTicketVale
            p.DocumentName = filename & ".txt"
            ' Resetting the pending text makes the first PrintPageTicketVale call read the voucher
            ' file.
            mStrTicketPendiente = Nothing
            p.Print()
            RemoveHandler p.PrintPage, AddressOf PrintPageTicketVale
            p.Dispose()
            If System.IO.File.Exists(filename & ".txt") Then System.IO.File.Delete(filename & ".txt")
        End If
    End Sub

    ''' <summary>
    ''' Same paging logic as PrintPageTicketRegalo, but it reads the voucher file name.
    ''' </summary>
    Private Sub PrintPageTicketVale(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim intNextChar As Integer = 0
        Dim intNextLine As Integer = 0
        Dim FontPrint As New Font("Courier New", 8)
        Dim strContent As String
        Dim filename As String = ExpertisApp.Path() & "\AlbaranVtaTPVTicketVale"
        If Length(MStTPVInfo.CentroGestion) > 0 Then filename = filename & "-" & MStTPVInfo.CentroGestion
        If Length(MStTPVInfo.Caja) > 0 Then filename = filename & "-" & MStTPVInfo.Caja
        If mStrTicketPendiente Is Nothing Then
            Dim sr As New System.IO.StreamReader(filename & ".txt", System.Text.Encoding.Default)
            strContent = sr.ReadToEnd()
            sr.Close()
        Else
            strContent = mStrTicketPendiente
        End If
        e.Graphics.MeasureString(strContent, FontPrint, e.MarginBounds.Size, StringFormat.GenericTypographic, intNextChar, intNextLine)
        e.Graphics.DrawString(strContent, FontPrint, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        strContent = strContent.Substring(intNextChar)
        e.HasMorePages = (strContent.Length > 0)
        mStrTicketPendiente = If(e.HasMorePages, strContent, Nothing)
    End Sub

#End Region

#Region " Metodos Auxiliares "

    ''' <summary>
    ''' Opens the invoice form for the given id with the current centre and till; ShowDialog blocks
    ''' until the user closes it.
    ''' </summary>
    Private Sub AbrirVentanaFactura(ByVal IntIDFactura As Int32)
        Dim frmFactContado As New frmFactura
        frmFactContado.CentroGestion = MStTPVInfo.CentroGestion
        frmFactContado.Caja = MStTPVInfo.Caja
        frmFactContado.IDFactura = IntIDFactura
        frmFactContado.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checks the grid's current line in order (article, quantity, IVA type, price, then vendor on
    ''' the header row) and returns False with a message at the first failure. When there is no
    ''' current row or it has no IDAlbaran, the function reaches its end and returns the Boolean
    ''' default, False.
    ''' </summary>
    Private Function ValidarUpdate() As Boolean
        With Me.GrdTPV
            If Not Me.CurrentRow Is Nothing Then
                If Length(Me.CurrentRow("IDAlbaran")) > 0 Then
                    If Len(.GetValue("IDArticulo") & String.Empty) = 0 Then
                        ExpertisApp.GenerateMessage("El Artículo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    ' IsNumeric rejects an empty cell as well as text, so a blank quantity also
                    ' fails here.
                    If Not (IsNumeric(.GetValue("QServida"))) Then
                        ExpertisApp.GenerateMessage("Cantidad no válida.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    If Len(.GetValue("IDTipoIva") & String.Empty) = 0 Then
                        ExpertisApp.GenerateMessage("El Tipo IVA es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    If Len(.GetValue("Precio") & String.Empty) = 0 Then
                        ExpertisApp.GenerateMessage("Precio no válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    ' The vendor is read from the header row (CurrentRow), not from the grid line
                    ' like the previous checks.
                    If Length(Me.CurrentRow("IDVendedor")) = 0 Then
                        ExpertisApp.GenerateMessage("El Vendedor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    Return True
                End If
            End If
        End With
    End Function

    ''' <summary>
    ''' Rebuilds the total, cobrado and devolver boxes. It starts them at "0,00", computes the total
    ''' by one of two methods, and then lets the control-caja totals replace all three when that
    ''' task says so.
    ''' </summary>
    Private Sub ActualizarImportes()
        Dim ImporteBase As Double
        Dim ImporteIva As Double
        Dim TotalRE As Double
        Dim PorcIva As Double
        Dim TipoIva As String
        Dim dtTipoIVA As DataTable
        Dim PorcRE As Double


        Me.NtbImpTotalA.Text = "0,00"
        Me.TxtDevolver.Text = "0,00"
        Me.TxtCobrado.Text = "0,00"
        ' In ticket mode the total is just the grid's sum of ImportePVP rounded to 2 decimals,
        ' with no IVA computation.
        If Me.MStTPVInfo.OptionTicket Then
            Me.NtbImpTotalA.Text = Math.Round(CDbl(Me.GrdTPV.GetTotal(GrdTPV.Columns("ImportePVP"), AggregateFunction.Sum)), 2)
        Else
            Dim objTipoIva As New TipoIva
            ' Lines are sorted by IDTipoIVA so each IVA type is looked up once per group; TipoIva
            ' starts as Nothing, which compares unequal to the first type and forces the first
            ' lookup.
            For Each dr As DataRow In CType(Me.GrdTPV.DataSource, DataTable).Select("", "IDTipoIVA")
                If TipoIva <> dr("IDTipoIVA") Then
                    dtTipoIVA = objTipoIva.SelOnPrimaryKey(dr("IDTipoIVA"))
                    PorcIva = dtTipoIVA.Rows(0)("Factor")
                    ' When the IVA type is marked SinRepercutir, its IvaSinRepercutir percentage
                    ' replaces Factor.
                    If dtTipoIVA.Rows(0)("SinRepercutir") Then
                        PorcIva = dtTipoIVA.Rows(0)("IvaSinRepercutir")
                    End If
                    PorcRE = dtTipoIVA.Rows(0)("IvaRE")
                    TipoIva = dr("IDTipoIVA")
                End If
                ImporteBase = ImporteBase + Nz(dr("Importe"), 0)
                ' Worked example: lines of 100 and 50 with Factor 21 give base 150 and IVA 31.5;
                ' with IvaRE 5.2 and TieneRE set, RE adds 7.8, for a total of 189.3.
                ImporteIva = ImporteIva + ((Nz(dr("Importe"), 0) * PorcIva) / 100)
                ' TieneRE comes from the header row, so equivalence surcharge applies to all lines
                ' or none.
                If Nz(Me.CurrentRow("TieneRE"), 0) Then
                    TotalRE = TotalRE + ((((Nz(dr("Importe"), 0)) * PorcRE) / 100))
                End If
            Next
            Me.NtbImpTotalA.Text = Math.Round((ImporteBase + ImporteIva + TotalRE), 2)
            ' When the header has a currency, the total is re-rounded to that currency's
            ' NDecimalesImporte; with 0 decimals, 189.3 becomes 189.
            If Length(CurrentRow("IDMoneda")) > 0 Then
                Dim objMon As New Moneda.DatosObtenerMoneda
                Dim mMonedaInfo As MonedaInfo
                objMon.IDMoneda = CurrentRow("IDMoneda")
                mMonedaInfo = ExpertisApp.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, objMon)
                Me.NtbImpTotalA.Text = Math.Round(CDbl(Me.NtbImpTotalA.Text), mMonedaInfo.NDecimalesImporte)
            End If
        End If
        ' Runs CalcularTotalesControlCaja for the current albaran in both modes; its result can
        ' overwrite the totals computed above.
        Dim dataTotales As DataTotalesControlCaja = ExpertisApp.ExecuteTask(Of Integer, DataTotalesControlCaja)(AddressOf CalcularTotalesControlCaja, Me.CurrentRow("IDAlbaran"))
        ' The null-conditional makes a Nothing result count as False, so the computed values stay
        ' in place.
        If dataTotales?.Actualizar Then
            Me.NtbImpTotalA.Text = dataTotales.Total
            Me.TxtCobrado.Text = dataTotales.Cobrado
            Me.TxtDevolver.Text = dataTotales.Devolver
        End If

        Dim TxtImpTotalP As Double = Math.Round(CDbl(Me.NtbImpTotalA.Text), 2)
        Dim TxtCobrado As Double = Math.Round(CDbl(Me.TxtCobrado.Text), 2)
        Dim TxtDevolver As Double = Math.Round(CDbl(Me.TxtDevolver.Text), 2)
        ' A zero assigned from Math.Round would show as "0"; these lines put the "0,00" text back
        ' for zero values.
        If (CDbl(Me.NtbImpTotalA.Text) = 0) Then Me.NtbImpTotalA.Text = "0,00"
        If (CDbl(Me.TxtCobrado.Text) = 0) Then Me.TxtCobrado.Text = "0,00"
        If (CDbl(Me.TxtDevolver.Text) = 0) Then Me.TxtDevolver.Text = "0,00"
    End Sub

#End Region

End Class

#End Region
