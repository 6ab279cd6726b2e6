' Prints point-of-sale tickets and opens the cash drawer for the ControlVentas sales form.
' ImprimirTicketTPV lays out a 40-column receipt from the sale, VAT and payment tables. It then
' takes one of two routes: it fills the Ticket builder and hands it to a background thread running
' EnviarImpresora, or it writes a text file and prints that through a PrintDocument. On the file
' route, PrintPageTicket reads the file page by page and keeps leftover text in
' TextoPendienteTicket, which must be Nothing when each print starts. AbrirCajaPin5 chooses
' between a drawer object and an escape line sent to LPT1, and ComprobarVales checks the sale's
' payments for vouchers.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class ControlVentas
    Inherits SimpleMnto

    ''' <summary>
    ''' Carries the text left over from one PrintPage event to the next; Nothing means the next page
    ''' handler starts by reading the ticket file from disk.
    ''' </summary>
    Private TextoPendienteTicket As String


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The TPVVisorCajonOPOS parameter picks the route: a Cajon object that is opened, triggered
    ''' and closed in that order, or one ESC-prefixed control line written to c:\temp\escapes.txt
    ''' and copied to LPT1 with the print command. The second route needs c:\temp to exist, and it
    ''' removes the file afterwards.
    ''' </summary>
    Protected Overridable Sub AbrirCajaPin5()
        Dim objParam As New Business.General.Parametro

        If objParam.TPVVisorCajonOPOS = True Then
            Dim cDrawer As Cajon = New Cajon

            cDrawer.Open(1000)
            cDrawer.AbrirCajon()
            cDrawer.close()

        Else

            Dim num As Integer

            ' FreeFile returns an unused file number, so these FileOpen, PrintLine and FileClose
            ' calls don't collide with other files opened the same way.
            num = FreeFile()
            FileOpen(num, "c:\temp\escapes.txt", OpenMode.Output)
            With Me.MStTPVInfo
                PrintLine(num, Chr(27) & "p" & Chr(1) & Chr(25) & Chr(250))
            End With
            FileClose(num)

            ' The True argument makes Shell wait for the print command to finish, so the delete
            ' below doesn't remove the file while it is still being sent.
            Shell("print /d:lpt1 c:\temp\escapes.txt", AppWinStyle.NormalFocus, True)
            IO.File.Delete("c:\temp\escapes.txt")

        End If

    End Sub
    'Prepara la caja de texto para mandarla al visor

    Private Sub TextoAVisor(ByVal Texto As String)
        Dim VisorStr As String

        'No se permiten cursores ni texto intermite.
        VisorStr = Chr(27) & "=" & Chr(3) & Texto & Chr(27) & "#"

        ' VisorStr frames Texto between two ESC-prefixed sequences, and Msg gathers a multi-line
        ' description quoting that string.
        Dim Msg As String
        Msg = "-Implementación del código particular para el hardware en uso."
        Msg = Msg & vbNewLine & "-Objeto:Envío del comando de texto "
        Msg = Msg & vbNewLine & "'" & VisorStr & "'"
        Msg = Msg & vbNewLine & " a dispositivo 'Visor'"

    End Sub

    ''' <summary>
    ''' Returns True when the current sale (IDAlbaran of CurrentRow) has at least one payment row
    ''' with a voucher ID and a negative amount. When the filter yields Nothing or no rows, control
    ''' reaches End Function and VB returns the Boolean default, False.
    ''' </summary>
    Private Function ComprobarVales() As Boolean
        Dim dtFormasPago As DataTable = New DataEngine().Filter("vFrmTPVFormaPago", New FilterItem("IDAlbaran", FilterOperator.Equal, Me.CurrentRow("IDAlbaran")), Nothing, Nothing, False, False)

        If Not dtFormasPago Is Nothing AndAlso dtFormasPago.Rows.Count > 0 Then

            ' Example: rows (IDVale empty, 20.00) and (IDVale V1, -5.00) give one match, so the
            ' result is True.
            Dim rows() As DataRow = dtFormasPago.Select("NOT IDVale IS NULL AND Importe < 0")
            If rows.Length > 0 Then
                Return True
            Else
                Return False
            End If

        End If
    End Function

    ' modificado 2010.03.09
    Public Overridable Sub ImprimirTicketTPV(ByVal dttickettpv As DataTable, ByVal dtFormasCobro As DataTable, ByVal dtTipoIVA As DataTable, ByVal IntPuntosVentas As Integer, ByVal IntPuntosTotales As Integer, ByVal StrIDTarjeta As String)
        ' optimizado 08-10-2007 Mala organización de los codigos

        If New Business.General.Parametro().TPVTicketsOPOS Then

            ' The thread is created here but started only after Ticket holds the whole receipt, so
            ' EnviarImpresora works on finished text.
            Dim t As New Threading.Thread(AddressOf EnviarImpresora)

            Dim itemRow As DataRow
            ' Clearing Ticket first keeps the previous sale's receipt from being printed again.
            Ticket.Remove(0, Ticket.Length)

            Ticket.AppendLine()
            ' Header fields are padded on the right to 23 or 26 characters but not cut; the extra
            ' 23 or 26 argument has no placeholder and String.Format ignores it. Values come from
            ' the first row of dttickettpv, so an empty table fails here.
            Ticket.AppendLine(String.Format("{0,-23}", dttickettpv.Rows(0).Item("DescEmpresa"), 23))
            Ticket.AppendLine(String.Format("{0,-26}", dttickettpv.Rows(0).Item("Direccion"), 26))
            Ticket.AppendLine(String.Format("{0,-26}", dttickettpv.Rows(0).Item("CodPostal") & String.Empty & Space(1) & dttickettpv.Rows(0).Item("Poblacion") & String.Empty, 26))

            Ticket.AppendLine("TELEFONO:  " & dttickettpv.Rows(0).Item("Telefono"))
            Ticket.AppendLine("N.I.F.: " & dttickettpv.Rows(0).Item("Cif"))
            Ticket.AppendLine()
            Ticket.AppendLine("CAJA  : " & dttickettpv.Rows(0).Item("DescCentroGestion"))
            Ticket.AppendLine("TICKET: " & dttickettpv.Rows(0).Item("NAlbaran"))
            Ticket.AppendLine("FECHA : " & dttickettpv.Rows(0).Item("FechaAlbaran"))
            Ticket.AppendLine()
            Ticket.AppendLine("----------------------------------------")
            Ticket.AppendLine("ARTICULO           CANT. PRECIO    TOTAL")
            Ticket.AppendLine("----------------------------------------")

            For Each itemRow In dttickettpv.Select
                ' Each item line is 40 characters, matching the dash rules: description 18,
                ' quantity 3, price 8 and total 8, joined by single spaces. Every field is padded
                ' and then cut with Left, so "CAFE CON LECHE GRANDE" prints as "CAFE CON LECHE
                ' GRA", and under a comma-decimal culture 1.5 prints as "    1,50".
                Ticket.AppendLine(Strings.Left(String.Format("{0,-18}", itemRow.Item("DescArticulo")), 18) & " " & Strings.Left(String.Format("{0,3}", Format(itemRow.Item("QServida"), "#0")), 3) & " " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("PVP"), "#,0.00")), 8) & " " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("ImportePVP"), "#,0.00")), 8))
            Next
            Ticket.AppendLine("----------------------------------------")
            Ticket.AppendLine()
            Ticket.AppendLine("   TOTAL  : " & Strings.Left(String.Format("{0,8}", Format(dttickettpv.Rows(0).Item("ImpTotal"), "#,0.00")), 8))
            ' A zero in TxtCobrado leaves ENTREGA and CAMBIO blank; otherwise both amounts come
            ' from the text boxes. CDbl and CDec throw when the text is not numeric.
            If CDbl(Me.TxtCobrado.Text) = 0 Then
                Ticket.AppendLine("   ENTREGA:")
                Ticket.AppendLine("   CAMBIO :")
            Else
                Ticket.AppendLine("   ENTREGA: " & Strings.Left(String.Format("{0,8}", Format(CDec(Me.TxtCobrado.Text), "#,0.00")), 8))
                Ticket.AppendLine("   CAMBIO : " & Strings.Left(String.Format("{0,8}", Format(CDec(Me.TxtDevolver.Text), "#,0.00")), 8))
            End If

            Ticket.AppendLine()
            Ticket.AppendLine("IVA:        BASE     %       IVA")
            Ticket.AppendLine("----------------------------------------")
            For Each itemRow In dtTipoIVA.Select
                ' Each VAT line is 8 spaces, then base 8, rate 4 and amount 8. With "#.00" a rate
                ' of 4 prints as "4.00" in four characters, while a rate of 21 gives five
                ' characters and only the first four are kept.
                Ticket.AppendLine("        " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("BaseImponible"), "#,0.00")), 8) & "  " & Strings.Left(String.Format("{0,4}", Format(itemRow.Item("factor"), "#.00")), 4) & "  " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("Importe"), "#,0.00")), 8))
            Next
            'Buscar forma de pago
            Ticket.AppendLine()
            Ticket.AppendLine("FORMAS DE COBRO              IMPORTE")
            Ticket.AppendLine("----------------------------------------")
            For Each itemRow In dtFormasCobro.Select
                ' The payment description is padded or cut to 20 characters, and the amount is
                ' right-aligned in 10.
                Ticket.AppendLine(Strings.Left(String.Format("{0,-20}", itemRow.Item("DescFormaPago")), 20) & " " & Strings.Left(String.Format("{0,10}", Format(itemRow.Item("Importe"), "#,0.00")), 10))
            Next

            Ticket.AppendLine()
            'tarjeta fidelizacion puntos
            Ticket.AppendLine()
            ' Both branches add seven lines (the card block has seven, the else branch seven
            ' blanks), so the receipt has the same length with or without a loyalty card.
            If Length(StrIDTarjeta) > 0 Then
                Ticket.AppendLine("----------------------------------------")
                Ticket.AppendLine("Su Tarjeta es: " & StrIDTarjeta)
                Ticket.AppendLine("---")
                Ticket.AppendLine("Puntos Acumulados en esta Venta: " & IntPuntosVentas & ".")
                Ticket.AppendLine("---")
                Ticket.AppendLine("Total de Puntos Acumulados: " & IntPuntosTotales & ".")
                Ticket.AppendLine("----------------------------------------")
            Else
                Ticket.AppendLine()
                Ticket.AppendLine()
                Ticket.AppendLine()
                Ticket.AppendLine()
                Ticket.AppendLine()
                Ticket.AppendLine()
                Ticket.AppendLine()
            End If

            ' Start returns at once, so printing continues on the other thread while this method
            ' ends.
            t.Start()
        Else
            ' The file name takes optional centre and till suffixes: CentroGestion "01" and Caja
            ' "2" give AlbaranVtaTPVTicket-01-2.txt under ExpertisApp.Path. PrintPageTicket
            ' rebuilds the same name, so the two constructions must stay identical.
            Dim Filename As String = ExpertisApp.Path & "\AlbaranVtaTPVTicket"
            If Length(Me.MStTPVInfo.CentroGestion) > 0 Then
                Filename = Filename & "-" & Me.MStTPVInfo.CentroGestion
            End If
            If Length(Me.MStTPVInfo.Caja) > 0 Then
                Filename = Filename & "-" & Me.MStTPVInfo.Caja
            End If

            Dim itemRow As DataRow
            Dim f As System.IO.StreamWriter
            ' The old file is deleted first because the writer below opens in append mode;
            ' otherwise an earlier ticket would print ahead of the new one.
            If System.IO.File.Exists(Filename & ".txt") Then
                System.IO.File.Delete(Filename & ".txt")
            End If
            ' Encoding.Default is the system ANSI code page, and PrintPageTicket reads the file
            ' with the same encoding so accented text comes back unchanged.
            f = New System.IO.StreamWriter(Filename & ".txt", True, System.Text.Encoding.Default)
            Try
            f.WriteLine()
            ' This branch writes the same layout as the OPOS branch, line for line, so a layout
            ' change must be made in both places.
            f.WriteLine(String.Format("{0,-23}", dttickettpv.Rows(0).Item("DescEmpresa"), 23))
            f.WriteLine(String.Format("{0,-26}", dttickettpv.Rows(0).Item("Direccion"), 26))
            f.WriteLine(String.Format("{0,-26}", dttickettpv.Rows(0).Item("CodPostal") & String.Empty & Space(1) & dttickettpv.Rows(0).Item("Poblacion") & String.Empty, 26))
            f.WriteLine("TELEFONO:  " & dttickettpv.Rows(0).Item("Telefono"))
            f.WriteLine("N.I.F.: " & dttickettpv.Rows(0).Item("Cif"))
            f.WriteLine()
            f.WriteLine("CAJA  : " & dttickettpv.Rows(0).Item("DescCentroGestion"))
            f.WriteLine("TICKET: " & dttickettpv.Rows(0).Item("NAlbaran"))
            f.WriteLine("FECHA : " & dttickettpv.Rows(0).Item("FechaAlbaran"))
            f.WriteLine()
            f.WriteLine("----------------------------------------")
            f.WriteLine("ARTICULO           CANT. PRECIO    TOTAL")
            f.WriteLine("----------------------------------------")
            For Each itemRow In dttickettpv.Select
                f.WriteLine(Strings.Left(String.Format("{0,-18}", itemRow.Item("DescArticulo")), 18) & " " & Strings.Left(String.Format("{0,3}", Format(itemRow.Item("QServida"), "#0")), 3) & " " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("PVP"), "#,0.00")), 8) & " " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("ImportePVP"), "#,0.00")), 8))
            Next
            f.WriteLine("----------------------------------------")
            f.WriteLine()
            f.WriteLine("   TOTAL  : " & Strings.Left(String.Format("{0,8}", Format(dttickettpv.Rows(0).Item("ImpTotal"), "#,0.00")), 8))
            If CDbl(Me.TxtCobrado.Text) = 0 Then
                f.WriteLine("   ENTREGA:")
                f.WriteLine("   CAMBIO :")
            Else
                ' Unlike the OPOS branch, both amounts are converted with CDbl here.
                f.WriteLine("   ENTREGA: " & Strings.Left(String.Format("{0,8}", Format(CDbl(Me.TxtCobrado.Text), "#,0.00")), 8))
                f.WriteLine("   CAMBIO : " & Strings.Left(String.Format("{0,8}", Format(CDbl(Me.TxtDevolver.Text), "#,0.00")), 8))
            End If
            f.WriteLine()
            f.WriteLine("IVA:        BASE     %       IVA")
            f.WriteLine("----------------------------------------")
            For Each itemRow In dtTipoIVA.Select
                f.WriteLine("        " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("BaseImponible"), "#,0.00")), 8) & "  " & Strings.Left(String.Format("{0,4}", Format(itemRow.Item("factor"), "#.00")), 4) & "  " & Strings.Left(String.Format("{0,8}", Format(itemRow.Item("Importe"), "#,0.00")), 8))
            Next
            'Buscar forma de pago
            f.WriteLine()
            f.WriteLine("FORMAS DE COBRO              IMPORTE")
            f.WriteLine("----------------------------------------")
            For Each itemRow In dtFormasCobro.Select
                f.WriteLine(Strings.Left(String.Format("{0,-20}", itemRow.Item("DescFormaPago")), 20) & " " & Strings.Left(String.Format("{0,10}", Format(itemRow.Item("Importe"), "#,0.00")), 10))
            Next

            f.WriteLine()
            'tarjeta fidelizacion puntos
            f.WriteLine()
            If Length(StrIDTarjeta) > 0 Then
                f.WriteLine("----------------------------------------")
                f.WriteLine("Su Tarjeta es: " & StrIDTarjeta)
                f.WriteLine("---")
                f.WriteLine("Puntos Acumulados en esta Venta: " & IntPuntosVentas & ".")
                f.WriteLine("---")
                f.WriteLine("Total de Puntos Acumulados: " & IntPuntosTotales & ".")
                f.WriteLine("----------------------------------------")
            Else
                f.WriteLine()
                f.WriteLine()
                f.WriteLine()
                f.WriteLine()
                f.WriteLine()
                f.WriteLine()
                f.WriteLine()
            End If

            'Se pone del tirón o el margen bajo no viene bien impreso
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            f.WriteLine()
            Finally
                ' Closing in Finally flushes the file before Print reads it, and releases it even
                ' when a row lookup throws.
                f.Close()
            End Try

            Dim doc As New Printing.PrintDocument
            ' Se indican ajustes del documento
            doc.DefaultPageSettings.Margins.Top = 0
            ' Only the top, left and right margins are zeroed; the bottom margin keeps its
            ' default, which is why blank lines are added at the end of the file.
            doc.DefaultPageSettings.Margins.Left = 0
            doc.DefaultPageSettings.Margins.Right = 0
            ' Se asigna método para controlar el evento PrintPage
            AddHandler doc.PrintPage, AddressOf PrintPageTicket
            ' Nombre del documento, nombre con el que se pondrá en cola
            doc.DocumentName = Filename & ".txt"
            ' Clearing the carry-over makes the first PrintPage read the new file instead of text
            ' left from an earlier ticket.
            TextoPendienteTicket = Nothing
            ' Print raises PrintPage once per page until HasMorePages is False and returns only
            ' then, so the handler can be removed and the file deleted right after.
            doc.Print()
            RemoveHandler doc.PrintPage, AddressOf PrintPageTicket
            doc.Dispose()
            If System.IO.File.Exists(Filename & ".txt") Then
                System.IO.File.Delete(Filename & ".txt")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prints one page per call. The text comes from TextoPendienteTicket, or from the ticket file
    ''' when that field is Nothing; the part that fits in MarginBounds is drawn and the rest is
    ''' saved for the next call.
    ''' </summary>
    Private Sub PrintPageTicket(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim lineasImprimidas, caracteresImpresos As Integer
        ' Courier New is fixed-width, which keeps the padded columns aligned.
        Dim font As New Drawing.Font("Courier New", 8)
        Dim filename As String = ExpertisApp.Path & "\AlbaranVtaTPVTicket"
        If Length(Me.MStTPVInfo.CentroGestion) > 0 Then
            filename = filename & "-" & Me.MStTPVInfo.CentroGestion
        End If
        If Length(Me.MStTPVInfo.Caja) > 0 Then
            filename = filename & "-" & Me.MStTPVInfo.Caja
        End If
        Dim texto As String
        If TextoPendienteTicket Is Nothing Then
            ' Lee el contenido del fichero de texto
            Dim sr As New System.IO.StreamReader(filename & ".txt", System.Text.Encoding.Default)
            texto = sr.ReadToEnd
            sr.Close()
        Else
            texto = TextoPendienteTicket
        End If
        ' Cálculo de las líneas y caracteres que caben en cada página
        e.Graphics.MeasureString(texto, font, e.MarginBounds.Size, System.Drawing.StringFormat.GenericTypographic, caracteresImpresos, lineasImprimidas)
        ' Imprime contenido que cabe en la página
        e.Graphics.DrawString(texto, font, System.Drawing.Brushes.Black, e.MarginBounds, System.Drawing.StringFormat.GenericTypographic)
        font.Dispose()
        ' Elimina del texto la parte impresa
        texto = texto.Substring(caracteresImpresos)
        ' Indica si quedan más páginas
        e.HasMorePages = (texto.Length > 0)
        ' On the last page the field goes back to Nothing, so the next ticket starts from its own
        ' file.
        If e.HasMorePages Then
            TextoPendienteTicket = texto
        Else
            TextoPendienteTicket = Nothing
        End If
    End Sub
#End Region


End Class
