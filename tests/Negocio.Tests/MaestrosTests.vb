' Rules of the masters the documents call: a customer added through its rules and read through its
' cache, the unit factors, the purchase tariff's quantity scale, the change of a row's currency.
<TestFixture()> Public Class MaestrosTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnClienteSeAñadePorSusReglasYUnCodigoRepetidoSeRechaza()
        Dim id As String = NuevoCodigo("C")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New Cliente(), "IDCliente", id))
        StringAssert.Contains("La Razón Social es un dato obligatorio.", Mensaje(ex))

        Guardar(New Cliente(), "IDCliente", id, "DescCliente", "Cliente " & id, "IDMoneda", Moneda)
        Dim info As ClienteInfo = New ServiceProvider().GetService(Of EntityInfoCache(Of ClienteInfo))().GetEntity(id)
        Assert.AreEqual("Cliente " & id, info.DescCliente)
        Assert.AreEqual(Moneda, info.IDMoneda)

        ex = Assert.Catch(Of Exception)(Sub() Guardar(New Cliente(), "IDCliente", id, "DescCliente", "Otro"))
        StringAssert.Contains("El Cliente '" & id & "' ya existe.", Mensaje(ex))
        Assert.AreEqual("Cliente " & id, New Cliente().SelOnPrimaryKey(id).Rows(0)("DescCliente"))
    End Sub

    <Test()> Public Sub ElFactorEntreUnidadesEsElDelArticuloOElGenericoOSuInverso()
        Dim ua As String = NuevoCodigo("U"), ub As String = NuevoCodigo("U"), uc As String = NuevoCodigo("U")
        Dim articulo As String = NuevoCodigo("A")
        Insertar(New Articulo(), "IDArticulo", articulo, "DescArticulo", "Artículo " & articulo)
        Insertar(New ArticuloUnidadAB(), "IDArticulo", articulo, "IDUdMedidaA", ua, "IDUdMedidaB", ub, "Factor", 12)
        Insertar(New UnidadAB(), "IDUdMedidaA", ua, "IDUdMedidaB", ub, "Factor", 6)
        Insertar(New UnidadAB(), "IDUdMedidaA", uc, "IDUdMedidaB", ua, "Factor", 4)
        Dim factor = Function(art As String, a As String, b As String, uno As Boolean) ProcessServer.ExecuteTask(Of ArticuloUnidadAB.DatosFactorConversion, Double)( _
                         AddressOf ArticuloUnidadAB.FactorDeConversion, New ArticuloUnidadAB.DatosFactorConversion(art, a, b, uno), New ServiceProvider())
        Assert.AreEqual(12, factor(articulo, ua, ub, False), "the article's own factor")
        Assert.AreEqual(6, factor(Nothing, ua, ub, False), "the generic one without article")
        Assert.AreEqual(0.25, factor(articulo, ua, uc, False), 0.0000001, "the inverse of the generic C to A")
        Assert.AreEqual(0, factor(articulo, ub, uc, False), "none")
        Assert.AreEqual(1, factor(articulo, ub, uc, True), "none, 1 when asked")
    End Sub

    <Test()> Public Sub LaTarifaDeCompraTomaElTramoDeCantidadQueAlcanza()
        Dim articulo As String = NuevoCodigo("A"), proveedor As String = NuevoCodigo("P")
        Insertar(New Articulo(), "IDArticulo", articulo, "DescArticulo", "Artículo " & articulo, "PrecioEstandarA", 7)
        Insertar(New Proveedor(), "IDProveedor", proveedor, "DescProveedor", "Proveedor " & proveedor, "IDMoneda", Moneda)
        Insertar(New ArticuloProveedor(), "IDArticulo", articulo, "IDProveedor", proveedor, "Precio", 10, "Dto1", 1)
        Insertar(New ArticuloProveedorLinea(), "IDArticulo", articulo, "IDProveedor", proveedor, "QDesde", 10, "Precio", 9, "Dto1", 2)
        Insertar(New ArticuloProveedorLinea(), "IDArticulo", articulo, "IDProveedor", proveedor, "QDesde", 50, "Precio", 8, "Dto1", 3)
        Dim tarifa = Function(q As Double) ProcessServer.ExecuteTask(Of DataCalculoTarifaCompra, DataTarifaCompra)( _
                         AddressOf ProcesoCompra.TarifaCompra, New DataCalculoTarifaCompra(articulo, proveedor, q), New ServiceProvider())
        Assert.AreEqual(10, tarifa(5).Precio, "below the first scale: the supplier's price")
        Dim t As DataTarifaCompra = tarifa(30)
        Assert.AreEqual(9, t.Precio)
        Assert.AreEqual(2, t.Dto1)
        Assert.AreEqual(8, tarifa(50).Precio, "a scale starts at its own quantity")
        Assert.AreEqual(Moneda, t.IDMoneda)
    End Sub

    <Test()> Public Sub CambiarLaMonedaDeUnaFilaPasaSusImportesPorLaMonedaA()
        Dim usd As String = NuevoCodigo("M")
        Insertar(New Cyrinex.Expertis.Business.General.Moneda(), "IDMoneda", usd, "DescMoneda", "Dólar", "CambioA", 0.8, "CambioB", 0.8, "NDecimalesImp", 2, "NDecimalesPrec", 3)
        Dim fila As New BusinessData
        fila("Precio") = 10.0
        fila("Importe") = 100.0
        fila("IDMoneda") = Moneda
        fila("CambioA") = 1.0
        fila("CambioB") = 1.0
        Dim engine As New DataEngine
        engine.ExecuteTask(GetType(NegocioGeneral), "CambioMoneda", New DataCambioMoneda(fila, Moneda, usd, Today))
        Assert.AreEqual(12.5, fila("Precio"))
        Assert.AreEqual(125, fila("Importe"))
        Assert.AreEqual(usd, fila("IDMoneda"))
        Assert.AreEqual(0.8, fila("CambioA"))
    End Sub

End Class
