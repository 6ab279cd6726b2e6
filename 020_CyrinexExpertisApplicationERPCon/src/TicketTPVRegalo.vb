' Prints a gift receipt that lists articles and quantities but no prices, totals, taxes or
' payments. ImprimirOPOS returns the text in a StringBuilder, and ImprimirTXT appends the same
' layout to a text file. Both read the header from the first row of TicketTPV and build one
' article line from each of its rows, and they share no state.
Imports System.IO
Imports System.Text

Imports Cyrinex.Expertis.Business.TPV

''' <summary>
''' Holds only shared methods and no fields, so each printout depends only on the InfoImprimirTicket
''' argument.
''' </summary>
Public Class TicketTPVRegalo

    ''' <summary>
    ''' Header values come from Rows(0), so an empty TicketTPV throws before any line is built.
    ''' Unlike the sale receipt, there is no customer block, and the document number is labelled
    ''' TICKET.
    ''' </summary>
    Public Shared Function ImprimirOPOS(ByVal data As InfoImprimirTicket) As StringBuilder

        Dim Linea As DataRow

        Dim lsb As New System.Text.StringBuilder
        lsb.Remove(0, lsb.Length)

        lsb.AppendLine()
        lsb.AppendLine(String.Format("{0,-23}", data.TicketTPV.Rows(0).Item("DescEmpresa"), 23))
        lsb.AppendLine(String.Format("{0,-26}", data.TicketTPV.Rows(0).Item("Direccion"), 26))
        lsb.AppendLine("TELEFONO:  " & data.TicketTPV.Rows(0).Item("Telefono"))
        lsb.AppendLine("N.I.F.: " & data.TicketTPV.Rows(0).Item("Cif"))
        lsb.AppendLine()

        lsb.AppendLine("CAJA  : " & data.TicketTPV.Rows(0).Item("DescCentroGestion"))
        lsb.AppendLine("TICKET: " & data.TicketTPV.Rows(0).Item("NAlbaran"))
        lsb.AppendLine("FECHA : " & data.TicketTPV.Rows(0).Item("FechaAlbaran"))
        lsb.AppendLine()
        lsb.AppendLine("----------------------------------------")
        lsb.AppendLine("ARTICULO                           UNID.")
        lsb.AppendLine("----------------------------------------")
        ' Each line is an 18-character description, a space and the quantity right-aligned in 19
        ' characters, 38 in all, two short of the 40-character rules; Left cuts a longer
        ' description to 18.
        For Each Linea In data.TicketTPV.Select()
            lsb.AppendLine( _
                        Microsoft.VisualBasic.Left(String.Format("{0,-18}", Linea("DescArticulo")), 18) & " " & _
                        Microsoft.VisualBasic.Left(String.Format("{0,19}", Format(Linea("QServida"), "#0")), 19))
        Next
        lsb.AppendLine("----------------------------------------")

        ' Eight blank lines after the closing rule are the only trailer of the returned text.
        lsb.AppendLine()
        lsb.AppendLine()
        lsb.AppendLine()
        lsb.AppendLine()
        lsb.AppendLine()
        lsb.AppendLine()
        lsb.AppendLine()
        lsb.AppendLine()

        Return lsb

    End Function

#Disable Warning BC42301 ' Falta una etiqueta XML para la variable de comentario documentado "strfile".
    ''' <summary> método que imprime un ticket </summary>
    ''' <param name="strfile">nombre de la impresora elegida</param>
    ''' <param name="data">datos del ticket</param>
    Public Shared Sub ImprimirTXT(ByVal strfile As String, ByVal data As InfoImprimirTicket)
        ' Append mode adds each gift ticket to the end of strfile plus .txt, creating the file if
        ' needed; the Using block closes the writer even if reading a row throws.
        Using impresora As New StreamWriter(strfile & ".txt", True, Encoding.Default)
        Dim Linea As DataRow

        impresora.WriteLine()

        impresora.WriteLine(String.Format("{0,-23}", data.TicketTPV.Rows(0).Item("DescEmpresa"), 23))
        impresora.WriteLine(String.Format("{0,-26}", data.TicketTPV.Rows(0).Item("Direccion"), 26))
        impresora.WriteLine("TELEFONO:  " & data.TicketTPV.Rows(0).Item("Telefono"))
        impresora.WriteLine("N.I.F.: " & data.TicketTPV.Rows(0).Item("Cif"))
        impresora.WriteLine()

        impresora.WriteLine("CAJA  : " & data.TicketTPV.Rows(0).Item("DescCentroGestion"))
        impresora.WriteLine("TICKET: " & data.TicketTPV.Rows(0).Item("NAlbaran"))
        impresora.WriteLine("FECHA : " & data.TicketTPV.Rows(0).Item("FechaAlbaran"))
        impresora.WriteLine()
        impresora.WriteLine("----------------------------------------")
        impresora.WriteLine("ARTICULO                           UNID.")
        impresora.WriteLine("----------------------------------------")
        ' Same article and quantity layout as ImprimirOPOS, one line per row of TicketTPV.
        For Each Linea In data.TicketTPV.Select()
            impresora.WriteLine( _
                        Microsoft.VisualBasic.Left(String.Format("{0,-18}", Linea("DescArticulo")), 18) & " " & _
                        Microsoft.VisualBasic.Left(String.Format("{0,19}", Format(Linea("QServida"), "#0")), 19))
        Next

        impresora.WriteLine("----------------------------------------")

        ' Twelve blank lines end the file version, four more than the text ImprimirOPOS returns.
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.WriteLine()
        impresora.Close()
        End Using

    End Sub
#Enable Warning BC42301 ' Falta una etiqueta XML para la variable de comentario documentado "strfile".
End Class
