' 019 ControlCaja, the till's last jobs: an article read at the till (TPV) becomes a line with its
' price, VAT and amount (077 AlbaranVentaLinea's rules); the till's orders (TPVPV) start an order of
' the till and price its lines the same way (077 PedidoVentaLinea's rules); closing the till lists
' its payment methods by name and closes the till's session.
<TestFixture()> Public Class CajaVentaTpv3Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>Two shirts typed at the till ("2*" and the code): the line takes the price list's 10 without VAT, its 21% type and 20.</summary>
    <Test()> Public Sub CajaPoneElPrecioElIVAYElImporteDelArticuloLeido()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
        Pantallas.Control(Of System.Windows.Forms.Control)(form, "TxtCodigo").Text = "2*CAJ019-CAM"
        Pantallas.SinMensajes(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnAceptar").PerformClick())
        Dim linea As DataRow = DirectCast(Pantallas.Campo(Of Grid)(form, "GrdTPV").DataSource, DataTable).Select("IDArticulo = 'CAJ019-CAM'")(0)
        Assert.AreEqual("Camiseta", linea("DescArticulo"))
        Assert.AreEqual(2, CDbl(linea("QServida")))
        Assert.AreEqual(10, CDbl(linea("Precio")), 0.0001)
        Assert.AreEqual("G019", linea("IDTipoIva"))
        Assert.AreEqual(20, CDbl(linea("Importe")), 0.0001)
    End Sub

    ''' <summary>
    ''' A net-priced sale of two VAT types (21% with 5.2% surcharge, 10% with 1.4%) for a customer with
    ''' surcharge: 20 at each type totals 20 + 4.2 + 1.04 + 20 + 2 + 0.28 = 47.52, each type's surcharge
    ''' counted once.
    ''' </summary>
    <Test()> Public Sub CajaSumaUnaVezElRecargoDeCadaTipoDeIVA()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
        Pantallas.Control(Of System.Windows.Forms.Control)(form, "TxtCodigo").Text = "2*CAJ019-CAM"
        Pantallas.SinMensajes(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnAceptar").PerformClick())
        Dim lineas As DataTable = DirectCast(Pantallas.Campo(Of Grid)(form, "GrdTPV").DataSource, DataTable)
        Dim linea As DataRow = lineas.Select("IDArticulo = 'CAJ019-CAM'")(0)
        Dim otra As DataRow = lineas.NewRow()
        otra.ItemArray = linea.ItemArray
        For Each c As DataColumn In lineas.PrimaryKey
            otra(c) = CInt(linea(c)) + 1
        Next
        otra("IDTipoIva") = "R019"
        lineas.Rows.Add(otra)
        For Each r As DataRow In lineas.Rows
            r("ImportePVP") = 0
        Next
        Dim tipos As DataTable = Pantallas.Campo(Of Caja.DataTPV)(form, "MyDataTPV").MTiposIVA
        tipos.Select("IDTipoIVA = 'G019'")(0)("IVARE") = 5.2
        tipos.Select("IDTipoIVA = 'R019'")(0)("IVARE") = 1.4
        form.CurrentRow("TieneRE") = True
        Dim total As Double = CDbl(form.GetType().GetMethod("DesglosarImporte", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
        Assert.AreEqual(47.52, total, 0.0001)
    End Sub

    ''' <summary>The till's orders open on a new order of the till C019, its seller and the shop's counter customer, numbered.</summary>
    <Test()> Public Sub PedidosEnCajaEmpiezaUnPedidoDeLaCaja()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPVPV")
        Assert.AreEqual("C019", form.CurrentRow("IDTPV"))
        Assert.AreEqual("VEN086", form.CurrentRow("IDVendedorTPV"))
        Assert.AreEqual("TPV086CLI", form.CurrentRow("IDCliente"))
        Assert.IsTrue(Length(form.CurrentRow("NPedido")) > 0)
    End Sub

    ''' <summary>Two shirts typed at the till's order: the order line takes the price list's 10 and 20 (077 PedidoVentaLinea's rules).</summary>
    <Test()> Public Sub PedidosEnCajaPoneElPrecioYElImporteDelArticuloLeido()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPVPV")
        Pantallas.Control(Of System.Windows.Forms.Control)(form, "TxtCodigo").Text = "2*CAJ019-CAM"
        Pantallas.SinMensajes(Sub() Pantallas.Control(Of System.Windows.Forms.Button)(form, "BtnAceptar").PerformClick())
        Dim linea As DataRow = DirectCast(Pantallas.Campo(Of Grid)(form, "GrdTPV").DataSource, DataTable).Select("IDArticulo = 'CAJ019-CAM'")(0)
        Assert.AreEqual(2, CDbl(linea("QPedida")))
        Assert.AreEqual(10, CDbl(linea("Precio")), 0.0001)
        Assert.AreEqual(20, CDbl(linea("Importe")), 0.0001)
    End Sub

    ''' <summary>Closing the till asks for its final count, listing the shop's card payment by name, and closes the till's session with it.</summary>
    <Test()> Public Sub CerrarLaCajaMuestraSusFormasDePagoYCierraLaSesion()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
        Dim IDCierre As Integer = Pantallas.Campo(Of Caja.DataTPV)(form, "MyDataTPV").IDCierre
        Dim formas As List(Of String) = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form.Close(),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmSaldoFinalCajaTPV Then
                    Dim pagos As DataTable = DirectCast(Pantallas.Campo(Of Grid)(f, "GrdFormasPago").DataSource, DataTable)
                    formas = (From r As DataRow In pagos.Rows Select CStr(r("DescFormaPago"))).ToList()
                    Pantallas.Campo(Of NumericTextBox)(f, "NtbSaldoFinal").Value = 130
                    Pantallas.Campo(Of System.Windows.Forms.Button)(f, "BtnAceptar").PerformClick()
                    Return f.DialogResult
                End If
                Return System.Windows.Forms.DialogResult.OK
            End Function)
        Assert.IsNotNull(formas, String.Join(" | ", textos))
        CollectionAssert.Contains(formas, "Tarjeta")
        Dim sesion As DataRow = New Cyrinex.Expertis.Business.TPV.TPVCaja().SelOnPrimaryKey(IDCierre).Rows(0)
        Assert.AreEqual(130, CDbl(sesion("SaldoFinal")), 0.0001, String.Join(" | ", textos))
        Assert.IsFalse(IsDBNull(sesion("HoraHasta")))
    End Sub

    ''' <summary>The till's exit key F12 closes the till (asking for its final count), rather than starting a new sale.</summary>
    <Test()> Public Sub LaTeclaF12SaleDeLaCaja()
        Dim form As SimpleMnto = CajaVentaTpv2Tests.AbrirCaja("TPV")
        Dim recuento As Boolean = False
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form.GetType().GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {System.Windows.Forms.Keys.F12}),
            Function(f As System.Windows.Forms.Form, texto As String)
                If TypeOf f Is Caja.frmSaldoFinalCajaTPV Then
                    recuento = True
                    Pantallas.Campo(Of NumericTextBox)(f, "NtbSaldoFinal").Value = 100
                    Pantallas.Campo(Of System.Windows.Forms.Button)(f, "BtnAceptar").PerformClick()
                    Return f.DialogResult
                End If
                Return System.Windows.Forms.DialogResult.OK
            End Function)
        Assert.IsTrue(recuento, String.Join(" | ", textos))
        Assert.IsTrue(form.IsDisposed OrElse Not form.Visible)
    End Sub

    ''' <summary>The payments' breakdown of a sale: Borrar answered No keeps the payments and the dialog open.</summary>
    <Test()> Public Sub BorrarLosPagosRespondiendoNoDejaAbiertoElDesglose()
        Dim frm As New Caja.frmDesgloseFP
        frm.SelDataTPV = New Caja.DataTPV
        frm.SelDataTPV.IDAlbaran = 1
        Try
            frm.Show()
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Campo(Of System.Windows.Forms.Button)(frm, "btnBorrarPago").PerformClick(), System.Windows.Forms.DialogResult.No)
            CollectionAssert.AreEqual({"Desea borrar los pagos realizados en este Albarán?"}, textos)
            Assert.AreEqual(System.Windows.Forms.DialogResult.None, frm.DialogResult)
        Finally
            frm.Close()
        End Try
    End Sub

End Class
