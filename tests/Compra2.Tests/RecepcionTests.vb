' The receipt of purchase orders (PrcAlbaranarPedCompra, the order receipt screen 214's "Generar
' Albarán") and the stock update of the notes it makes (AlbaranCompraCabecera.ActualizarStock*, the
' screens of 111), over the seeded article A111-ART of db/app/seed/50_111_ActualizacionAlbaranCompra.sql.
<TestFixture()> Public Class RecepcionTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Shared Function LineasAlbaran(ByVal log As AlbaranLogProcess) As DataTable
        Return New AlbaranCompraLinea().Filter(New NumberFilterItem("IDAlbaran", log.CreateData.CreatedElements(0).IDElement))
    End Function

    <Test()> Public Sub UnaRecepcionParcialDejaLaLineaDelPedidoParcialmenteRecibidaYLaSiguienteLaCompleta()
        Dim linea As Integer = NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 10, 0.25)

        Dim primera As AlbaranLogProcess = Recibir(linea, 4)
        Assert.AreEqual(1, primera.CreateData.CreatedElements.Length)
        Dim cab As DataRow = New AlbaranCompraCabecera().SelOnPrimaryKey(primera.CreateData.CreatedElements(0).IDElement).Rows(0)
        Assert.AreEqual("A111PROV", cab("IDProveedor"))
        StringAssert.StartsWith("AC", CStr(cab("NAlbaran")))
        Dim lin As DataRow = LineasAlbaran(primera).Rows(0)
        Assert.AreEqual(linea, CInt(lin("IDLineaPedido")))
        Assert.AreEqual(4.0, CDbl(lin("QServida")))
        Assert.AreEqual(1.0, CDbl(lin("Importe")), 0.000001)
        Assert.AreEqual(CInt(enumaclEstadoStock.aclNoActualizado), CInt(lin("EstadoStock")))
        Dim ped As DataRow = New PedidoCompraLinea().SelOnPrimaryKey(linea).Rows(0)
        Assert.AreEqual(4.0, CDbl(ped("QServida")))
        Assert.AreEqual(CInt(enumpclEstado.pclparcservido), CInt(ped("Estado")))

        Recibir(linea, 6)
        ped = New PedidoCompraLinea().SelOnPrimaryKey(linea).Rows(0)
        Assert.AreEqual(10.0, CDbl(ped("QServida")))
        Assert.AreEqual(CInt(enumpclEstado.pclservido), CInt(ped("Estado")))
    End Sub

    <Test()> Public Sub LasLineasDeUnProveedorVanAUnAlbaranYUnaLineaCerradaNoSeRecibe()
        Dim a As Integer = NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 3, 1)
        Dim b As Integer = NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 2, 1)
        Dim cerrada As Integer = NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 5, 1)
        Dim pl As New PedidoCompraLinea
        Dim dt As DataTable = pl.SelOnPrimaryKey(cerrada)
        dt.Rows(0)("Estado") = enumpclEstado.pclCerrado
        pl.Update(dt)

        Dim log As AlbaranLogProcess = Recibir(a, 3, b, 2, cerrada, 5)
        Assert.AreEqual(1, log.CreateData.CreatedElements.Length, "Un albarán por proveedor")
        Assert.AreEqual(1, log.CreateData.Errors.Length, "La línea cerrada se anota como error")
        CollectionAssert.AreEquivalent({a, b}, (From r As DataRow In LineasAlbaran(log).Rows Select CInt(r("IDLineaPedido"))).ToArray())
        Assert.AreEqual(0.0, CDbl(pl.SelOnPrimaryKey(cerrada).Rows(0)("QServida")))
    End Sub

    <Test()> Public Sub ActualizarElStockDelAlbaranMeteLaCantidadEnElAlmacenUnaSolaVez()
        Dim linea As Integer = NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 7, 0.5)
        Dim log As AlbaranLogProcess = Recibir(linea, 7)
        Dim idAlbaran As Integer = log.CreateData.CreatedElements(0).IDElement
        Dim antes As Double = StockFisico("A111-ART", "A111ALM")

        Dim stock() As StockUpdateData = Tarea(Of Integer, StockUpdateData())(AddressOf AlbaranCompraCabecera.ActualizarStockAlbaran, idAlbaran)
        Assert.AreEqual(1, stock.Length)
        Assert.AreEqual(EstadoStock.Actualizado, stock(0).Estado, stock(0).Detalle)
        Assert.AreEqual(antes + 7, StockFisico("A111-ART", "A111ALM"), 0.000001)
        Assert.AreEqual(CInt(enumaclEstadoStock.aclActualizado), CInt(LineasAlbaran(log).Rows(0)("EstadoStock")))
        Dim mov As DataTable = New HistoricoMovimiento().Filter(New NumberFilterItem("IDLineaMovimiento", stock(0).IDLineaMovimiento))
        Assert.AreEqual(CInt(enumTipoMovimiento.tmEntAlbaranCompra), CInt(mov.Rows(0)("IDTipoMovimiento")))
        Assert.AreEqual(0.5, CDbl(mov.Rows(0)("PrecioA")), 0.000001)

        Dim otraVez() As StockUpdateData = Tarea(Of Integer, StockUpdateData())(AddressOf AlbaranCompraCabecera.ActualizarStockAlbaran, idAlbaran)
        Assert.AreEqual(0, otraVez.Length)
        Assert.AreEqual(antes + 7, StockFisico("A111-ART", "A111ALM"), 0.000001)
    End Sub

End Class
