' 206 MmtoStocks: the stock maintenance queries, opened from their menu items (Stocks > Mantenimiento
' de Stocks): the transfers whose entry lacks its exit's price and their recalculation, the items and
' their last movement, the lot traceability and the average price update.
<TestFixture()> Public Class MmtoStocksTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
        ' The nut's transfer gets back its old entry price; the average prices recorded go.
        Dim hm As New HistoricoMovimiento
        Dim entrada As DataTable = hm.SelOnPrimaryKey(920602)
        entrada.Rows(0)("PrecioA") = 2.0
        entrada.Rows(0)("PrecioB") = 0
        hm.Update(entrada)
        Dim f As New Filter
        f.Add(New LikeFilterItem("IDArticulo", "S206-%"))
        f.Add(New NumberFilterItem("IDTipoMovimiento", CInt(enumTipoMovimiento.tmActualizacionPrecioMedio)))
        Dim medios As DataTable = hm.Filter(f)
        If medios.Rows.Count > 0 Then hm.Delete(medios)
    End Sub

    ''' <summary>
    ''' Opens a query from its menu item; its opening query asks for a filter field first, with a
    ''' message: the screen and the texts shown.
    ''' </summary>
    Private Function AbrirConsulta(ByVal [alias] As String, ByRef textos As List(Of String)) As Form
        Dim form As Form = Nothing
        textos = Ayudas.Responder(Sub() form = ShellSession.OpenProgram([alias]), DialogResult.OK)
        Assert.IsNotNull(form, [alias])
        Return form
    End Function

    <Test()> Public Sub RecalculoDeTransferenciasDaALaEntradaElPrecioDeSalida()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIRECALCTRANSF"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDArticulo", "S206-TUERCA")
        Assert.AreEqual(2.5, CDbl(form.Grid.GetRow(i).Cells("PrecioSalidaA").Value))
        Assert.AreEqual("A206C", form.Grid.GetRow(i).Cells("IDAlmacenSalida").Value)
        ' The washer's transfer already carries its exit price.
        Assert.IsFalse(Ayudas.Columna(form.Grid, "IDArticulo").Contains("S206-ARANDELA"))

        Ayudas.Marcar(form, "IDArticulo", "S206-TUERCA")
        Ayudas.Accion(form, "Recalcular Transferencia", Function(t As String) DialogResult.OK)
        Assert.AreEqual(2.5, CDbl(New HistoricoMovimiento().SelOnPrimaryKey(920602).Rows(0)("PrecioA")), 0.000001)
        ' Recalculated, the transfer leaves the query.
        Assert.IsFalse(Ayudas.Columna(form.Grid, "IDArticulo").Contains("S206-TUERCA"))
    End Sub

    ' With a second transfer of the nut awaiting recalculation, ticking the nut recalculates both.
    <Test()> Public Sub RecalculoDeTransferenciasRecalculaTodasLasDelArticulo()
        Dim hm As New HistoricoMovimiento
        Dim primera As DataTable = hm.Filter(New NumberFilterItem("IDMovimiento", 920600))
        Dim segunda As DataTable = primera.Clone()
        For Each r As DataRow In primera.Rows
            Dim n As DataRow = segunda.NewRow()
            n.ItemArray = r.ItemArray
            n("IDLineaMovimiento") = CInt(r("IDLineaMovimiento")) + 20
            n("IDMovimiento") = 920620
            n("FechaDocumento") = New Date(2026, 11, 5)
            segunda.Rows.Add(n)
        Next
        hm.Update(segunda)
        Try
            Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIRECALCTRANSF"), CIMnto)
            Ayudas.SinMensajes(Sub() form.Execute())
            Ayudas.Marcar(form, "IDArticulo", "S206-TUERCA")
            Ayudas.Accion(form, "Recalcular Transferencia", Function(t As String) DialogResult.OK)
            Assert.AreEqual(2.5, CDbl(hm.SelOnPrimaryKey(920602).Rows(0)("PrecioA")), 0.000001)
            Assert.AreEqual(2.5, CDbl(hm.SelOnPrimaryKey(920622).Rows(0)("PrecioA")), 0.000001)
        Finally
            hm.Delete(hm.Filter(New NumberFilterItem("IDMovimiento", 920620)))
        End Try
    End Sub

    <Test()> Public Sub TransferenciasPorAlmacenDeSalida()
        Dim data As New ProcesoStocks.DataRecuperarMovimientosTransferencia
        data.IDArticulo = "S206-TUERCA"
        data.IDAlmacenSalida = "A206T"
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of ProcesoStocks.DataRecuperarMovimientosTransferencia, DataTable)(AddressOf ProcesoStocks.RecuperarMovimientosTransferencia, data)
        Assert.AreEqual(0, dt.Rows.Count)
        data.IDAlmacenSalida = "A206C"
        dt = ExpertisApp.ExecuteTask(Of ProcesoStocks.DataRecuperarMovimientosTransferencia, DataTable)(AddressOf ProcesoStocks.RecuperarMovimientosTransferencia, data)
        Assert.AreEqual(920602, CInt(dt.Rows.Cast(Of DataRow)().Single()("IDLineaMovimientoEntrada")))
    End Sub

    <Test()> Public Sub ArticulosSinMovimientosPideLaFechaYMuestraElUltimoMovimiento()
        Dim textos As List(Of String) = Nothing
        Dim form As CIMnto = DirectCast(AbrirConsulta("CIARTSINMOV", textos), CIMnto)
        Assert.That(textos.Any(Function(t) t.Contains("fecha movimiento desde es obligatoria")), String.Join(" | ", textos))

        Ayudas.Valor(form, "clbFechaMovimientoDesde", New Date(2026, 11, 1))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDArticulo", "S206-TUERCA")
        Assert.AreEqual(New Date(2026, 11, 2), CDate(form.Grid.GetRow(i).Cells("FechaUltimoMovimiento").Value))
    End Sub

    <Test()> Public Sub PrecioMedioSeGuardaComoMovimientoYFallaFueraDelAlmacen()
        Dim lineas As New List(Of DataArticuloAlmacenPrecio)
        lineas.Add(New DataArticuloAlmacenPrecio("S206-TUERCA", "A206T", 2.4))
        lineas.Add(New DataArticuloAlmacenPrecio("S206-TUERCA", "A4ALM", 2.4))
        Dim log As Cyrinex.Expertis.Business.General.LogProcess =
            ExpertisApp.ExecuteTask(Of DataActualizarPrecio, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf ActualizacionPrecio.ActualizarPrecioMedio, New DataActualizarPrecio(New Date(2026, 12, 1), lineas))
        Assert.AreEqual("S206-TUERCA - A4ALM", log.Errors.Single().Elements)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", "S206-TUERCA"))
        f.Add(New NumberFilterItem("IDTipoMovimiento", CInt(enumTipoMovimiento.tmActualizacionPrecioMedio)))
        Dim mov As DataRow = New HistoricoMovimiento().Filter(f).Rows.Cast(Of DataRow)().Single()
        Assert.AreEqual("A206T", mov("IDAlmacen"))
        Assert.AreEqual(2.4, CDbl(mov("PrecioA")), 0.000001)
        Assert.AreEqual(0.0, CDbl(mov("Cantidad")))
    End Sub

    <Test()> Public Sub TrazabilidadDeLotesPideArticuloYLote()
        Dim textos As List(Of String) = Nothing
        Dim traza As CIMntoBase = DirectCast(AbrirConsulta("CITRAZALOTE", textos), CIMntoBase)
        Assert.That(textos.Any(Function(t) t.Contains("Artículo es una dato obligatorio")), String.Join(" | ", textos))
        ' With the article but no lot, the lot is asked for.
        Ayudas.Valor(traza, "AdvArticulo", "S206-TUERCA")
        textos = Ayudas.Responder(Sub() traza.Execute(), DialogResult.OK)
        Assert.That(textos.Any(Function(t) t.Contains("Lote es una dato obligatorio")), String.Join(" | ", textos))
    End Sub

    <Test()> Public Sub ActualizacionDePrecioValoraALaFechaYGuardaElNuevoPrecioMedio()
        Dim textos As List(Of String) = Nothing
        Dim form As CIMnto = DirectCast(AbrirConsulta("CIACTPRECIO", textos), CIMnto)
        Assert.That(textos.Any(Function(t) t.Contains("fecha de cálculo")), String.Join(" | ", textos))
        Ayudas.Valor(form, "ClbFechaCalculo", New Date(2026, 12, 1))
        Ayudas.Valor(form, "AdvArticulo", "S206-TUERCA")
        Ayudas.Valor(form, "cboCriterioValoracion", CInt(enumtaValoracion.taPrecioMedio))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDAlmacen", "A206T")
        Assert.AreEqual(10.0, CDbl(form.Grid.GetRow(i).Cells("Acumulado").Value))
        Assert.AreEqual(2.0, CDbl(form.Grid.GetRow(i).Cells("PrecioMedio").Value), 0.000001)
        Assert.AreEqual(20.0, CDbl(form.Grid.GetRow(i).Cells("ImportePrecio").Value), 0.000001)

        form.Grid.GetRow(i).Cells("PrecioNew").Value = 2.3
        form.CheckRecord(i)
        Application.DoEvents()
        Ayudas.Accion(form, "Añadir nuevo Precio Medio", Function(t As String) DialogResult.OK)
        i = Ayudas.Fila(form.Grid, "IDAlmacen", "A206T")
        Assert.AreEqual(2.3, CDbl(form.Grid.GetRow(i).Cells("PrecioMedio").Value), 0.000001)
        Assert.AreEqual(10.0, CDbl(form.Grid.GetRow(i).Cells("Acumulado").Value))
    End Sub

End Class
