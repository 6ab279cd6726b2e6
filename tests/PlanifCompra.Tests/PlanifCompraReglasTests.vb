' The rules the purchase planning's proposals rest on (077 Negocio): the orders and the programmes
' made from the rows CIGenerarCompra passes (PrcCrearPedidoCompraPlanificacion,
' ProgramaCompraCabecera.CrearProgramaCompra), run as the screen runs them.
<TestFixture()> Public Class PlanifCompraReglasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The rows as CIGenerarCompra builds them: supplier, article, quantity in the purchase unit, delivery date.</summary>
    Private Shared Function Propuestas() As DataTable
        Dim dt As New DataTable
        For Each c As String In New String() {"IDMarca", "IDArticulo", "IDAlmacen", "DescArticulo", "RefProveedor", "IDProveedor", "IDUdCompra", "IDUdInterna", "IDCentroGestion", "IDMoneda", "IDFormaPago", "IDCondicionPago"}
            dt.Columns.Add(c, GetType(String))
        Next
        For Each c As String In New String() {"Cantidad", "Factor", "QInterna", "Precio"}
            dt.Columns.Add(c, GetType(Double))
        Next
        dt.Columns.Add("FechaEntrega", GetType(Date))
        Return dt
    End Function

    Private Shared Sub Propuesta(ByVal dt As DataTable, ByVal proveedor As Object, ByVal articulo As String, ByVal cantidad As Double, ByVal precio As Double)
        dt.Rows.Add(dt.Rows.Count.ToString(), articulo, DBNull.Value, articulo, DBNull.Value, proveedor, "KG", "KG", DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, _
                    cantidad, 1, cantidad, precio, Date.Today.AddDays(7))
    End Sub

    Private Shared Function Pedir(ByVal dt As DataTable, ByVal agrupar As Boolean) As LogProcess
        Return DirectCast(New DataEngine().RunProcess(GetType(PrcCrearPedidoCompraPlanificacion), New DataPrcCrearPedidoCompraPlanificacion(dt, "PEDC", agrupar)), LogProcess)
    End Function

    <Test()> Public Sub LasPropuestasDeUnProveedorVanAUnPedidoConSuTarifaYSinProveedorQuedanEnElLog()
        Dim dt As DataTable = Propuestas()
        Propuesta(dt, "P048PROV", "P048-ART", 100, 1.5)
        Propuesta(dt, "P048PROV", "P048-ART", 30, 2)
        Propuesta(dt, "P194PROV", "P194-ART", 10, 2.5)
        Propuesta(dt, DBNull.Value, "P048-ART", 5, 1)

        Dim log As LogProcess = Pedir(dt, True)

        Assert.AreEqual(2, log.CreatedElements.Length, "one order per supplier")
        Assert.AreEqual(1, log.Errors.Length)
        StringAssert.Contains("proveedor", log.Errors(0).MessageError)
        Dim pedido As Integer = (From c In log.CreatedElements Where CStr(New PedidoCompraCabecera().SelOnPrimaryKey(c.IDElement).Rows(0)("IDProveedor")) = "P048PROV" Select CInt(c.IDElement)).Single()
        Dim cab As DataRow = New PedidoCompraCabecera().SelOnPrimaryKey(pedido).Rows(0)
        Assert.AreEqual("EUR", cab("IDMoneda"), "the supplier's currency")
        StringAssert.StartsWith("PC", CStr(cab("NPedido")), "numbered by the counter given")
        Dim lineas As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", pedido), "QPedida DESC")
        Assert.AreEqual(2, lineas.Rows.Count)
        Assert.AreEqual(20, CDbl(lineas.Rows(0)("Dto1")), "the discount of the supplier's tariff")
        Assert.AreEqual(100 * 1.5 * 0.8, CDbl(lineas.Rows(0)("Importe")), 0.0001)
        Assert.AreEqual(30 * 2 * 0.8, CDbl(lineas.Rows(1)("Importe")), 0.0001, "the price the proposal carries")
        Assert.AreEqual("P048ALM", lineas.Rows(0)("IDAlmacen"), "the article's default warehouse")
    End Sub

    <Test()> Public Sub SinAgruparCadaPropuestaEsUnPedido()
        Dim dt As DataTable = Propuestas()
        Propuesta(dt, "P048PROV", "P048-ART", 10, 1.5)
        Propuesta(dt, "P048PROV", "P048-ART", 20, 1.5)

        Dim log As LogProcess = Pedir(dt, False)

        Assert.AreEqual(2, log.CreatedElements.Length)
        Assert.AreNotEqual(log.CreatedElements(0).IDElement, log.CreatedElements(1).IDElement)
    End Sub

    <Test()> Public Sub LosProgramasAgrupanLasPropuestasPorProveedor()
        Dim dt As DataTable = Propuestas()
        dt.Columns.Add("Dto1", GetType(Double))
        dt.Columns.Add("UDValoracion", GetType(Double))
        Propuesta(dt, "P048PROV", "P048-ART", 100, 1.5)
        Propuesta(dt, "P048PROV", "P048-ART", 60, 1.5)
        Propuesta(dt, "P194PROV", "P194-ART", 10, 2.5)
        For Each r As DataRow In dt.Rows
            r("Dto1") = 10
            r("UDValoracion") = 1
        Next
        Dim datos As New ProgramaCompraCabecera.DatosProgCompra
        datos.Data = dt
        datos.IDContador = "PRGC"
        datos.AgruparProveedor = True

        Dim programas As DataTable = New DataEngine().ExecuteTask(GetType(ProgramaCompraCabecera), "CrearProgramaCompra", datos)

        Assert.AreEqual(2, programas.Rows.Count)
        Dim prg As String = CStr(programas.Select("IDProveedor = 'P048PROV'")(0)("IDPrograma"))
        StringAssert.StartsWith("PG", prg, "numbered by the programmes' counter")
        Dim lineas As DataTable = New ProgramaCompraLinea().Filter(New StringFilterItem("IDPrograma", prg), "IDOrdenLinea")
        Assert.AreEqual(2, lineas.Rows.Count)
        Assert.AreEqual(100, lineas.Rows(0)("QPrevista"))
        Assert.AreEqual(100 * 1.5 * 0.9, CDbl(lineas.Rows(0)("Importe")), 0.0001)
        Assert.AreEqual(True, New ProgramaCompraCabecera().SelOnPrimaryKey(prg).Rows(0)("Activo"))
    End Sub

    <Test()> Public Sub LosTotalesDelPedidoAplicanSusDescuentosYElIVADeCadaLinea()
        Dim dt As DataTable = Propuestas()
        Propuesta(dt, "P048PROV", "P048-ART", 100, 1.5)
        Propuesta(dt, "P048PROV", "P048-ART", 30, 2)
        Dim log As LogProcess = Pedir(dt, True)
        Dim pedido As Integer = CInt(log.CreatedElements(0).IDElement)
        Dim cab As New PedidoCompraCabecera
        Dim c As DataRow = cab.SelOnPrimaryKey(pedido).Rows(0)
        ' 100 x 1.5 and 30 x 2, less the supplier's 20%: 120 + 48; VAT of the article at 21%.
        Assert.AreEqual(168, CDbl(c("ImpPedido")), 0.001)
        Assert.AreEqual(168, CDbl(c("BaseImponible")), 0.001)
        Assert.AreEqual(35.28, CDbl(c("ImpIVA")), 0.001)
        Assert.AreEqual(203.28, CDbl(c("ImpTotal")), 0.001)

        Dim dtCab As DataTable = cab.SelOnPrimaryKey(pedido)
        dtCab.Rows(0)("Dto") = 10
        dtCab.Rows(0)("DtoProntoPago") = 5
        cab.Update(dtCab)
        Call New DataEngine().ExecuteTask(GetType(PedidoCompraCabecera), "CalcularTotales", pedido)

        c = cab.SelOnPrimaryKey(pedido).Rows(0)
        Assert.AreEqual(168, CDbl(c("ImpPedido")), 0.001, "the lines' amount")
        Assert.AreEqual(143.64, CDbl(c("BaseImponible")), 0.001, "168 less 10%, less 5% of what is left")
        Assert.AreEqual(30.16, CDbl(c("ImpIVA")), 0.001)
        Assert.AreEqual(173.8, CDbl(c("ImpTotal")), 0.001)
    End Sub

End Class
