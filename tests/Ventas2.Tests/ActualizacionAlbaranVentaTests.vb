' 001 ActualizacionAlbaranVenta: the stock update of sales delivery notes by note (ActAlbaranV,
' Ventas > Albaranes) and by line (ActAlbaranVLinea), opened from their menu items in the Shell, over
' the seeded notes AV-V001-1/2 (db/app/seed/50_001_ActualizacionAlbaranVenta.sql) and notes each test
' makes of its own; then the rules the update rests on (lots, a warehouse without the article).
<TestFixture()> Public Class ActualizacionAlbaranVentaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>A new note of the seeded customer with one line of the article, pending stock; its line.</summary>
    Private Shared Function NuevaLinea(ByVal articulo As String, ByVal almacen As String, ByVal cantidad As Double) As DataRow
        Dim cab As DataTable = New AlbaranVentaCabecera().AddNew()
        Dim drCab As DataRow = cab.NewRow
        drCab("IDAlbaran") = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf AlbaranVentaLinea.GetIDAlbaranLinea, Nothing)
        drCab("NAlbaran") = "AV-T" & drCab("IDAlbaran")
        drCab("FechaAlbaran") = New Date(2026, 6, 12)
        drCab("IDCliente") = "V001CLI"
        drCab("IDMoneda") = "EUR"
        drCab("CambioA") = 1
        drCab("CambioB") = 1
        cab.Rows.Add(drCab)
        Call New AlbaranVentaCabecera().Update(cab)
        Dim lin As DataTable = New AlbaranVentaLinea().AddNew()
        Dim dr As DataRow = lin.NewRow
        dr("IDLineaAlbaran") = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf AlbaranVentaLinea.GetIDAlbaranLinea, Nothing)
        dr("IDAlbaran") = drCab("IDAlbaran")
        dr("IDArticulo") = articulo
        dr("IDAlmacen") = almacen
        dr("IDUdMedida") = "V001U"
        dr("QServida") = cantidad
        dr("QInterna") = cantidad
        dr("Precio") = 2
        dr("UdValoracion") = 1
        dr("EstadoStock") = enumavlEstadoStock.avlNoActualizado
        dr("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.avlNormal
        lin.Rows.Add(dr)
        Call New AlbaranVentaLinea().Update(lin)
        Return New AlbaranVentaLinea().SelOnPrimaryKey(dr("IDLineaAlbaran")).Rows(0)
    End Function

    Private Shared Function StockFisico(ByVal articulo As String, ByVal almacen As String) As Double
        Return CDbl(Nz(New ArticuloAlmacen().SelOnPrimaryKey(articulo, almacen).Rows(0)("StockFisico"), 0))
    End Function

    Private Shared Function EstadoLinea(ByVal linea As Object) As Integer
        Return CInt(New AlbaranVentaLinea().SelOnPrimaryKey(linea).Rows(0)("EstadoStock"))
    End Function

    <Test()> Public Sub ActAlbaranVMuestraLosAlbaranesPendientesYSacaDelStockElMarcado()
        Dim linea As DataRow = NuevaLinea("V001-ART", "V001ALM", 2)
        Dim antes As Double = StockFisico("V001-ART", "V001ALM")
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("ACTALBV"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim albaranes As List(Of String) = Pantallas.Columna(form.Grid, "IDAlbaran")
        CollectionAssert.Contains(albaranes, "990011")
        form.Grid.CheckRecord(albaranes.IndexOf(CStr(linea("IDAlbaran"))))
        ' The result dialog lists the movement made; closed, the list is queried again.
        Dim textos As List(Of String) = Pantallas.Accion(form, "Actualizar Stock", Function(f As Form, texto As String) DialogResult.OK)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Assert.AreEqual(CInt(enumavlEstadoStock.avlActualizado), EstadoLinea(linea("IDLineaAlbaran")))
        Assert.AreEqual(antes - 2, StockFisico("V001-ART", "V001ALM"), 0.000001)
        CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDAlbaran"), CStr(linea("IDAlbaran")))
        CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDAlbaran"), "990011")
    End Sub

    <Test()> Public Sub ActAlbaranVLineaMuestraLasLineasPendientesYActualizaSoloLaMarcada()
        Dim linea As DataRow = NuevaLinea("V001-ART", "V001ALM", 3)
        Dim antes As Double = StockFisico("V001-ART", "V001ALM")
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("ACTALBVLIN"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim lineas As List(Of String) = Pantallas.Columna(form.Grid, "IDLineaAlbaran")
        CollectionAssert.Contains(lineas, "990013")
        form.Grid.CheckRecord(lineas.IndexOf(CStr(linea("IDLineaAlbaran"))))
        Pantallas.Accion(form, "Actualizar Stock", Function(f As Form, texto As String) DialogResult.OK)
        Assert.AreEqual(CInt(enumavlEstadoStock.avlActualizado), EstadoLinea(linea("IDLineaAlbaran")))
        Assert.AreEqual(antes - 3, StockFisico("V001-ART", "V001ALM"), 0.000001)
        Assert.AreEqual(CInt(enumavlEstadoStock.avlNoActualizado), EstadoLinea(990013), "Las no marcadas siguen pendientes")
        CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDLineaAlbaran"), CStr(linea("IDLineaAlbaran")))
    End Sub

    <Test()> Public Sub UnaLineaServidaEnLotesSacaCadaLoteConSuCantidad()
        Dim linea As DataRow = NuevaLinea("V001-LOT", "V001ALM", 4)
        Dim antes As Double = StockFisico("V001-LOT", "V001ALM")
        Dim lote1 As New StockData With {.Articulo = "V001-LOT", .Almacen = "V001ALM", .Lote = "L-A", .Cantidad = 3}
        Dim lote2 As New StockData With {.Articulo = "V001-LOT", .Almacen = "V001ALM", .Lote = "L-B", .Cantidad = 1}
        ' A second breakdown replaces the first.
        ExpertisApp.ExecuteTask(Of AlbaranVentaLote.DataInsertLoteLin)(AddressOf AlbaranVentaLote.InsertarDesgloseLoteLinea,
            New AlbaranVentaLote.DataInsertLoteLin(New StockData() {lote1}, CInt(linea("IDLineaAlbaran"))))
        ExpertisApp.ExecuteTask(Of AlbaranVentaLote.DataInsertLoteLin)(AddressOf AlbaranVentaLote.InsertarDesgloseLoteLinea,
            New AlbaranVentaLote.DataInsertLoteLin(New StockData() {lote1, lote2}, CInt(linea("IDLineaAlbaran"))))
        Assert.AreEqual(2, New AlbaranVentaLote().Filter(New NumberFilterItem("IDLineaAlbaran", linea("IDLineaAlbaran"))).Rows.Count)

        Dim res As StockUpdateData() = ExpertisApp.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranVentaCabecera.ActualizarStockAlbaran, CInt(linea("IDAlbaran")))
        Assert.AreEqual(2, res.Length)
        CollectionAssert.AreEquivalent(New Double() {-3, -1}, res.Select(Function(r) r.CantidadMovimiento).ToArray())
        Assert.AreEqual(antes - 4, StockFisico("V001-LOT", "V001ALM"), 0.000001)
        Assert.AreEqual(CInt(enumavlEstadoStock.avlActualizado), EstadoLinea(linea("IDLineaAlbaran")))
    End Sub

    <Test()> Public Sub UnaLineaDeUnAlmacenSinElArticuloQuedaPendienteConSuError()
        Dim linea As DataRow = NuevaLinea("V001-ART", "A4ALM", 1)
        Dim res As StockUpdateData() = ExpertisApp.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranVentaCabecera.ActualizarStockAlbaran, CInt(linea("IDAlbaran")))
        Assert.AreEqual(1, res.Length)
        Assert.AreEqual(EstadoStock.Erroneo, res(0).Estado)
        StringAssert.Contains("A4ALM", res(0).Detalle)
        Assert.AreEqual(CInt(enumavlEstadoStock.avlNoActualizado), EstadoLinea(linea("IDLineaAlbaran")))
    End Sub

End Class
