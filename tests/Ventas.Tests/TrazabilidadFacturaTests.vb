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

    ' A second invoice of the customer bills an assembly (a line with no delivery note, which sorts
    ' first) and the rest of the note AV184-1 that FV184-1 billed: the note shows under both invoices.
    <Test()> Public Sub ElAlbaranFacturadoEnDosFacturasSeMuestraEnAmbas()
        GuardarTabla(NuevaFila(New FacturaVentaCabecera, New Object() {"IDFactura", 1840002, "NFactura", "FV184-2", "FechaFactura", New Date(2026, 3, 31), "IDCliente", "C184CLI", "UsuarioAudi", "admin"}))
        GuardarTabla(NuevaFila(New FacturaVentaLinea, New Object() {"IDLineaFactura", 1840002, "IDFactura", 1840002, "IDArticulo", "C184ART", "DescArticulo", "Montaje", "Cantidad", 1, "Precio", 100, "Importe", 100}))
        GuardarTabla(NuevaFila(New FacturaVentaLinea, New Object() {"IDLineaFactura", 1840003, "IDFactura", 1840002, "IDArticulo", "C184ART", "DescArticulo", "Panel aislante", "Cantidad", 10, "Precio", 20, "Importe", 200, "IDLineaAlbaran", 1840001}))
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("TFV"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvCliente").Value = "C184CLI"
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim arbol As TreeView = Pantallas.Control(Of TreeView)(form, "TvSeg")
            Assert.AreEqual(2, arbol.Nodes.Count)
            Dim segunda As TreeNode = arbol.Nodes(1)
            StringAssert.StartsWith("Factura: FV184-2", segunda.Text)
            StringAssert.StartsWith("Albarán: AV184-1", segunda.Nodes(0).Text)
            StringAssert.StartsWith("Pedido: PV184-1", segunda.Nodes(0).Nodes(0).Text)
        Finally
            Pantallas.Cerrar()
            For Each bo As BusinessHelper In New BusinessHelper() {New FacturaVentaLinea, New FacturaVentaCabecera}
                Dim dt As DataTable = bo.Filter(New NumberFilterItem("IDFactura", 1840002))
                For Each r As DataRow In dt.Rows
                    r.Delete()
                Next
                GuardarTabla(dt)
            Next
        End Try
    End Sub

End Class
