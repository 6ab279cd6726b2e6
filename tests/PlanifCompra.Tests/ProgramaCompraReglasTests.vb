' The rules the purchase programme jobs rest on (077 Negocio): the open order of a programme
' (ProcesoPedidoCompra.GeneraPedidoCompraAbierto), the orders its confirmed lines make
' (PrcCrearPedidoCompraPrograma) and the pricing of a line from the supplier's tariff
' (ProgramaCompraLinea), run as the screens run them.
<TestFixture()> Public Class ProgramaCompraReglasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Confirmar(ByVal IDContador As String, ByVal ParamArray lineas() As DataProgramaCompra) As LogProcess
        Return DirectCast(New DataEngine().RunProcess(GetType(PrcCrearPedidoCompraPrograma), New DataPrcCrearPedidoCompraPrograma(lineas, IDContador)), LogProcess)
    End Function

    <Test()> Public Sub ElPedidoAbiertoLlevaLosDatosDelProgramaYSoloSeGeneraUnaVez()
        Dim prg As String = Programas.Nuevo("P194PROV")
        Dim engine As New DataEngine
        Dim creado As CreateElement = engine.ExecuteTask(GetType(ProcesoPedidoCompra), "GeneraPedidoCompraAbierto", prg)

        Dim cab As DataRow = New PedidoCompraCabecera().SelOnPrimaryKey(creado.IDElement).Rows(0)
        Assert.AreEqual("P194PROV", cab("IDProveedor"))
        Assert.AreEqual("EUR", cab("IDMoneda"))
        Assert.AreEqual(creado.NElement, cab("NPedido"))
        StringAssert.StartsWith("PC", CStr(cab("NPedido")), "numbered by the orders' default counter")
        Assert.AreEqual(creado.IDElement, New ProgramaCompraCabecera().SelOnPrimaryKey(prg).Rows(0)("IDPedido"))

        Dim ex As Exception = Assert.Catch(Sub() engine.ExecuteTask(GetType(ProcesoPedidoCompra), "GeneraPedidoCompraAbierto", prg))
        StringAssert.Contains("ya se ha generado", ex.GetBaseException().Message)
    End Sub

    <Test()> Public Sub LasLineasConfirmadasVanAlPedidoAbiertoYSeConfirmanAlCompletarse()
        Dim prg As String = Programas.Nuevo("P194PROV")
        Dim l1 As Integer = Programas.Linea(prg, "P194-ART", 100, 2.5, 10)
        Dim l2 As Integer = Programas.Linea(prg, "P194-ART", 50, 4, 0)
        Dim abierto As CreateElement = New DataEngine().ExecuteTask(GetType(ProcesoPedidoCompra), "GeneraPedidoCompraAbierto", prg)
        Dim fecha As Date = Date.Today.AddDays(10)

        Dim log As LogProcess = Confirmar(Nothing, New DataProgramaCompra(l1, 40, 0, fecha), New DataProgramaCompra(l2, 50, 0, Date.MinValue))

        Assert.AreEqual(0, log.Errors.Length)
        Assert.AreEqual(abierto.IDElement, log.CreatedElements(0).IDElement, "the programme's open order")
        Dim lp1 As DataRow = New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaPrograma", l1)).Rows(0)
        Assert.AreEqual(abierto.IDElement, lp1("IDPedido"))
        Assert.AreEqual(40, lp1("QPedida"))
        Assert.AreEqual(40 * 2.5 * 0.9, lp1("Importe"), 0.0001)
        Assert.AreEqual(fecha, CDate(lp1("FechaEntrega")), "delivered on the confirmation date")
        Dim p1 As DataRow = New ProgramaCompraLinea().SelOnPrimaryKey(l1).Rows(0)
        Assert.AreEqual(40, p1("QConfirmada"))
        Assert.AreEqual(CInt(enumplEstadoLinea.plNoConfirmada), CInt(p1("Confirmada")), "60 still to confirm")
        Dim p2 As DataRow = New ProgramaCompraLinea().SelOnPrimaryKey(l2).Rows(0)
        Assert.AreEqual(CInt(enumplEstadoLinea.plConfirmada), CInt(p2("Confirmada")))
        Assert.AreEqual(CDate(New ProgramaCompraLinea().SelOnPrimaryKey(l2).Rows(0)("FechaEntrega")), CDate(New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaPrograma", l2)).Rows(0)("FechaEntrega")))

        Confirmar(Nothing, New DataProgramaCompra(l1, 60, 40, fecha))
        p1 = New ProgramaCompraLinea().SelOnPrimaryKey(l1).Rows(0)
        Assert.AreEqual(100, p1("QConfirmada"))
        Assert.AreEqual(CInt(enumplEstadoLinea.plConfirmada), CInt(p1("Confirmada")))
        Assert.AreEqual(2, New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaPrograma", l1)).Rows.Count)
    End Sub

    <Test()> Public Sub UnProgramaInactivoNoGeneraPedidoYQuedaEnElLog()
        Dim prg As String = Programas.Nuevo("P194PROV")
        Dim l1 As Integer = Programas.Linea(prg, "P194-ART", 10, 2.5, 0)
        Dim cab As New ProgramaCompraCabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(prg)
        dt.Rows(0)("Activo") = False
        cab.Update(dt)

        Dim log As LogProcess = Confirmar("PEDC", New DataProgramaCompra(l1, 10, 0, Date.MinValue))

        Assert.AreEqual(0, log.CreatedElements.Length)
        Assert.AreEqual(1, log.Errors.Length)
        StringAssert.Contains("no está activo", log.Errors(0).MessageError)
        Assert.AreEqual(0, New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaPrograma", l1)).Rows.Count)
        Assert.AreEqual(0, New ProgramaCompraLinea().SelOnPrimaryKey(l1).Rows(0)("QConfirmada"))
    End Sub

    <Test()> Public Sub ElArticuloDeUnaLineaTomaLaTarifaDelProveedorDelPrograma()
        Dim lin As New ProgramaCompraLinea
        Dim dt As DataTable = lin.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("QPrevista") = 10
        dt.Rows.Add(dr)
        Dim contexto As New BusinessData
        contexto("IDProveedor") = "P194PROV"
        contexto("IDMoneda") = "EUR"
        Dim datos As DataRow = lin.ApplyBusinessRule("IDArticulo", "P194-ART", dr, contexto)

        Assert.AreEqual("Chapa de acero", datos("DescArticulo"))
        Assert.AreEqual("CH-194", datos("RefProveedor"))
        Assert.AreEqual(2.5, datos("Precio"))
        Assert.AreEqual(10, datos("Dto1"))
        Assert.AreEqual(22.5, CDbl(datos("Importe")), 0.0001)
        Assert.AreEqual(10, CDbl(datos("QInterna")), 0.0001)
    End Sub

End Class
