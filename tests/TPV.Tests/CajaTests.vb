' 019 ControlCaja (the till's screens): a screen opened from its menu item, and the rules its jobs
' rest on: the item a code read at the till names, the printed ticket's totals and VAT, and the
' invoice made of a ticket.
<TestFixture()> Public Class CajaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MonedasYBilletesMuestraLasUnidadesDelEuroYGuardaUnaNueva()
        Dim form As Cyrinex.Expertis.Engine.UI.GridMnto = CType(Pantallas.Abrir("TPVMONEDAS"), Cyrinex.Expertis.Engine.UI.GridMnto)
        Dim unidades As New Cyrinex.Expertis.Business.TPV.MonedasUnidades
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "DescUnidad"), "Billete de 5 euros")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDMoneda") = "EUR"
            fila("DescUnidad") = "Billete de 50 euros"
            fila("Factor") = 50
            data.Rows.Add(fila)
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim guardada As DataTable = unidades.Filter(New StringFilterItem("DescUnidad", "Billete de 50 euros"))
            Assert.AreEqual(1, guardada.Rows.Count)
            Assert.AreEqual(50, CDbl(guardada.Rows(0)("Factor")))
        Finally
            Dim dt As DataTable = unidades.Filter(New StringFilterItem("DescUnidad", "Billete de 50 euros"))
            If dt.Rows.Count > 0 Then unidades.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ElCodigoLeidoEnCajaEsElArticuloSuCodigoDeBarrasOElNumeroDeSerieDeUnaUnidad()
        Dim porCodigo As AlbaranVentaLinea.DataBuscarArt = New DataEngine().ExecuteTask(GetType(AlbaranVentaLinea), "BuscarArticulo", "CAJ019-LIB")
        Assert.AreEqual("CAJ019-LIB", porCodigo.IDArticulo)
        Assert.IsFalse(porCodigo.NSerie)
        Dim porBarras As AlbaranVentaLinea.DataBuscarArt = New DataEngine().ExecuteTask(GetType(AlbaranVentaLinea), "BuscarArticulo", "8400000019001")
        Assert.AreEqual("CAJ019-CAM", porBarras.IDArticulo)
        Dim porSerie As AlbaranVentaLinea.DataBuscarArt = New DataEngine().ExecuteTask(GetType(AlbaranVentaLinea), "BuscarArticulo", "RL-019-77")
        Assert.AreEqual("CAJ019-REL", porSerie.IDArticulo)
        Assert.IsTrue(porSerie.NSerie, "the code was a unit's serial number")
        Dim ninguno As AlbaranVentaLinea.DataBuscarArt = New DataEngine().ExecuteTask(GetType(AlbaranVentaLinea), "BuscarArticulo", "NO-EXISTE-019")
        Assert.IsTrue(String.IsNullOrEmpty(ninguno.IDArticulo))
    End Sub

    <Test()> Public Sub ElTicketSumaSusLineasConSuIVAPorTipoYSusCobros()
        Dim venta As Integer = Ventas.Nueva()
        Linea(venta, "CAJ019-CAM", 2, 10)      ' 20 at 21%
        Linea(venta, "CAJ019-LIB", 1, 30)      ' 30 at 10%
        Ventas.Pago(venta, "EF086", 40, 50)
        Ventas.Pago(venta, "TJ019", 17.2, 17.2)

        Dim t As FacturaVentaCabecera.DataResultGenerarTicketTPV = New DataEngine().ExecuteTask(GetType(FacturaVentaCabecera), "GenerarTicketTPV", venta)

        Assert.AreEqual(2, t.TickectTPV.Rows.Count)
        Assert.AreEqual(57.2, CDbl(t.TickectTPV.Rows(0)("ImpTotal")), 0.0001, "20 + 4.20 + 30 + 3")
        Dim camiseta As DataRow = t.TickectTPV.Select("DescArticulo = 'Camiseta'")(0)
        Assert.AreEqual(12.1, CDbl(camiseta("PVP")), 0.0001, "price with VAT")
        Assert.AreEqual(24.2, CDbl(camiseta("ImportePVP")), 0.0001)
        Assert.AreEqual("Plaza Mayor 1", camiseta("DireccionClte"))
        Dim general As DataRow = t.TipoIVA.Select("IDTipoIva = 'G019'")(0)
        Assert.AreEqual(20, CDbl(general("BaseImponible")), 0.0001)
        Assert.AreEqual(4.2, CDbl(general("Importe")), 0.0001)
        Dim reducido As DataRow = t.TipoIVA.Select("IDTipoIva = 'R019'")(0)
        Assert.AreEqual(3, CDbl(reducido("Importe")), 0.0001)
        CollectionAssert.AreEquivalent(New String() {"Efectivo", "Tarjeta de crédito"}, (From r As DataRow In t.FormasCobro.Rows Select CStr(r("DescFormaPago"))).ToArray())
    End Sub

    <Test()> Public Sub UnTicketSeFacturaUnaSolaVezConSusImportesYSuIVA()
        Dim venta As Integer = Ventas.Nueva()
        Linea(venta, "CAJ019-CAM", 1, 10)
        Linea(venta, "CAJ019-LIB", 2, 15)
        Dim propuesta As ResultFacturacion = New DataEngine().RunProcess(GetType(PrcFacturacionGeneral), New DataPrcFacturacionGeneral(New Integer() {venta}, "FS086", Date.Today, True))
        Assert.AreEqual(1, propuesta.PropuestaFacturas.Rows.Count)
        Assert.AreEqual(40, CDbl(propuesta.PropuestaFacturas.Rows(0)("BaseImponible")), 0.0001)
        Assert.AreEqual(5.1, CDbl(propuesta.PropuestaFacturas.Rows(0)("ImpIva")), 0.0001, "2.10 + 3")

        Dim hecho As ResultFacturacion = New DataEngine().RunProcess(GetType(PrcActualizarFactura), New DataPrcActualizarFactura(propuesta, enumTipoFactura.Venta))
        Assert.AreEqual(1, hecho.Log.CreatedElements.Length, String.Join(" | ", (From e In hecho.Log.Errors Select CStr(e.MessageError)).ToArray()))
        Dim IDFactura As Integer = CInt(hecho.PropuestaFacturas.Rows(0)("IDFactura"))
        Dim cab As DataRow = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura).Rows(0)
        StringAssert.StartsWith("FS-", CStr(cab("NFactura")))
        Assert.AreEqual(45.1, CDbl(cab("ImpTotal")), 0.0001)
        Assert.AreEqual(2, New FacturaVentaLinea().Filter(New NumberFilterItem("IDAlbaran", venta)).Rows.Count)
        Assert.AreEqual(CInt(enumavcEstadoFactura.avcFacturado), CInt(New AlbaranVentaCabecera().SelOnPrimaryKey(venta).Rows(0)("Estado")))

        Dim impresa As FacturaVentaCabecera.DataResultGenerarFacturaTPV = New DataEngine().ExecuteTask(GetType(FacturaVentaCabecera), "GenerarFacturaTPV", venta)
        Assert.AreEqual(2, impresa.FacturaTPV.Rows.Count)
        Assert.AreEqual(cab("NFactura"), impresa.FacturaTPV.Rows(0)("NFactura"))

        Dim otra As ResultFacturacion = New DataEngine().RunProcess(GetType(PrcFacturacionGeneral), New DataPrcFacturacionGeneral(New Integer() {venta}, "FS086", Date.Today, True))
        Assert.AreEqual(0, otra.PropuestaFacturas.Rows.Count, "an invoiced ticket has nothing left to invoice")
    End Sub

    ''' <summary>A line of the sale: quantity and price without VAT, the VAT type of its item.</summary>
    Friend Shared Sub Linea(ByVal IDAlbaran As Integer, ByVal IDArticulo As String, ByVal Cantidad As Double, ByVal Precio As Double)
        Dim art As DataRow = New Articulo().SelOnPrimaryKey(IDArticulo).Rows(0)
        Dim lin As New AlbaranVentaLinea
        Dim dt As DataTable = lin.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDLineaAlbaran") = New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.TPV.General), "GetAutonumericTPV", Nothing)
        r("IDAlbaran") = IDAlbaran
        r("IDArticulo") = IDArticulo
        r("DescArticulo") = art("DescArticulo")
        r("IDTipoIva") = art("IDTipoIva")
        r("QServida") = Cantidad
        r("Precio") = Precio
        r("Importe") = Cantidad * Precio
        dt.Rows.Add(r)
        lin.Update(dt)
    End Sub

    <Test()> Public Sub UnMovimientoDeCajaSeGuardaConSuImporteEnLaMonedaA()
        ' As the till's cash movements (frmSalidaMovCajaTPV) save the rows of their grid.
        Dim diario As New Cyrinex.Expertis.Business.Financiero.DiarioCaja
        Dim data As DataTable = New DataEngine().Filter("vControlCajaMovimientos", New NoRowsFilterItem)
        Dim fila As DataRow = data.NewRow()
        fila("FechaApunte") = Today
        fila("IDTipoMovimiento") = enumTipoMovimientoCaja.Egreso
        fila("IDBancoPropio") = "BPTES1"
        fila("IDCContable") = "57000000"
        fila("DescApunte") = "Pago de la prueba de caja"
        fila("Importe") = 12.5
        fila("ImporteA") = 0
        data.Rows.Add(fila)
        Try
            diario.Update(data)
            Dim guardado As DataTable = diario.Filter(New StringFilterItem("DescApunte", "Pago de la prueba de caja"))
            Assert.AreEqual(1, guardado.Rows.Count)
            Assert.AreEqual(12.5, CDbl(guardado.Rows(0)("ImporteA")))
        Finally
            Dim dt As DataTable = diario.Filter(New StringFilterItem("DescApunte", "Pago de la prueba de caja"))
            If dt.Rows.Count > 0 Then diario.Delete(dt)
        End Try
    End Sub

End Class
