' Builds a 40-column point-of-sale receipt from an InfoImprimirTicket. ImprimirOPOS returns the
' text in a StringBuilder, while ImprimirTXT appends the same layout to a text file. Both follow
' the same order: the company header and an optional customer block from the first row of
' TicketTPV, one line per row of TicketTPV, then the total and cash tendered/change. After that
' come one line per VAT row, an optional payment-method list, and either a loyalty-card block or
' blank padding. Neither method keeps state, so they can be called in any order, and columns are
' fixed-width by padding with String.Format alignment and cutting with Left.
Imports System.IO
Imports System.Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosGenericos
Imports Cyrinex.Expertis.Business.TPV

''' <summary>
''' Holds only shared methods; nothing is stored between calls, so every part of the printout comes
''' from the InfoImprimirTicket passed in.
''' </summary>
Public Class TicketTPV

    ''' <summary>
    ''' Returns the receipt text instead of writing it, so the caller decides where it goes. Header
    ''' fields are read from Rows(0) of TicketTPV, so that table needs at least one row or the
    ''' indexing throws. When EsTicket is set, line prices come from the PVP columns; otherwise they
    ''' come from Precio and Importe.
    ''' </summary>
    Public Shared Function ImprimirOPOS(ByVal data As InfoImprimirTicket) As StringBuilder

        Dim Linea As DataRow
        Dim LineaIVA As DataRow
        Dim LineaCobro As DataRow
        Dim lsb As New System.Text.StringBuilder

        lsb.Remove(0, lsb.Length)
        lsb.AppendLine()

        lsb.AppendLine()
        ' The negative alignment pads the name on the right to at least 23 characters but never
        ' shortens it, so a longer company name prints whole; the trailing 23 is not referenced by
        ' the format string.
        lsb.AppendLine(String.Format("{0,-23}", data.TicketTPV.Rows(0).Item("DescEmpresa"), 23))
        lsb.AppendLine(String.Format("{0,-26}", data.TicketTPV.Rows(0).Item("Direccion"), 26))
        lsb.AppendLine("TELEFONO:  " & data.TicketTPV.Rows(0).Item("Telefono"))
        lsb.AppendLine("N.I.F.: " & data.TicketTPV.Rows(0).Item("Cif"))
        lsb.AppendLine()
        ' The customer block is printed only when ImprimirDatosCliente is set, and its fields are
        ' read from the same first row as the company header.
        If data.ImprimirDatosCliente Then
            lsb.AppendLine("CLIENTE:")
            lsb.AppendLine(data.TicketTPV.Rows(0).Item("RazonSocialClte"))
            lsb.AppendLine(data.TicketTPV.Rows(0).Item("DireccionClte"))

            lsb.AppendLine(data.TicketTPV.Rows(0).Item("CodPostalClte") & " " & data.TicketTPV.Rows(0).Item("PoblacionClte"))
            lsb.AppendLine(data.TicketTPV.Rows(0).Item("ProvinciaClte"))
            lsb.AppendLine("N.I.F.:  " & data.TicketTPV.Rows(0).Item("CifCliente"))
            lsb.AppendLine()
        End If

        lsb.AppendLine("CAJA  : " & data.TicketTPV.Rows(0).Item("DescCentroGestion"))
        lsb.AppendLine("FACT. : " & data.TicketTPV.Rows(0).Item("NAlbaran"))
        lsb.AppendLine("FECHA : " & data.TicketTPV.Rows(0).Item("FechaAlbaran"))
        lsb.AppendLine()
        lsb.AppendLine("----------------------------------------")
        lsb.AppendLine("ARTICULO             UNID.   IMP.  TOTAL")
        lsb.AppendLine("----------------------------------------")
        ' Select() with no filter returns every row of TicketTPV, so each row becomes one article
        ' line while row 0 also serves as the source of the header.
        For Each Linea In data.TicketTPV.Select()
            Select Case data.EsTicket
                Case True
                    ' Column widths 18 + 1 + 3 + 1 + 8 + 1 + 8 add up to 40, the width of the
                    ' dashed rules. Each field is first padded by String.Format and then cut by
                    ' Left, so an over-long value loses its rightmost characters; for example, an
                    ' amount formatted as 12,345.67 keeps only 12,345.6.
                    lsb.AppendLine( _
                          Microsoft.VisualBasic.Left(String.Format("{0,-18}", Linea("DescArticulo")), 18) & " " & _
                          Microsoft.VisualBasic.Left(String.Format("{0,3}", Format(Linea("QServida"), "#0")), 3) & " " & _
                          Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("PVP"), "#,0.00")), 8) & " " & _
                          Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("ImportePVP"), "#,0.00")), 8))

                Case Else

                    ' Same layout as the ticket branch but reading Precio and Importe; ImprimirTXT
                    ' reads ImpLinea for this last column instead, so the two outputs differ
                    ' whenever those columns hold different values.
                    lsb.AppendLine( _
                              Microsoft.VisualBasic.Left(String.Format("{0,-18}", Linea("DescArticulo")), 18) & " " & _
                              Microsoft.VisualBasic.Left(String.Format("{0,3}", Format(Linea("QServida"), "#0")), 3) & " " & _
                              Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("Precio"), "#,0.00")), 8) & " " & _
                              Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("Importe"), "#,0.00")), 8))

            End Select
        Next
        lsb.AppendLine("----------------------------------------")
        lsb.AppendLine()
        ' The total is read from row 0 rather than summed from the article lines, so it shows
        ' whatever the first row carries.
        lsb.AppendLine("   TOTAL  : " & Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(data.TicketTPV.Rows(0).Item("ImpTotal"), "#,0.00")), 8))
        ' A zero amount tendered leaves ENTREGA and CAMBIO as bare labels; any other value prints
        ' both, with the change taken directly from PagoCambio rather than computed here.
        If data.PagoEntregado = 0 Then
            lsb.AppendLine("   ENTREGA:")
            lsb.AppendLine("   CAMBIO :")
        Else
            lsb.AppendLine("   ENTREGA: " & Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(CDec(data.PagoEntregado), "#,0.00")), 8))
            lsb.AppendLine("   CAMBIO : " & Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(CDec(data.PagoCambio), "#,0.00")), 8))
        End If

        lsb.AppendLine()
        lsb.AppendLine("IVA:    BASE     %      IVA         R.E.")
        lsb.AppendLine("----------------------------------------")
        For Each LineaIVA In data.TipoIVA.Select()
            ' Eight leading spaces sit under the IVA: label, followed by 8 + 2 + 4 + 2 + 8 + 8 =
            ' 32 characters, 40 in all. The rate column holds four characters, so a factor of 4
            ' prints as 4.00, while values of 10 or more are cut to their first four characters.
            lsb.AppendLine( _
                         "        " & _
                         Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(LineaIVA("BaseImponible"), "#,0.00")), 8) & "  " & _
                         Microsoft.VisualBasic.Left(String.Format("{0,4}", Format(LineaIVA("factor"), "#.00")), 4) & "  " & _
                         Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(LineaIVA("Importe"), "#,0.00")), 8) & "" & _
                         Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(LineaIVA("ImpRE"), "#,0.00")), 8))
        Next
        ' The payment list is skipped both when FormasCobro is Nothing and when it has no rows;
        ' each row prints a 20-character description, a space and a 10-character amount.
        If data.FormasCobro IsNot Nothing AndAlso data.FormasCobro.Rows.Count > 0 Then
            lsb.AppendLine()
            lsb.AppendLine("FORMAS DE COBRO            IMPORTE")
            lsb.AppendLine("----------------------------------------")
            For Each LineaCobro In data.FormasCobro.Select()
                lsb.AppendLine( _
                    Microsoft.VisualBasic.Left(String.Format("{0,-20}", LineaCobro("DescFormaPago")), 20) & " " & _
                    Microsoft.VisualBasic.Left(String.Format("{0,10}", Format(LineaCobro("Importe"), "#,0.00")), 10))
            Next
        End If
        lsb.AppendLine()
        lsb.AppendLine()
        ' With a card identifier, the loyalty block shows the card and the points from
        ' PuntosVentas and PuntosTotales; without one, seven blank lines are printed in its place.
        If Length(data.IDTarjeta) > 0 Then
            lsb.AppendLine("----------------------------------------")
            lsb.AppendLine("Su Tarjeta es: " & data.IDTarjeta)
            lsb.AppendLine("---")
            lsb.AppendLine("Puntos Acumulados en esta Venta: " & data.PuntosVentas & ".")
            lsb.AppendLine("---")
            lsb.AppendLine("Total de Puntos Acumulados: " & data.PuntosTotales & ".")
            lsb.AppendLine("----------------------------------------")
        Else
            lsb.AppendLine()
            lsb.AppendLine()
            lsb.AppendLine()
            lsb.AppendLine()
            lsb.AppendLine()
            lsb.AppendLine()
            lsb.AppendLine()
        End If

        Return lsb


    End Function

