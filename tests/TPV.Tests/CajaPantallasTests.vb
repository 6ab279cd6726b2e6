' 019 ControlCaja: each of the till's screens opened from its menu item shows its seeded rows (the
' ticket TK019-1 of till C019, its voucher VL019-1, the transfer request ST019-1 and its note
' AT019-1), and the maintenance screens save through their business objects.
<TestFixture()> Public Class CajaPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        ShellSession.CloseForms()
    End Sub

    <Test()> Public Sub ControlDeVentasMuestraElTicketYGuardaSuTexto()
        Dim form As SimpleMnto = CajaEventosEvfTests.AbrirControlDeVentas()
        form.NavigateToPrimaryKey(New Object() {190101})
        System.Windows.Forms.Application.DoEvents()
        Assert.AreEqual("TK019-1", form.CurrentRow("NAlbaran"))
        form.CurrentRow("Texto") = "Envolver para regalo"
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Assert.AreEqual("Envolver para regalo", New AlbaranVentaCabecera().SelOnPrimaryKey(190101).Rows(0)("Texto"))
    End Sub

    <Test()> Public Sub TarjetasYValesMuestraElValeConSuSaldoYGuardaSuCaducidad()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("TPVTARJETAS"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"VL019-1", 190101})
        System.Windows.Forms.Application.DoEvents()
        Assert.AreEqual("VL019-1", form.CurrentRow("IDVale"))
        Assert.AreEqual(15, CDbl(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "NtbSaldoPendiente").Value), 0.0001)
        Dim caducidad As Date = Date.Today.AddMonths(6)
        form.CurrentRow("FechaCaducidad") = caducidad
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Dim vale As DataTable = New Cyrinex.Expertis.Business.TPV.TPVVale().SelOnPrimaryKey("VL019-1", 190101)
        Assert.AreEqual(caducidad, CDate(vale.Rows(0)("FechaCaducidad")))
    End Sub

    ''' <summary>
    ''' "Imprimir Tarjeta / Vale" writes the ticket of VL019-1 with the amount of its issue, which its row
    ''' takes from the history (frmMntoTPVVale has no amount nor remarks of its own); a machine with no
    ''' printer stops at the printing, the ticket left written.
    ''' </summary>
    <Test()> Public Sub TarjetasYValesImprimeElValeConSuImporte()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("TPVTARJETAS"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"VL019-1", 190101})
        System.Windows.Forms.Application.DoEvents()
        Dim ticket As String = ExpertisApp.Path() & "\" & "AlbaranVtaTPVTicketVale.txt"
        Try
            Pantallas.Accion(form, "Imprimir Tarjeta / Vale", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            Dim texto As String = IO.File.ReadAllText(ticket)
            StringAssert.Contains("VALE: VL019-1", texto)
            StringAssert.IsMatch("IMPORTE +15[.,]00", texto)
        End Try
    End Sub

    ''' <summary>
    ''' A voucher ticket longer than a page prints page after page and ends: each page goes on from where
    ''' the one before stopped, rather than starting the file again.
    ''' </summary>
    <Test()> Public Sub TarjetasYValesImprimeUnValeLargoYTermina()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("TPVTARJETAS"), SimpleMnto)
        Dim ticket As String = ExpertisApp.Path() & "\" & "AlbaranVtaTPVTicketVale.txt"
        IO.File.WriteAllText(ticket, String.Join(Environment.NewLine, Enumerable.Range(1, 120).Select(Function(i) "LINEA " & i)), System.Text.Encoding.Default)
        Dim paginas As Integer = 0
        Dim e As System.Drawing.Printing.PrintPageEventArgs = Nothing
        Using hoja As New Bitmap(300, 300), g As Graphics = Graphics.FromImage(hoja)
            Do
                e = New System.Drawing.Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 280, 200), New Rectangle(0, 0, 300, 300), New System.Drawing.Printing.PageSettings())
                form.GetType().GetMethod("PrintPageTicketVale", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {Nothing, e})
                paginas += 1
            Loop While e.HasMorePages AndAlso paginas < 100
        End Using
        IO.File.Delete(ticket)
        Assert.IsFalse(e.HasMorePages)
        Assert.Greater(paginas, 1)
    End Sub

    <Test()> Public Sub SolicitudesDeTransferenciaMuestraLaSolicitudYGuardaSuAlmacenDeDestino()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("SOLTRANS"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {190201})
        System.Windows.Forms.Application.DoEvents()
        Assert.AreEqual("ST019-1", form.CurrentRow("NSolicitud"))
        CollectionAssert.Contains(Pantallas.Columna(Pantallas.Control(Of Grid)(form, "jngLineaTransf"), "IDArticulo"), "CAJ019-LIB")
        form.CurrentRow("IDAlmacenDestino") = "A4ALM"
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Assert.AreEqual("A4ALM", New Cyrinex.Expertis.Business.TPV.SolicitudTransferenciaCabecera().SelOnPrimaryKey(190201).Rows(0)("IDAlmacenDestino"))
    End Sub

    <Test()> Public Sub RecepcionDeTransferenciasMuestraElAlbaranYSusLineas()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("ALBTRANS"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {190301})
        System.Windows.Forms.Application.DoEvents()
        Assert.AreEqual("AT019-1", form.CurrentRow("NAlbaranTransferencia"))
        CollectionAssert.Contains(Pantallas.Columna(Pantallas.Control(Of Grid)(form, "jngGenerarTrans"), "IDArticulo"), "CAJ019-LIB")
    End Sub

    <Test()> Public Sub GenerarTransferenciasMuestraLoQueQuedaPorEnviarDeLaSolicitud()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("TPVGENTRANS"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim fila As Integer = Pantallas.Fila(form.Grid, "IdSolicitud", "190201")
        Assert.AreEqual(3, CDbl(form.Grid.GetRow(fila).Cells("CantidadATransferir").Value), 0.0001)
    End Sub

    <Test()> Public Sub TransferenciasPendientesMuestraLaLineaEnviada()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("TPVTRANSPEND"), CIMnto)
        ' On opening both firm and forecast lines are hidden; the line sent is a forecast (its stock
        ' not yet moved): the second state filter hides the firm ones only.
        Pantallas.Campo(Of Object)(form, "cbxEstadoStock2").Value = CInt(enumavlEstadoStock.esFirme)
        Pantallas.SinMensajes(Sub() form.Execute())
        CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDAlbaranTransferencia"), "190301")
    End Sub

    <Test()> Public Sub ConsultaDeTarifasMuestraElPrecioDeUnArticulo()
        Dim form As CIMnto = DirectCast(Consulta("TPVTARIFAS"), CIMnto)
        CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDArticulo"), "CAJ019-CAM")
        Dim precio As DataRow = DirectCast(form.Grid.DataSource, DataTable).Select("IDTarifa = 'T019' AND IDArticulo = 'CAJ019-CAM'")(0)
        Assert.AreEqual(12.1, CDbl(precio("PVP")), 0.0001)
        Assert.AreEqual("Tarifa de la tienda", precio("DescTarifa"))
    End Sub

    <Test()> Public Sub ArqueoDeCajaMuestraLosTicketsDelDia()
        Dim form As System.Windows.Forms.Form = Pantallas.Abrir("TPVARQUEO")
        Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "GrdAlbaranesRes")
        CollectionAssert.Contains(Pantallas.Columna(grid, "IDAlbaran"), "190101")
    End Sub

    ''' <summary>
    ''' The cash control of the shop's day lists each ticket's lines under its payment method: the
    ''' cash ticket TK019-1's under the cash sales, the card ticket TK019-2's under the card sales,
    ''' neither under the other sales; the income box gives the cash ticket's total, and a family
    ''' chosen in the filter narrows the lines.
    ''' </summary>
    <Test()> Public Sub ControlDeCajaListaLasLineasDeCadaFormaDePago()
        Dim form As System.Windows.Forms.Form = Pantallas.Abrir("TPVCONTROL")
        ' It opens on the user's own centre (the seeded CG01); the shop's is asked for.
        Ayudas.Valor(form, "AdvCentroGestion", "TPV086")
        Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
        Assert.AreEqual(24.2, CDbl(Pantallas.Campo(Of NumericTextBox)(form, "NtbIngresosAlbaran").Value), 0.0001)
        Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "TabObras")
        Dim lineas As Func(Of String, String, String()) =
            Function(pagina As String, rejilla As String)
                tab.SelectedTab = tab.TabPages(pagina)
                Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
                Dim grid As Grid = Pantallas.Campo(Of Grid)(form, rejilla)
                Return Pantallas.Columna(grid, "NAlbaran").Zip(Pantallas.Columna(grid, "IDArticulo"), Function(n, a) n & " " & a).Where(Function(l) l.StartsWith("TK019-")).OrderBy(Function(l) l).ToArray()
            End Function
        Assert.AreEqual(New String() {"TK019-1 CAJ019-CAM"}, lineas("TbVentas", "GridVentasEfectivo"))
        Assert.AreEqual(New String() {"TK019-2 TAR-A1", "TK019-2 TAR-A2"}, lineas("TbVentasTarjeta", "GridVentasTarjeta"))
        Assert.IsEmpty(lineas("TbOtrasVentas", "GridOtrasVentas"))
        Ayudas.Valor(form, "AdvFamiliaArticulo", "TF2")
        Assert.AreEqual(New String() {"TK019-2 TAR-A2"}, lineas("TbVentasTarjeta", "GridVentasTarjeta"))
    End Sub

    ''' <summary>A query opened from its menu item, answering Yes to running it without a filter.</summary>
    Private Shared Function Consulta(ByVal [alias] As String) As System.Windows.Forms.Form
        Dim form As System.Windows.Forms.Form = Nothing
        Pantallas.Responder(Sub() form = ShellSession.OpenProgram([alias]), System.Windows.Forms.DialogResult.Yes)
        Return form
    End Function

End Class
