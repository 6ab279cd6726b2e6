' 184 TrazabilidadFactura: seguimiento under its sales alias (TFV, Ventas > Consultas): an invoice's
' tree down to its delivery note, the order line that note served and the offer it came from.
<TestFixture()> Public Class TrazabilidadFacturaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub SeguimientoDeVentasDaElArbolDeLaFactura()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("TFV"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvCliente").Value = "C184CLI"
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim arbol As TreeView = Pantallas.Control(Of TreeView)(form, "TvSeg")
            Assert.AreEqual(1, arbol.Nodes.Count)
            Dim factura As TreeNode = arbol.Nodes(0)
            StringAssert.StartsWith("Factura: FV184-1", factura.Text)
            StringAssert.Contains("Construcciones Traza", factura.Text)
            Dim albaran As TreeNode = factura.Nodes(0)
            StringAssert.StartsWith("Albarán: AV184-1", albaran.Text)
            Dim pedido As TreeNode = albaran.Nodes(0)
            StringAssert.StartsWith("Pedido: PV184-1", pedido.Text)
            StringAssert.Contains("Q.Pendiente: 10", pedido.Text)
            Assert.AreEqual("IdPedido=1840001", pedido.Tag)
            StringAssert.StartsWith("Oferta: OF184-1", pedido.Nodes(0).Text)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub ElImporteDeFacturaFiltraPorLaSumaDeSusLineas()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("TFV"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvCliente").Value = "C184CLI"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "NtbImpFacturaDesde").Value = 801
            Pantallas.SinMensajes(Sub() form.Execute())
            Assert.AreEqual(0, Pantallas.Control(Of TreeView)(form, "TvSeg").Nodes.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