#Disable Warning BC42301 ' Falta una etiqueta XML para la variable de comentario documentado "StrFile".
    ''' <summary> método que imprimirá el ticket</summary>
    ''' <param name="StrFile">nombre de la impresora</param>
    ''' <param name="Data">datos del ticket</param>
    Public Shared Sub ImprimirTXT(ByVal StrFile As String, ByVal Data As InfoImprimirTicket)

        ' Writes the same sections in the same order as ImprimirOPOS, but straight to the file, so
        ' nothing is returned to the caller.
        Dim Linea As DataRow
        Dim LineaIVA As DataRow
        Dim LineaCobro As DataRow

        ' Append set to True adds each ticket to the end of StrFile plus .txt, creating the file
        ' if it is absent, in the system default encoding; the Using block closes the writer even
        ' if reading a row throws midway.
        Using impresora As New StreamWriter(StrFile & ".txt", True, Encoding.Default)
        impresora.WriteLine()
        impresora.WriteLine(String.Format("{0,-23}", Data.TicketTPV.Rows(0).Item("DescEmpresa"), 23))
        impresora.WriteLine(String.Format("{0,-26}", Data.TicketTPV.Rows(0).Item("Direccion"), 26))
        impresora.WriteLine("TELEFONO:  " & Data.TicketTPV.Rows(0).Item("Telefono"))
        impresora.WriteLine("N.I.F.: " & Data.TicketTPV.Rows(0).Item("Cif"))
        impresora.WriteLine()
        If Data.ImprimirDatosCliente Then
            impresora.WriteLine("CLIENTE:")
            impresora.WriteLine(Data.TicketTPV.Rows(0).Item("RazonSocialClte"))
            impresora.WriteLine(Data.TicketTPV.Rows(0).Item("DireccionClte"))

            impresora.WriteLine(Data.TicketTPV.Rows(0).Item("CodPostalClte") & " " & Data.TicketTPV.Rows(0).Item("PoblacionClte"))
            impresora.WriteLine(Data.TicketTPV.Rows(0).Item("ProvinciaClte"))
            impresora.WriteLine("N.I.F.:  " & Data.TicketTPV.Rows(0).Item("CifCliente"))
            impresora.WriteLine()
        End If

        impresora.WriteLine("CAJA  : " & Data.TicketTPV.Rows(0).Item("DescCentroGestion"))
        impresora.WriteLine("FACT. : " & Data.TicketTPV.Rows(0).Item("NAlbaran"))
        impresora.WriteLine("FECHA : " & Data.TicketTPV.Rows(0).Item("FechaAlbaran"))
        impresora.WriteLine()
        impresora.WriteLine("----------------------------------------")
        impresora.WriteLine("ARTICULO             UNID.   IMP.  TOTAL")
        impresora.WriteLine("----------------------------------------")
        ' Rows are walked in the same order and with the same 40-character layout as in
        ' ImprimirOPOS.
        For Each Linea In Data.TicketTPV.Select()

            Select Case Data.EsTicket
                Case True
                    impresora.WriteLine( _
                                    Microsoft.VisualBasic.Left(String.Format("{0,-18}", Linea("DescArticulo")), 18) & " " & _
                                    Microsoft.VisualBasic.Left(String.Format("{0,3}", Format(Linea("QServida"), "#0")), 3) & " " & _
                                    Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("PVP"), "#,0.00")), 8) & " " & _
                                    Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("ImportePVP"), "#,0.00")), 8))

                Case Else

                    impresora.WriteLine( _
                                  Microsoft.VisualBasic.Left(String.Format("{0,-18}", Linea("DescArticulo")), 18) & " " & _
                                  Microsoft.VisualBasic.Left(String.Format("{0,3}", Format(Linea("QServida"), "#0")), 3) & " " & _
                                  Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("Precio"), "#,0.00")), 8) & " " & _
                                  Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Linea("ImpLinea"), "#,0.00")), 8))
            End Select
        Next
        impresora.WriteLine("----------------------------------------")
        impresora.WriteLine()
        impresora.WriteLine("   TOTAL  : " & Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Data.TicketTPV.Rows(0).Item("ImpTotal"), "#,0.00")), 8))
        ' Same zero check as ImprimirOPOS: a zero amount tendered leaves both labels empty.
        If Data.PagoEntregado = 0 Then
            impresora.WriteLine("   ENTREGA:")
            impresora.WriteLine("   CAMBIO :")
        Else
            impresora.WriteLine("   ENTREGA: " & Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Data.PagoEntregado, "#,0.00")), 8))
            impresora.WriteLine("   CAMBIO : " & Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(Data.PagoCambio, "#,0.00")), 8))
        End If

        impresora.WriteLine()
        impresora.WriteLine("IVA:    BASE       %       IVA      R.E.")
        impresora.WriteLine("----------------------------------------")
        For Each LineaIVA In Data.TipoIVA.Select()
            impresora.WriteLine( _
                         "        " & _
                         Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(LineaIVA("BaseImponible"), "#,0.00")), 8) & "  " & _
                         Microsoft.VisualBasic.Left(String.Format("{0,4}", Format(LineaIVA("factor"), "#.00")), 4) & "  " & _
                         Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(LineaIVA("Importe"), "#,0.00")), 8) & "" & _
                         Microsoft.VisualBasic.Left(String.Format("{0,8}", Format(LineaIVA("ImpRE"), "#,0.00")), 8))
        Next
        impresora.WriteLine()
        ' The blank line above this block is written unconditionally, so it appears even when no
        ' payment list follows, unlike ImprimirOPOS.
        If Data.FormasCobro IsNot Nothing AndAlso Data.FormasCobro.Rows.Count > 0 Then
            impresora.WriteLine("FORMAS DE COBRO       IMPORTE")
            impresora.WriteLine("----------------------------------------")
            For Each LineaCobro In Data.FormasCobro.Select()
                impresora.WriteLine( _
                    Microsoft.VisualBasic.Left(String.Format("{0,-20}", LineaCobro("DescFormaPago")), 20) & " " & _
                    Microsoft.VisualBasic.Left(String.Format("{0,10}", Format(LineaCobro("Importe"), "#,0.00")), 10))
            Next
        End If
        impresora.WriteLine()
        impresora.WriteLine()
        If Length(Data.IDTarjeta) > 0 Then
            impresora.WriteLine("----------------------------------------")
            impresora.WriteLine("Su Tarjeta es: " & Data.IDTarjeta)
            impresora.WriteLine("---")
            impresora.WriteLine("Puntos Acumulados en esta Venta: " & Data.PuntosVentas & ".")
            impresora.WriteLine("---")
            impresora.WriteLine("Total de Puntos Acumulados: " & Data.PuntosTotales & ".")
            impresora.WriteLine("----------------------------------------")
        Else
            impresora.WriteLine()
            impresora.WriteLine()
            impresora.WriteLine()
            impresora.WriteLine()
            impresora.WriteLine()
            impresora.WriteLine()
            impresora.WriteLine()
        End If
        ' Eight more blank lines end every ticket written to the file, after either the card block
        ' or its padding, so tickets appended one after another stay apart.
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
#Enable Warning BC42301 ' Falta una etiqueta XML para la variable de comentario documentado "StrFile".
End Class
