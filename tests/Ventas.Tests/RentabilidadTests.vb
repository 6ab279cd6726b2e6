' Rules of the profitability allocations (168 PartidaImputacion) the profitability screen and the
' sales invoices rest on: sharing out invoice lines, the automatic allocation of a sales invoice,
' the sums per customer, the amount/percentage rules, the checks and the proposal of shares.
<TestFixture()> Public Class RentabilidadTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function Reparto(ByVal ParamArray filas() As Object) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Porcentaje", GetType(Double))
        dt.Columns.Add("TipoPartida", GetType(Integer))
        dt.Columns.Add("IDPartida", GetType(String))
        For i As Integer = 0 To filas.Length - 1 Step 3
            dt.Rows.Add(filas(i), filas(i + 1), filas(i + 2))
        Next
        Return dt
    End Function

    Private Function Imputaciones(ByVal origen As Integer) As DataTable
        Return New PartidaImputacion().Filter(New NumberFilterItem("IDOrigen", origen), "TipoPartida, IG, Importe")
    End Function

    <Test()> Public Sub UnaLineaDeVentaSeRepartePorPorcentajesComoIngreso()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim linea As Integer = LineaFacturaVenta(cliente, articulo, 2, 1000)
        Dim datos As New PartidaImputacion.DataAddPartidaImputacion(New List(Of Object)(New Object() {linea}), _
                          Reparto(60.0, TipoPartida.cnCliente, cliente, 40.0, TipoPartida.cnArticulo, articulo), PartidaOrigen.cnFacturaVenta)
        Tarea(GetType(PartidaImputacion), "AddPartidaImputacion", datos)

        Dim dt As DataTable = Imputaciones(linea)
        Assert.AreEqual(2, dt.Rows.Count)
        Assert.AreEqual(cliente, dt.Rows(0)("IDPartida"))
        Assert.AreEqual(600, dt.Rows(0)("Importe"))
        Assert.AreEqual(400, dt.Rows(1)("Importe"))
        Assert.AreEqual("I", dt.Rows(0)("IG"))
        Assert.AreEqual(1000, dt.Rows(1)("ImporteLinea"))
        Assert.AreEqual(True, New DataEngine().Filter("vPartidaFacturaVenta", New NumberFilterItem("IDOrigen", linea)).Rows(0)("Imputada"))
    End Sub

    <Test()> Public Sub UnaLineaDeCompraSeReparteComoGastoEnNegativo()
        Dim proveedor As String = NuevoCodigo("P"), cliente As String = NuevoCliente()
        Insertar(New Proveedor(), "IDProveedor", proveedor, "DescProveedor", "Proveedor " & proveedor, "IDMoneda", Moneda)
        Dim factura As Integer = NuevoID(), linea As Integer = NuevoID()
        Insertar(New FacturaCompraCabecera(), "IDFactura", factura, "NFactura", "FC" & factura, "FechaFactura", Today, "IDProveedor", proveedor)
        Insertar(New FacturaCompraLinea(), "IDLineaFactura", linea, "IDFactura", factura, "Cantidad", 1, "ImporteA", 1000)
        Dim datos As New PartidaImputacion.DataAddPartidaImputacion(New List(Of Object)(New Object() {linea}), _
                          Reparto(30.0, TipoPartida.cnCliente, cliente), PartidaOrigen.cnFacturaCompra)
        Tarea(GetType(PartidaImputacion), "AddPartidaImputacion", datos)

        Dim dr As DataRow = Imputaciones(linea).Rows(0)
        Assert.AreEqual(-300, dr("Importe"))
        Assert.AreEqual(-1000, dr("ImporteLinea"))
        Assert.AreEqual("G", dr("IG"))
    End Sub

    <Test()> Public Sub UnApunteDeIngresoSeImputaComoIngresoYUnoDeGastoComoGasto()
        Dim cliente As String = NuevoCliente()
        Dim apunte = Function(cuenta As String, importe As Double) As Integer
                         Dim id As Integer = NuevoID()
                         Dim dt As DataTable = New DataEngine().Filter("tbDiarioContable", New NoRowsFilterItem)
                         dt.Rows.Add(dt.NewRow())
                         dt.Rows(0)("IDApunte") = id
                         dt.Rows(0)("IDEjercicio") = "R" & Today.Year
                         dt.Rows(0)("NAsiento") = 1
                         dt.Rows(0)("FechaApunte") = Today
                         dt.Rows(0)("IDCContable") = cuenta
                         dt.Rows(0)("ImpApunteA") = importe
                         dt.TableName = "DiarioContable"
                         GuardarTabla(dt)
                         Return id
                     End Function
        Dim ingreso As Integer = apunte("70000001", -500), gasto As Integer = apunte("62900001", 200)
        Dim datos As New PartidaImputacion.DataAddPartidaImputacion(New List(Of Object)(New Object() {ingreso, gasto}), _
                          Reparto(40.0, TipoPartida.cnCliente, cliente), PartidaOrigen.cnDiarios)
        Tarea(GetType(PartidaImputacion), "AddPartidaImputacion", datos)

        Dim dr As DataRow = Imputaciones(ingreso).Rows(0)
        Assert.AreEqual("I", dr("IG"))
        Assert.AreEqual(200, dr("Importe"), "40% of 500, the credit of an income account")
        dr = Imputaciones(gasto).Rows(0)
        Assert.AreEqual("G", dr("IG"))
        Assert.AreEqual(-80, dr("Importe"))
    End Sub

    <Test()> Public Sub LaImputacionAutomaticaDaIngresoYCosteAlClienteYAlArticulo()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo("PrecioEstandarA", 3)
        Dim linea As Integer = LineaFacturaVenta(cliente, articulo, 10, 100)
        Tarea(GetType(PartidaImputacion), "AddPartidaImputacionFVAutomatica", New List(Of Object)(New Object() {linea}))

        Dim dt As DataTable = Imputaciones(linea)
        Assert.AreEqual(4, dt.Rows.Count)
        Dim porClave = Function(tipo As Integer, ig As String) dt.Select("TipoPartida = " & tipo & " AND IG = '" & ig & "'")(0)
        Assert.AreEqual(100, porClave(TipoPartida.cnCliente, "I")("Importe"))
        Assert.AreEqual(-30, porClave(TipoPartida.cnCliente, "G")("Importe"), "the cost is the quantity at the article's standard price, negated")
        Assert.AreEqual(articulo, porClave(TipoPartida.cnArticulo, "I")("IDPartida"))
        Assert.AreEqual(-30, porClave(TipoPartida.cnArticulo, "G")("Importe"))
    End Sub

    <Test()> Public Sub LaRentabilidadPorClienteEsElMargenSobreElIngreso()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim linea As Integer = LineaFacturaVenta(cliente, articulo, 10, 1000, precioCosteA:=60)
        Tarea(GetType(PartidaImputacion), "AddPartidaImputacionFVAutomatica", New List(Of Object)(New Object() {linea}))

        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", cliente))
        Dim dt As DataTable = CType(Tarea(GetType(PartidaImputacion), "GetRentabilidad", _
                                   New PartidaImputacion.DataGetRentabilidad(RentabilidadPor.Cliente, f)), DataTable)
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual(1000, dt.Rows(0)("Ingreso"))
        Assert.AreEqual(600, dt.Rows(0)("Gasto"))
        Assert.AreEqual(400, dt.Rows(0)("IngresoMinGasto"))
        Assert.AreEqual(40, dt.Rows(0)("Rentabilidad"))
    End Sub

    <Test()> Public Sub SinGastoLaRentabilidadEsCien()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim linea As Integer = LineaFacturaVenta(cliente, articulo, 1, 500)
        Dim datos As New PartidaImputacion.DataAddPartidaImputacion(New List(Of Object)(New Object() {linea}), _
                          Reparto(100.0, TipoPartida.cnArticulo, articulo), PartidaOrigen.cnFacturaVenta)
        Tarea(GetType(PartidaImputacion), "AddPartidaImputacion", datos)

        Dim dt As DataTable = CType(Tarea(GetType(PartidaImputacion), "GetRentabilidad", _
                                   New PartidaImputacion.DataGetRentabilidad(RentabilidadPor.Articulo, New Filter())), DataTable)
        Dim dr As DataRow = dt.Select("ID = '" & articulo & "'")(0)
        Assert.AreEqual(500, dr("Ingreso"))
        Assert.AreEqual(0, dr("Gasto"))
        Assert.AreEqual(100, dr("Rentabilidad"))
    End Sub

    <Test()> Public Sub ElImporteDaElPorcentajeYElPorcentajeElImporte()
        Dim fila As New BusinessData
        fila("ImporteLinea") = 200.0
        fila("Importe") = 0.0
        fila("Porcentaje") = 0.0
        Dim bo As New PartidaImputacion
        bo.ApplyBusinessRule("Importe", 25.0, fila, New BusinessData)
        Assert.AreEqual(12.5, fila("Porcentaje"))
        bo.ApplyBusinessRule("Porcentaje", 40.0, fila, New BusinessData)
        Assert.AreEqual(80, fila("Importe"))
    End Sub

    <Test()> Public Sub UnaImputacionAUnClienteQueNoExisteSeRechaza()
        Dim linea As Integer = LineaFacturaVenta(NuevoCliente(), NuevoArticulo(), 1, 10)
        Dim inexistente As String = NuevoCodigo("X")
        Dim datos As New PartidaImputacion.DataAddPartidaImputacion(New List(Of Object)(New Object() {linea}), _
                          Reparto(100.0, TipoPartida.cnCliente, inexistente), PartidaOrigen.cnFacturaVenta)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Tarea(GetType(PartidaImputacion), "AddPartidaImputacion", datos))
        StringAssert.Contains("no existe en el sistema", Mensaje(ex))
        Assert.AreEqual(0, Imputaciones(linea).Rows.Count)
    End Sub

    <Test()> Public Sub BorrarLasImputacionesDeUnaLineaLasQuitaTodas()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim linea As Integer = LineaFacturaVenta(cliente, articulo, 1, 100)
        Tarea(GetType(PartidaImputacion), "AddPartidaImputacionFVAutomatica", New List(Of Object)(New Object() {linea}))
        Assert.AreEqual(4, Imputaciones(linea).Rows.Count)
        Dim datos As New PartidaImputacion.DataAddPartidaImputacion(New List(Of Object)(New Object() {linea}), Nothing, PartidaOrigen.cnFacturaVenta)
        Tarea(GetType(PartidaImputacion), "DeletePartidaImputacion", datos)
        Assert.AreEqual(0, Imputaciones(linea).Rows.Count)
    End Sub

    <Test()> Public Sub LaPropuestaDaACadaClienteSuParteDeLaBaseDelPeriodo()
        Dim dia As Date = New Date(1950, 3, 15).AddDays(New Random().Next(0, 20000))
        Dim c1 As String = NuevoCliente(), c2 As String = NuevoCliente(), articulo As String = NuevoArticulo()
        LineaFacturaVenta(c1, articulo, 1, 300, fecha:=dia)
        LineaFacturaVenta(c2, articulo, 1, 100, fecha:=dia)
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, dia))
        f.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, dia))
        Dim p As PartidaImputacion.DataPropuestaReparto = CType(Tarea(GetType(PartidaImputacion), "GetPropuestaImputacion", New PartidaImputacion.DataGetPropuestaImputacion(PartidaOrigen.cnFacturaVenta, f)), PartidaImputacion.DataPropuestaReparto)
        Dim cuota = Function(id As String) CDbl(p.PropCliente.Select("IDPartida = '" & id & "'")(0)("Porcentaje"))
        Assert.AreEqual(75, cuota(c1), 0.0001)
        Assert.AreEqual(25, cuota(c2), 0.0001)
        Assert.AreEqual(100, CDbl(p.PropArticulo.Rows(0)("Porcentaje")), 0.0001)
    End Sub

End Class
