' Produces a 40-column cash summary for a till on one date, covering either the whole day or one
' closing. ImprimirOPOS returns it as a StringBuilder and ImprimirTXT appends it to a text file.
' Both run the same four steps in the same order: a header with company name, till, date and
' centre; the ticket count and range from a report view; totals per payment form from
' ObtenerFormasPagoCierreDia; and cash entries and withdrawals from tbDiarioCaja. Each step builds
' its own filter from the InfoImprimirTicket fields. EsCierre chooses the view and decides whether
' IDCierre is filtered.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Holds only shared methods and no state, so both methods are called without an instance.
''' </summary>
Public Class TicketResumenCierre

    ''' <summary>
    ''' Returns the summary text with the same lines ImprimirTXT writes, and sends nothing anywhere.
    ''' data must have IDTPV, IDCentroGestion, DescCentroGestion and FechaResumen set, plus IDCierre
    ''' when EsCierre is True.
    ''' </summary>
    Public Shared Function ImprimirOPOS(ByVal data As InfoImprimirTicket, ByVal EsCierre As Boolean) As System.Text.StringBuilder
        Dim sb As New System.Text.StringBuilder
        ' Every separator, header and padded amount is laid out for 40 characters per line.
        Dim MaxCharLineas As Integer = 40
        sb.Remove(0, sb.Length)
        sb.AppendLine()
        sb.AppendLine()
        ' Takes DescEmpresa from the first row of the company data and pads it to at least 23
        ' characters, left aligned. Longer names are printed whole, and the call needs at least
        ' one row.
        sb.AppendLine(String.Format("{0,-23}", ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing).Rows(0).Item("DescEmpresa"), 23))
        sb.AppendLine()
        sb.AppendLine()
        sb.AppendLine("CAJA          : " & data.IDTPV)
        sb.AppendLine("MONEDA        : EURO")
        sb.AppendLine("FECHA/HORA    : " & data.FechaResumen)

        ' The label plus the hyphen take 17 characters, so the description is cut to what remains
        ' of 40 after the ID. With ID "CG01" (4), 40 - 21 = 19 characters of description are kept.
        sb.AppendLine("CENTRO GESTIÓN: " & data.IDCentroGestion & "-" & Left(data.DescCentroGestion, MaxCharLineas - (Length(data.IDCentroGestion) + 17)))


        ' An empty till or centre ID leaves that criterion out, so the ticket count then covers
        ' every till or centre with tickets on that date.
        Dim fTokens As New Cyrinex.Expertis.Engine.Filter
        If Length(data.IDTPV) > 0 Then
            fTokens.Add("IDTPV", FilterOperator.Equal, data.IDTPV)
        End If
        If Length(data.IDCentroGestion) > 0 Then
            fTokens.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)
        End If
        fTokens.Add("FechaAlbaran", FilterOperator.Equal, data.FechaResumen)
        Dim strVista As String = String.Empty
        ' A closing reads vrptArqueoTicketAlbaran restricted to IDCierre. Otherwise
        ' vRptResumenTickets is read for the whole date.
        If EsCierre Then
            fTokens.Add("IDCierre", FilterOperator.Equal, data.IDCierre)
            strVista = "vrptArqueoTicketAlbaran"
        Else
            strVista = "vRptResumenTickets"
        End If
        Dim dtEfectuados As DataTable = New DataEngine().Filter(strVista, fTokens)
        ' Only the first row's Cuenta, Desde and Hasta are printed, and the whole section is left
        ' out when the view returns no rows.
        If Not dtEfectuados Is Nothing AndAlso dtEfectuados.Rows.Count > 0 Then
            sb.AppendLine()
            sb.AppendLine()
            sb.AppendLine("----------------------------------------")
            sb.AppendLine("TICKETS                                 ")
            sb.AppendLine("----------------------------------------")
            sb.AppendLine("TOTAL:  " & dtEfectuados.Rows(0).Item("Cuenta"))
            sb.AppendLine("DESDE:  " & dtEfectuados.Rows(0).Item("Desde"))
            sb.AppendLine("HASTA:  " & dtEfectuados.Rows(0).Item("Hasta"))
        End If
        sb.AppendLine()
        sb.AppendLine()
        sb.AppendLine("----------------------------------------")
        sb.AppendLine("FORMA PAGO                       IMPORTE")
        sb.AppendLine("----------------------------------------")

        ' Uses the same criteria as the ticket filter, but is passed to the payment-form task
        ' instead of to a view.
        Dim fToken2 As New Cyrinex.Expertis.Engine.Filter
        If Length(data.IDTPV) > 0 Then
            fToken2.Add("IDTPV", FilterOperator.Equal, data.IDTPV)
        End If
        If Length(data.IDCentroGestion) > 0 Then
            fToken2.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)
        End If
        If EsCierre Then
            fToken2.Add("IDCierre", FilterOperator.Equal, data.IDCierre)
        End If
        fToken2.Add("FechaAlbaran", FilterOperator.Equal, data.FechaResumen)
        ' Each returned row must carry DescFormaPago and Importe. The header above prints even
        ' when there are none, and the total then shows 0.00.
        Dim dtResumen As DataTable = ExpertisApp.ExecuteTask(Of Engine.Filter, DataTable)(AddressOf General.ObtenerFormasPagoCierreDia, fToken2)
        Dim ImporteTotal As Double = 0
        Dim dr As DataRow
        For Each dr In dtResumen.Select
            ' The description is cut to 18 characters and spaces pad the line to 40. With
            ' "EFECTIVO" (8) and "1,234.50" (8), 24 spaces are added. The amount is printed
            ' whole.
            ' Separators follow the current culture.
            sb.AppendLine(Left(dr.Item("DescFormaPago"), 18) & Space(MaxCharLineas - (Left(dr.Item("DescFormaPago"), 18).Length + Format(dr.Item("Importe"), "#,0.00").Length)) & Format(dr.Item("Importe"), "#,0.00"))
            ' Sums the unformatted amounts, so the total is rounded once when printed rather than
            ' line by line.
            ImporteTotal += dr.Item("Importe")
        Next
        sb.AppendLine("                                        ")
        ' 15 is the length of "RESUMEN TOTAL: ". A total of "12,000.00" (9) gets 16 spaces
        ' before it.
        sb.AppendLine("RESUMEN TOTAL: " & Space(MaxCharLineas - (15 + Format(ImporteTotal, "#,0.00").Length)) & Format(ImporteTotal, "#,0.00"))
        sb.AppendLine("----------------------------------------")

        ' Cash journal entries are dated by FechaApunte rather than FechaAlbaran. The till, centre
        ' and closing criteria follow the same rules as above.
        Dim fTokens3 As New Cyrinex.Expertis.Engine.Filter
        If Length(data.IDTPV) > 0 Then
            fTokens3.Add("IDTPV", FilterOperator.Equal, data.IDTPV)
        End If
        If Length(data.IDCentroGestion) > 0 Then
            fTokens3.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)
        End If
        fTokens3.Add("FechaApunte", FilterOperator.Equal, data.FechaResumen)
        If EsCierre Then
            fTokens3.Add("IDCierre", FilterOperator.Equal, data.IDCierre)
        End If

        Dim dtEntradasSalidas As DataTable = New DataEngine().Filter("tbDiarioCaja", fTokens3)
        ' The section is printed only when the journal has rows for the filter. Within it, each
        ' total appears only when it has at least one non-null amount.
        If Not dtEntradasSalidas Is Nothing AndAlso dtEntradasSalidas.Rows.Count > 0 Then
            sb.AppendLine()
            sb.AppendLine()
            sb.AppendLine("----------------------------------------")
            sb.AppendLine("MOVIMIENTOS CAJA                        ")
            sb.AppendLine("----------------------------------------")
            Dim filasEntrada() As DataRow
            Dim filasSalida() As DataRow

            ' Type 1 rows are printed as ENTRADAS. SUM skips nulls, so rows of 50 and 20.5 plus a
            ' null give "70.50" in the current culture's format.
            filasEntrada = dtEntradasSalidas.Select("IDTipoMovimiento = 1 AND NOT ImporteA IS NULL")
            If filasEntrada.Length > 0 Then
                Dim ImporteEntradaCaja As Double = dtEntradasSalidas.Compute("SUM(ImporteA)", "IDTipoMovimiento = 1")
                sb.AppendLine("ENTRADAS:  " & Format(Nz(ImporteEntradaCaja, 0), "#,0.00"))
            End If
            ' Type 0 rows are printed as SALIDAS in the same way.
            filasSalida = dtEntradasSalidas.Select("IDTipoMovimiento = 0 AND NOT ImporteA IS NULL")
            If filasSalida.Length > 0 Then
                Dim ImporteSalidaCaja As Double = dtEntradasSalidas.Compute("SUM(ImporteA)", "IDTipoMovimiento = 0")
                sb.AppendLine("SALIDAS:   " & Format(Nz(ImporteSalidaCaja, 0), "#,0.00"))
            End If
        End If
        ' Four blank lines close the summary, where two open it.
        sb.AppendLine()
        sb.AppendLine()
        sb.AppendLine()
        sb.AppendLine()
        Return sb
    End Function

    ''' <summary>
    ''' Writes the same summary as ImprimirOPOS straight to StrFile plus ".txt". The file is opened
    ''' for appending in the system's default ANSI code page, so each call adds another summary
    ''' after what is already there.
    ''' </summary>
    Public Shared Sub ImprimirTXT(ByVal StrFile As String, ByVal Data As InfoImprimirTicket, ByVal EsCierre As Boolean)
        Dim sw As New System.IO.StreamWriter(StrFile & ".txt", True, System.Text.Encoding.Default)
        ' The Finally block closes the writer, flushing what was written, even when a query or the
        ' company lookup throws part way.
        Try
        Dim MaxCharLineas As Integer = 40

        sw.WriteLine()
        sw.WriteLine()
        sw.WriteLine(String.Format("{0,-23}", ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing).Rows(0).Item("DescEmpresa"), 23))
        sw.WriteLine()
        sw.WriteLine()
        sw.WriteLine("CAJA          : " & Data.IDTPV)
        sw.WriteLine("MONEDA        : EURO")
        sw.WriteLine("FECHA/HORA    : " & Data.FechaResumen)

        sw.WriteLine("CENTRO GESTIÓN: " & Data.IDCentroGestion & "-" & Left(Data.DescCentroGestion, MaxCharLineas - (Length(Data.IDCentroGestion) + 17)))


        Dim fTokens As New Cyrinex.Expertis.Engine.Filter
        If Length(Data.IDTPV) > 0 Then
            fTokens.Add("IDTPV", FilterOperator.Equal, Data.IDTPV)
        End If
        If Length(Data.IDCentroGestion) > 0 Then
            fTokens.Add("IDCentroGestion", FilterOperator.Equal, Data.IDCentroGestion)
        End If
        fTokens.Add("FechaAlbaran", FilterOperator.Equal, Data.FechaResumen)
        Dim strVista As String = String.Empty
        If EsCierre Then
            ' Here IDCierre is added to the ticket filter only when Length reports it non-empty.
            ' The payment-form and cash filters below add it whenever EsCierre is True.
            If Length(Data.IDCierre) > 0 Then
                fTokens.Add("IDCierre", FilterOperator.Equal, Data.IDCierre)
            End If
            strVista = "vrptArqueoTicketAlbaran"
        Else
            strVista = "vRptResumenTickets"
        End If
        Dim dtEfectuados As DataTable = New DataEngine().Filter(strVista, fTokens)
        If Not dtEfectuados Is Nothing AndAlso dtEfectuados.Rows.Count > 0 Then
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("----------------------------------------")
            sw.WriteLine("TICKETS                                 ")
            sw.WriteLine("----------------------------------------")
            sw.WriteLine("TOTAL:  " & dtEfectuados.Rows(0).Item("Cuenta"))
            sw.WriteLine("DESDE:  " & dtEfectuados.Rows(0).Item("Desde"))
            sw.WriteLine("HASTA:  " & dtEfectuados.Rows(0).Item("Hasta"))
        End If
        sw.WriteLine()
        sw.WriteLine()
        sw.WriteLine("----------------------------------------")
        sw.WriteLine("FORMA PAGO                       IMPORTE")
        sw.WriteLine("----------------------------------------")

        Dim fToken2 As New Cyrinex.Expertis.Engine.Filter
        If Length(Data.IDTPV) > 0 Then
            fToken2.Add("IDTPV", FilterOperator.Equal, Data.IDTPV)
        End If
        If Length(Data.IDCentroGestion) > 0 Then
            fToken2.Add("IDCentroGestion", FilterOperator.Equal, Data.IDCentroGestion)
        End If
        If EsCierre Then
            fToken2.Add("IDCierre", FilterOperator.Equal, Data.IDCierre)
        End If
        fToken2.Add("FechaAlbaran", FilterOperator.Equal, Data.FechaResumen)
        Dim dtResumen As DataTable = ExpertisApp.ExecuteTask(Of Engine.Filter, DataTable)(AddressOf General.ObtenerFormasPagoCierreDia, fToken2)
        Dim ImporteTotal As Double = 0
        Dim dr As DataRow
        For Each dr In dtResumen.Select
            ' Uses the same 40-column layout as ImprimirOPOS: the description is cut to 18
            ' characters and the amount is right-aligned.
            sw.WriteLine(Left(dr.Item("DescFormaPago"), 18) & Space(MaxCharLineas - (Left(dr.Item("DescFormaPago"), 18).Length + Format(dr.Item("Importe"), "#,0.00").Length)) & Format(dr.Item("Importe"), "#,0.00"))
            ImporteTotal += dr.Item("Importe")
        Next
        sw.WriteLine("                                        ")
        ' 15 is the length of "RESUMEN TOTAL: ", so the total ends at column 40.
        sw.WriteLine("RESUMEN TOTAL: " & Space(MaxCharLineas - (15 + Format(ImporteTotal, "#,0.00").Length)) & Format(ImporteTotal, "#,0.00"))
        sw.WriteLine("----------------------------------------")

        Dim fTokens3 As New Cyrinex.Expertis.Engine.Filter
        If Length(Data.IDTPV) > 0 Then
            fTokens3.Add("IDTPV", FilterOperator.Equal, Data.IDTPV)
        End If
        If Length(Data.IDCentroGestion) > 0 Then
            fTokens3.Add("IDCentroGestion", FilterOperator.Equal, Data.IDCentroGestion)
        End If
        fTokens3.Add("FechaApunte", FilterOperator.Equal, Data.FechaResumen)
        If EsCierre Then
            fTokens3.Add("IDCierre", FilterOperator.Equal, Data.IDCierre)
        End If

        Dim dtEntradasSalidas As DataTable = New DataEngine().Filter("tbDiarioCaja", fTokens3)
        If Not dtEntradasSalidas Is Nothing AndAlso dtEntradasSalidas.Rows.Count > 0 Then
            sw.WriteLine()
            sw.WriteLine()
            sw.WriteLine("----------------------------------------")
            sw.WriteLine("MOVIMIENTOS CAJA                        ")
            sw.WriteLine("----------------------------------------")
            Dim filasEntrada() As DataRow
            Dim filasSalida() As DataRow

            filasEntrada = dtEntradasSalidas.Select("IDTipoMovimiento = 1 AND NOT ImporteA IS NULL")
            If filasEntrada.Length > 0 Then
                Dim ImporteEntradaCaja As Double = dtEntradasSalidas.Compute("SUM(ImporteA)", "IDTipoMovimiento = 1")
                sw.WriteLine("ENTRADAS:  " & Format(Nz(ImporteEntradaCaja, 0), "#,0.00"))
            End If
            filasSalida = dtEntradasSalidas.Select("IDTipoMovimiento = 0 AND NOT ImporteA IS NULL")
            If filasSalida.Length > 0 Then
                Dim ImporteSalidaCaja As Double = dtEntradasSalidas.Compute("SUM(ImporteA)", "IDTipoMovimiento = 0")
                sw.WriteLine("SALIDAS:   " & Format(Nz(ImporteSalidaCaja, 0), "#,0.00"))
            End If
        End If
        sw.WriteLine()
        sw.WriteLine()
        sw.WriteLine()
        sw.WriteLine()
        Finally
            sw.Close()
        End Try
    End Sub
End Class
