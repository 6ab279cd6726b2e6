' 151 IvaVenta and 040 IvaCompra: the other VAT books of Contabilidad > IVA on the invoices of April
' 2019: the self-billed sales invoices (customers that invoice themselves), the purchase book by
' line, its intra-community lines and its reverse-charge lines, and the intra-community VAT screen,
' which serves purchases or sales by the program it is opened as.
<TestFixture()> Public Class IvaLibrosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>Opens the program from its menu row and runs its query with the filters it opens with.</summary>
    Private Shared Function Consultar(ByVal [alias] As String) As CIMntoBase
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir([alias]), CIMntoBase)
        Pantallas.SinMensajes(Sub() form.ExecuteQuery.InvokeOnClick())
        Return form
    End Function

    Private Shared Function Facturas(ByVal form As CIMntoBase) As List(Of String)
        Return Pantallas.Columna(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "Grid"), "NFactura")
    End Function

    <Test()> Public Sub AutofacturasMuestraLasFacturasDeLosClientesQueSeAutofacturan()
        Dim form As CIMntoBase = Consultar("CIIVAVAUTOFAC")
        CollectionAssert.AreEqual({"FV151-2"}, Facturas(form))
        Assert.AreEqual(500, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiTotalBImp").Value))
        Assert.AreEqual(605, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiTotal").Value))
    End Sub

    <Test()> Public Sub IvaComprasPorLineasMuestraCadaLineaConSuIva()
        Dim form As CIMntoBase = Consultar("CIIVACLINEAS")
        Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "Grid")
        Dim i As Integer = Pantallas.Fila(grid, "NFactura", "FC040-1")
        Assert.AreEqual(168, CDbl(grid.GetRow(i).Cells("ImpIVAA").Value))
        Assert.AreEqual(968, CDbl(grid.GetRow(i).Cells("TotalA").Value))
        CollectionAssert.Contains(Facturas(form), "FC040-2")
    End Sub

    <Test()> Public Sub IvaComprasLineasIntracomunitariasAbreYConsulta()
        CollectionAssert.Contains(Facturas(Consultar("CIIVACLININTRA")), "FC040-1")
    End Sub

    <Test()> Public Sub InversionSujetoPasivoMuestraSoloLasLineasConIvaAutorrepercutido()
        Dim form As CIMntoBase = Consultar("CIIVACINVERSION")
        CollectionAssert.AreEqual({"FC040-2"}, Facturas(form))
        Assert.AreEqual(105, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiTotalIVAISP").Text))
    End Sub

    ''' <summary>The screen takes its side from the program it was opened as (its Name is the program's id).</summary>
    <Test()> Public Sub IvaIntracomunitarioSirveComprasOVentasSegunSuPrograma()
        Assert.AreEqual("vCtlCIIvaCompra", DirectCast(Pantallas.Abrir("CIIVACINTRA"), CIMntoBase).ViewName)
        Pantallas.Cerrar()
        Assert.AreEqual("vCtlCIIvaVenta", DirectCast(Pantallas.Abrir("CIIVAVINTRA"), CIMntoBase).ViewName)
    End Sub

End Class
