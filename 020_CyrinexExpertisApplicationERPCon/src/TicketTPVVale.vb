' Builds the printed text of a sales voucher from the first row of the ticket table and the first
' row of the voucher table. ImprimirOPOS returns the text in a StringBuilder, and ImprimirTXT
' appends the same layout to a text file. Both expect each table to hold at least one row; an
' empty table raises an exception before anything is returned or the file is closed.
Imports Cyrinex.Expertis.Engine

Public Class TicketTPVVale

    Public Shared Function ImprimirOPOS(ByVal data As InfoImprimirTicket) As System.Text.StringBuilder
        Dim sptxt As New Text.StringBuilder
        sptxt.Remove(0, sptxt.Length)
        sptxt.AppendLine()
        ' The "{0,-23}" format pads the company name with spaces to at least 23 characters, but a
        ' longer name is not cut. The second argument is not referenced by the format.
        sptxt.AppendLine(String.Format("{0,-23}", data.TicketTPV.Rows(0)("DescEmpresa"), 23))
        sptxt.AppendLine(String.Format("{0,-26}", data.TicketTPV.Rows(0)("Direccion"), 26))
        sptxt.AppendLine("TELEFONO:  " & data.TicketTPV.Rows(0)("Telefono"))
        sptxt.AppendLine("N.I.F.: " & data.TicketTPV.Rows(0)("Cif"))
        sptxt.AppendLine()
        sptxt.AppendLine("CAJA  : " & data.TicketTPV.Rows(0)("DescCentroGestion"))
        sptxt.AppendLine("TICKET: " & data.TicketTPV.Rows(0)("NAlbaran"))
        sptxt.AppendLine("VALE: " & data.DatosVale.Rows(0)("IDVale"))
        sptxt.AppendLine("FECHA : " & data.TicketTPV.Rows(0)("FechaAlbaran"))
        sptxt.AppendLine("FECHA CADUCIDAD: " & data.DatosVale.Rows(0)("FechaCaducidad"))

        sptxt.AppendLine()

        sptxt.AppendLine("----------------------------------------")
        sptxt.AppendLine("OBSERVACIONES                           ")
        sptxt.AppendLine("----------------------------------------")

        sptxt.AppendLine(Nz(data.DatosVale.Rows(0)("Observaciones"), String.Empty))

        sptxt.AppendLine()

        sptxt.AppendLine()
        sptxt.AppendLine("========================================")
        ' The amount is formatted with two decimals and right-aligned in 19 characters, so with
        ' the 21-character label the line is 40 wide, like the rules. For example, 12.5 becomes
        ' "12.50" after 14 spaces. Values below 1 lose the leading zero, so 0.5 becomes ".50".
        ' Left keeps only the first 19 characters of a longer value.
        sptxt.AppendLine("IMPORTE              " & Left(String.Format("{0,19}", Format(CDbl(data.DatosVale.Rows(0)("Importe")), "#.00")), 19))
        sptxt.AppendLine("========================================")
        ' Ten trailing blank lines end every ticket.
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        sptxt.AppendLine()
        Return sptxt


    End Function

    Public Shared Sub ImprimirTXT(ByVal StrFile As String, ByVal data As InfoImprimirTicket)
        ' The ".txt" extension is added to StrFile. With append set to True, each call adds
        ' another ticket after any existing content. The text is written in the system's default
        ' ANSI code page.
        Dim sw As New System.IO.StreamWriter(StrFile & ".txt", True, System.Text.Encoding.Default)
        Try

        sw.WriteLine()
        sw.WriteLine(String.Format("{0,-23}", data.TicketTPV.Rows(0)("DescEmpresa"), 23))
        sw.WriteLine(String.Format("{0,-26}", data.TicketTPV.Rows(0)("Direccion"), 26))

        sw.WriteLine("TELEFONO:  " & data.TicketTPV.Rows(0)("Telefono"))
        sw.WriteLine("N.I.F.: " & data.TicketTPV.Rows(0)("Cif"))
        sw.WriteLine()
        sw.WriteLine("CAJA  : " & data.TicketTPV.Rows(0)("DescCentroGestion"))
        sw.WriteLine("TICKET: " & data.TicketTPV.Rows(0)("NAlbaran"))
        sw.WriteLine("VALE: " & data.DatosVale.Rows(0)("IDVale"))
        sw.WriteLine("FECHA : " & data.TicketTPV.Rows(0)("FechaAlbaran"))

        sw.WriteLine("FECHA CADUCIDAD: " & data.DatosVale.Rows(0)("FechaCaducidad"))

        sw.WriteLine()

        sw.WriteLine("----------------------------------------")
        sw.WriteLine("OBSERVACIONES                           ")
        sw.WriteLine("----------------------------------------")

        sw.WriteLine(Nz(data.DatosVale.Rows(0)("Observaciones"), String.Empty))


        sw.WriteLine()

        sw.WriteLine()
        sw.WriteLine("========================================")
        sw.WriteLine("IMPORTE              " & Left(String.Format("{0,19}", Format(CDbl(data.DatosVale.Rows(0)("Importe")), "#.00")), 19))
        sw.WriteLine("========================================")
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
        Finally
            ' Close runs even when reading a row or column throws, so the file handle is released
            ' either way.
            sw.Close()
        End Try
    End Sub
End Class
