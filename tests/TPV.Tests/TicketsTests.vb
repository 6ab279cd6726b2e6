' 020 ControlCajaTickets: the texts the till prints (the sale's ticket, and the summary of a day or
' of a closed session), made from the data the till reads.
<TestFixture()> Public Class TicketsTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Importe(ByVal valor As Double) As String
        Return Format(valor, "#,0.00")
    End Function

    <Test()> Public Sub ElResumenDelCierreSumaLosTicketsPorFormaDePago()
        Dim cierre As Integer = New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.TPV.General), "GetAutonumericTPV", Nothing)
        Dim v1 As Integer = Ventas.Nueva(cierre)
        Ventas.Pago(v1, "EF086", 30, 50)
        Ventas.Pago(v1, "TJ086", 20, 0)
        Dim v2 As Integer = Ventas.Nueva(cierre)
        Ventas.Pago(v2, "EF086", 12.5, 12.5)

        Dim info As New Tickets.InfoImprimirTicket With {.IDTPV = "C086", .IDCentroGestion = "TPV086", .DescCentroGestion = "Tienda del centro", .IDCierre = cierre, .FechaResumen = Date.Today}
        Dim lineas As List(Of String) = Tickets.TicketResumenCierre.ImprimirOPOS(info, True).ToString().Replace(vbCr, "").Split(CChar(vbLf)).ToList()

        CollectionAssert.Contains(lineas, "CAJA          : C086")
        CollectionAssert.Contains(lineas, "TOTAL:  2", "two tickets in the session")
        CollectionAssert.Contains(lineas, "DESDE:  T086-" & v1)
        CollectionAssert.Contains(lineas, "HASTA:  T086-" & v2)
        Dim efectivo As String = lineas.First(Function(l) l.StartsWith("Efectivo"))
        StringAssert.EndsWith(Importe(42.5), efectivo)
        Assert.AreEqual(40, efectivo.Length, "a line of the roll")
        StringAssert.EndsWith(Importe(20), lineas.First(Function(l) l.StartsWith("Tarjeta")))
        StringAssert.EndsWith(Importe(62.5), lineas.First(Function(l) l.StartsWith("RESUMEN TOTAL:")))
    End Sub

    ''' <summary>A session of 12.345,60 in cash: its line and the summary's total print the whole amount, not its first 8 characters.</summary>
    <Test()> Public Sub ElResumenDelCierreImprimeEnteroUnImporteDeCincoCifras()
        Dim cierre As Integer = New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.TPV.General), "GetAutonumericTPV", Nothing)
        Dim v1 As Integer = Ventas.Nueva(cierre)
        Ventas.Pago(v1, "EF086", 12345.6, 12345.6)

        Dim info As New Tickets.InfoImprimirTicket With {.IDTPV = "C086", .IDCentroGestion = "TPV086", .DescCentroGestion = "Tienda del centro", .IDCierre = cierre, .FechaResumen = Date.Today}
        Dim lineas As List(Of String) = Tickets.TicketResumenCierre.ImprimirOPOS(info, True).ToString().Replace(vbCr, "").Split(CChar(vbLf)).ToList()

        Dim efectivo As String = lineas.First(Function(l) l.StartsWith("Efectivo"))
        StringAssert.EndsWith(" " & Importe(12345.6), efectivo)
        Assert.AreEqual(40, efectivo.Length, "a line of the roll")
        StringAssert.EndsWith(" " & Importe(12345.6), lineas.First(Function(l) l.StartsWith("RESUMEN TOTAL:")))
    End Sub

    <Test()> Public Sub ElTicketLlevaSusLineasElTotalElCambioYElIVA()
        Dim ticket As New DataTable
        For Each c As String In {"DescEmpresa", "Direccion", "Telefono", "Cif", "DescCentroGestion", "NAlbaran", "FechaAlbaran", "DescArticulo", "QServida", "PVP", "ImportePVP", "ImpTotal"}
            ticket.Columns.Add(c, If(c = "QServida" OrElse c = "PVP" OrElse c = "ImportePVP" OrElse c = "ImpTotal", GetType(Double), GetType(String)))
        Next
        ticket.Rows.Add("Empresa", "Calle Mayor 1", "900000000", "B00000000", "Tienda del centro", "T-00001", "15/12/2026", "Martillo de carpintero grande", 2, 12.1, 24.2, 30.25)
        ticket.Rows.Add("Empresa", "Calle Mayor 1", "900000000", "B00000000", "Tienda del centro", "T-00001", "15/12/2026", "Clavos", 1, 6.05, 6.05, 30.25)
        Dim iva As New DataTable
        iva.Columns.Add("BaseImponible", GetType(Double)) : iva.Columns.Add("factor", GetType(Double)) : iva.Columns.Add("Importe", GetType(Double)) : iva.Columns.Add("ImpRE", GetType(Double))
        iva.Rows.Add(25, 21, 5.25, 0)
        Dim info As New Tickets.InfoImprimirTicket(ticket, Nothing, iva, 0, 0, Nothing, True, 30.25, 50, 19.75)

        Dim lineas As List(Of String) = Tickets.TicketTPV.ImprimirOPOS(info).ToString().Replace(vbCr, "").Split(CChar(vbLf)).ToList()
        CollectionAssert.Contains(lineas, "FACT. : T-00001")
        Dim martillo As String = lineas.First(Function(l) l.StartsWith("Martillo"))
        Assert.AreEqual("Martillo de carpin   2 " & String.Format("{0,8}", Importe(12.1)) & " " & String.Format("{0,8}", Importe(24.2)), martillo, "the description cut to its column")
        CollectionAssert.Contains(lineas, "   TOTAL  : " & String.Format("{0,8}", Importe(30.25)))
        CollectionAssert.Contains(lineas, "   ENTREGA: " & String.Format("{0,8}", Importe(50)))
        CollectionAssert.Contains(lineas, "   CAMBIO : " & String.Format("{0,8}", Importe(19.75)))
        StringAssert.Contains(Importe(5.25), lineas.First(Function(l) l.StartsWith("        ") AndAlso l.Contains(Importe(25))), "the VAT of its base")
    End Sub

End Class
