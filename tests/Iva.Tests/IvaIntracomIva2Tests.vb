' 040 IvaCompra: the intra-community VAT screen (CIIVACompraIntracom), which takes its view from the
' program it is opened as and so queries only once its grid is the screen's primary object again,
' and the VAT differences query (CIIvaConsultaDiferencias) on its own program rows; each opened from
' its menu row shows a seeded invoice.
<TestFixture()> Public Class IvaIntracomIva2Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String) As CIMntoBase
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir([alias]), CIMntoBase)
        Pantallas.SinMensajes(Sub() form.ExecuteQuery.InvokeOnClick())
        Return form
    End Function

    Private Shared Function Grid(ByVal form As CIMntoBase) As GridEX
        Return Pantallas.Control(Of GridEX)(form, "Grid")
    End Function

    ''' <summary>Posted and undeclared (the filters it opens with): the German supplier's purchase, the French customer's sale.</summary>
    <Test()> Public Sub IvaIntracomunitarioConsultaLasFacturasDeSuPrograma()
        Dim form As CIMntoBase = Consultar("CIIVACINTRA")
        Dim i As Integer = Pantallas.Fila(Grid(form), "NFactura", "FC040-3")
        Assert.AreEqual("Werkzeug Braun GmbH", CStr(Grid(form).GetRow(i).Cells("DescProveedor").Value))
        Assert.AreEqual(1000, CDbl(Grid(form).GetRow(i).Cells("BaseImponibleA").Value))
        Pantallas.Cerrar()

        form = Consultar("CIIVAVINTRA")
        i = Pantallas.Fila(Grid(form), "NFactura", "FV040-1")
        Assert.AreEqual("Papeterie Morel SARL", CStr(Grid(form).GetRow(i).Cells("DescProveedor").Value))
    End Sub

    ''' <summary>Only purchases declared on another day than their date (FC040-3, 51 days later); the sales program queries the sales invoices.</summary>
    <Test()> Public Sub DiferenciasMuestraLasFacturasDeclaradasOtroDia()
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("CIIVACDIF"), CIMntoBase)
        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "fwiDifFechaFact").Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.YES
        Pantallas.SinMensajes(Sub() form.ExecuteQuery.InvokeOnClick())
        CollectionAssert.AreEqual({"FC040-3"}, Pantallas.Columna(Grid(form), "NFactura"))
        Assert.AreEqual(51, CInt(Grid(form).GetRow(0).Cells("DifConFechaFactura").Value))
        Pantallas.Cerrar()

        ' As sales, with no difference asked for: every sales invoice, FV040-1 among them.
        CollectionAssert.Contains(Pantallas.Columna(Grid(Consultar("CIIVAVDIF")), "NFactura"), "FV040-1")
    End Sub

End Class
