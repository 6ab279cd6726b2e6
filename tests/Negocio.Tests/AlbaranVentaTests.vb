' Order lines delivered into an existing sales delivery note (PrcAlbaranPedidoEnAlbaranExistente, as the
' expeditions screen of 156 runs it): the note's lines from the order lines, their amounts, the note's
' totals, the order lines served, the stock moved; the grouping of orders and its refusal; kits; lots.
<TestFixture()> Public Class AlbaranVentaTests

    Private Almacen As String
    Private Iva As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        Almacen = NuevoCodigo("W")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Almacen(), "IDAlmacen", Almacen, "DescAlmacen", "Almacén " & Almacen)
        Iva = TipoIva(21)
        Parametro("ACTAUTALBV", "1")
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ' The notes of other families' screens save without moving their stock, as seeded.
        Parametro("ACTAUTALBV", "0")
        TestSession.Close()
    End Sub

    <Test()> Public Sub LasLineasDelPedidoEntranEnElAlbaranValoradasYMuevenElStock()
        Dim cliente As String = NuevoCodigo("C")
        Dim articulo As String = ArticuloEnAlmacen(Almacen, 100, "PesoNeto", 1.5, "PesoBruto", 2)
        Dim ped As Integer = Pedido(cliente)
        Dim lin As Integer = LineaPedido(ped, articulo, Almacen, Iva, 10, 5, 10)
        Dim alb As Integer = Albaran(cliente)

        Dim log As AlbaranLogProcess = AlbaranarEnExistente(alb, Servir(ped, lin, 4))

        Dim lineas As DataTable = LineasAlbaran(alb)
        Assert.AreEqual(1, lineas.Rows.Count)
        Dim l As DataRow = lineas.Rows(0)
        Assert.AreEqual(lin, l("IDLineaPedido"))
        Assert.AreEqual(4, l("QServida"))
        Assert.AreEqual(18, l("Importe"), "4 x 5 less 10%")
        Assert.AreEqual(36, l("ImporteB"), "at the note's B rate 2")
        Assert.AreEqual(enumavlEstadoStock.avlActualizado, CType(l("EstadoStock"), enumavlEstadoStock))

        Dim cab As DataRow = New AlbaranVentaCabecera().SelOnPrimaryKey(alb).Rows(0)
        Assert.AreEqual(18, cab("BaseImponible"))
        Assert.AreEqual(3.78, cab("ImpIva"), 0.000001)
        Assert.AreEqual(21.78, cab("ImpTotal"), 0.000001)
        Assert.AreEqual(6, cab("PesoNeto"), 0.000001)

        Dim pl As DataRow = New PedidoVentaLinea().SelOnPrimaryKey(lin).Rows(0)
        Assert.AreEqual(4, pl("QServida"))
        Assert.AreEqual(enumpvlEstado.pvlParcServido, CType(pl("Estado"), enumpvlEstado))

        Assert.AreEqual(96, Stock(articulo, Almacen))
        Assert.AreEqual(1, log.CreateData.CreatedElements.Length)
        Assert.AreEqual(alb, log.CreateData.CreatedElements(0).IDElement)
    End Sub

    <Test()> Public Sub LosPedidosQueNoCompartenCabeceraNoSeAgrupan()
        Dim articulo As String = ArticuloEnAlmacen(Almacen, 10)
        Dim ped1 As Integer = Pedido(NuevoCodigo("C"))
        Dim ped2 As Integer = Pedido(NuevoCodigo("C"))
        Dim infos() As CrearAlbaranVentaInfo = {Servir(ped1, LineaPedido(ped1, articulo, Almacen, Iva, 1, 1), 1), _
                                               Servir(ped2, LineaPedido(ped2, articulo, Almacen, Iva, 1, 1), 1)}
        Dim engine As New DataEngine
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() engine.ExecuteTask(GetType(AlbaranPedidoEnAlbaranExistente), "AgruparPedidos", infos))
        StringAssert.Contains("no son agrupables", Mensaje(ex))

        ' Two lines of one order that groups by order: one header, and the notes offered are those
        ' of no order or of that order.
        Dim ped3 As Integer = Pedido(NuevoCodigo("C"), enummcAgrupAlbaran.mcPedido)
        infos = New CrearAlbaranVentaInfo() {Servir(ped3, LineaPedido(ped3, articulo, Almacen, Iva, 1, 1), 1), _
                                             Servir(ped3, LineaPedido(ped3, articulo, Almacen, Iva, 1, 1), 1)}
        Dim f As Filter = engine.ExecuteTask(GetType(AlbaranPedidoEnAlbaranExistente), "AgruparPedidos", infos)
        Dim sql As String = f.Compose(New AdoFilterComposer)
        StringAssert.Contains("IDPedido", sql)
        StringAssert.Contains(CStr(ped3), sql)
    End Sub

    <Test()> Public Sub UnKitSeEntregaPorSusComponentesQueSonLoQueMuevenElStock()
        Dim cliente As String = NuevoCodigo("C")
        Dim kit As String = ArticuloEnAlmacen(Almacen, 50, "Kit", True)
        Dim c1 As String = ArticuloEnAlmacen(Almacen, 100)
        Dim c2 As String = ArticuloEnAlmacen(Almacen, 100)
        Insertar(New ArticuloEstructura(), "IDArticulo", kit, "IDComponente", c1, "Cantidad", 2)
        Insertar(New ArticuloEstructura(), "IDArticulo", kit, "IDComponente", c2, "Cantidad", 3)
        Dim ped As Integer = Pedido(cliente)
        Dim lin As Integer = LineaPedido(ped, kit, Almacen, Iva, 2, 30)
        Dim alb As Integer = Albaran(cliente)

        AlbaranarEnExistente(alb, Servir(ped, lin, 0))

        Dim lineas() As DataRow = LineasAlbaran(alb).Select()
        Assert.AreEqual(3, lineas.Length)
        Dim lk As DataRow = lineas.Single(Function(r) r("IDArticulo") = kit)
        Assert.AreEqual(enumavlTipoLineaAlbaran.avlKit, CType(lk("TipoLineaAlbaran"), enumavlTipoLineaAlbaran))
        Assert.AreEqual(60, lk("Importe"), "the pending 2 at 30: the kit line carries the price")
        Dim l1 As DataRow = lineas.Single(Function(r) r("IDArticulo") = c1)
        Assert.AreEqual(4, l1("QServida"))
        Assert.AreEqual(lk("IDLineaAlbaran"), l1("IDLineaPadre"))
        Assert.AreEqual(0, l1("Importe"))
        Assert.AreEqual(6, lineas.Single(Function(r) r("IDArticulo") = c2)("QServida"))

        Assert.AreEqual(50, Stock(kit, Almacen), "the kit itself is not taken out")
        Assert.AreEqual(96, Stock(c1, Almacen))
        Assert.AreEqual(94, Stock(c2, Almacen))
    End Sub

    <Test()> Public Sub LosLotesDebenSumarLaCantidadServidaONadaSeGraba()
        Dim cliente As String = NuevoCodigo("C")
        Dim articulo As String = ArticuloEnAlmacen(Almacen, 100, "GestionStockPorLotes", True)
        Dim ped As Integer = Pedido(cliente)
        Dim lin As Integer = LineaPedido(ped, articulo, Almacen, Iva, 10, 1)
        Dim alb As Integer = Albaran(cliente)
        Dim info As CrearAlbaranVentaInfo = Servir(ped, lin, 4)
        info.Lotes = New DataTable
        info.Lotes.Columns.Add("Lote", GetType(String))
        info.Lotes.Columns.Add("Cantidad", GetType(Double))
        info.Lotes.Rows.Add("L1", 1)
        info.Lotes.Rows.Add("L2", 2)

        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() AlbaranarEnExistente(alb, info))
        StringAssert.Contains("no coincide", Mensaje(ex))
        Assert.AreEqual(0, LineasAlbaran(alb).Rows.Count)
        Assert.AreEqual(0, New PedidoVentaLinea().SelOnPrimaryKey(lin).Rows(0)("QServida"))

        info.Lotes.Rows.Add("L3", 1)
        AlbaranarEnExistente(alb, info)
        Dim l As DataRow = LineasAlbaran(alb).Rows(0)
        Dim lotes As DataTable = New AlbaranVentaLote().Filter(New NumberFilterItem("IDLineaAlbaran", l("IDLineaAlbaran")))
        Assert.AreEqual(3, lotes.Rows.Count)
    End Sub

End Class
