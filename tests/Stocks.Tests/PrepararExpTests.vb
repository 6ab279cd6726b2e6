' 124 PrepararExp: the shipment preparation (Stocks > Expediciones > Preparar Expediciones) and the
' pending quantities by article, opened from their menu items.
<TestFixture()> Public Class PrepararExpTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
        ' The lines go back to pending and unconfirmed.
        Dim plv As New PedidoVentaLinea
        For Each id As Integer In New Integer() {991241, 991242, 991243}
            Dim dt As DataTable = plv.SelOnPrimaryKey(id)
            dt.Rows(0)("Confirmado") = False : dt.Rows(0)("QConfirmada") = 0 : dt.Rows(0)("Estado") = CInt(enumpvlEstado.pvlPedido)
            dt.Rows(0)("FechaPreparacion") = DBNull.Value
            plv.Update(dt)
        Next
    End Sub

    Private Function Preparar() As CIMnto
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("PREPARAREXP"), CIMnto)
        Ayudas.Valor(form, "FwiIDCliente", "P124CLI")
        Ayudas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    <Test()> Public Sub PrepararExpedicionesConfirmaLaCantidadAExpedir()
        Dim form As CIMnto = Preparar()
        ' The unconfirmed lines still to serve; the one whose stock covers it is shippable.
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDLineaPedido", "991241")
        Assert.AreEqual(1, CInt(form.Grid.GetRow(i).Cells("Expedible").Value))
        Assert.AreEqual(0, CInt(form.Grid.GetRow(Ayudas.Fila(form.Grid, "IDLineaPedido", "991242")).Cells("Expedible").Value))

        Ayudas.Marcar(form, "IDLineaPedido", "991241")
        ' Ticking takes the pending quantity; the user types what will be shipped.
        Assert.AreEqual(20.0, CDbl(form.Grid.GetRow(i).Cells("CantidadMarca1").Value))
        Ayudas.Escribir(form.Grid, i, "CantidadMarca1", "15")
        Dim textos As List(Of String) = Ayudas.Accion(form, "Confirmar la expedición", Function(texto As String) DialogResult.OK)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        Dim linea As DataRow = New PedidoVentaLinea().SelOnPrimaryKey(991241).Rows(0)
        Assert.IsTrue(CBool(linea("Confirmado")))
        Assert.AreEqual(15.0, CDbl(linea("QConfirmada")))
        Assert.AreEqual(Today, CDate(linea("FechaPreparacion")))
        ' Confirmed lines leave the list of unconfirmed ones.
        Assert.AreEqual(-1, Ayudas.Columna(form.Grid, "IDLineaPedido").IndexOf("991241"))
    End Sub

    <Test()> Public Sub PrepararExpedicionesCierraLasLineasMarcadas()
        Dim form As CIMnto = Preparar()
        Ayudas.Marcar(form, "IDLineaPedido", "991242")
        Ayudas.Accion(form, "Cerrar Lineas", Function(texto As String) If(texto.StartsWith("¿"), DialogResult.Yes, DialogResult.OK))
        Assert.AreEqual(CInt(enumpvlEstado.pvlCerrado), CInt(New PedidoVentaLinea().SelOnPrimaryKey(991242).Rows(0)("Estado")))
    End Sub

    <Test()> Public Sub PrepararExpedicionesNoDejaMarcarLineasDeUnAlmacenBloqueado()
        Dim form As CIMnto = Preparar()
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDLineaPedido", "991243")
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form.CheckRecord(i), DialogResult.OK)
        Assert.AreEqual(New String() {"El Almacén del Artículo está Bloqueado."}, textos.ToArray())
        Assert.AreEqual(0, form.Grid.CheckedRecordsCount)
    End Sub

    <Test()> Public Sub PendientePorArticuloSumaPedidosYProgramas()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIPENDARTICULO"), CIMnto)
        Ayudas.Valor(form, "FwiIDArticulo", "P124-ART")
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim tipos As List(Of String) = Ayudas.Columna(form.Grid, "ProgramaPedido")
        Assert.AreEqual(3, tipos.Where(Function(t) t = "Pedido").Count())
        Assert.AreEqual(1, tipos.Where(Function(t) t = "Programa").Count())
        Dim p As Integer = tipos.IndexOf("Programa")
        Assert.AreEqual(40.0, CDbl(form.Grid.GetRow(p).Cells("Prevista").Value))
        Assert.AreEqual(30.0, CDbl(form.Grid.GetRow(p).Cells("Stock").Value))
    End Sub

End Class
