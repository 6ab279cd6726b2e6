' 005 Bodega: the growers' invoicing (Bodega > Vendimia > Facturación de Vendimia, BDGFACTURACION): the 2025
' harvest's term "Liquidación 2025" (910001, due 2026-01-15) pays F091PROV's 5000 kg of red grapes of grade 13
' (intake E-0091); the harvest has no tariff, so its default price is the grape price of 0.6.
Partial Public Class BodegaMaestrosTests

    Private Const VtoFacturacion As Integer = 910001

    Private Shared Function CalcularVto(ByVal tipo As BdgTipoCalculo, ByVal precioT As Double, ByVal tarifaT As String) As DataTable
        ExpertisApp.ExecuteTask(Of BdgProveedorVto.StCalcularVencimientos)(AddressOf BdgProveedorVto.CalcularVencimientos,
            New BdgProveedorVto.StCalcularVencimientos(2025, tipo, VtoFacturacion, precioT, 0, tarifaT, Nothing, Nothing, enumBdgTipoCalculoVtos.Importe))
        Return New BdgProveedorVto().Filter(New NumberFilterItem("IDVendimiaVto", VtoFacturacion))
    End Function

    Private Shared Function FilaVto(ByVal dt As DataTable, ByVal proveedor As String) As DataRow
        Return dt.Select("IDProveedor = '" & proveedor & "' AND TipoVariedad = 0")(0)
    End Function

    ''' <summary>The term's invoices, payments and rows go, and the term is not invoiced again.</summary>
    Private Shared Sub BorrarFacturacionVto()
        Dim pv As New BdgProveedorVto
        Dim dt As DataTable = pv.Filter(New NumberFilterItem("IDVendimiaVto", VtoFacturacion))
        For Each r As DataRow In dt.Select("IDFactura IS NOT NULL")
            Dim f As New NumberFilterItem("IDFactura", r("IDFactura"))
            Dim pago As New Cyrinex.Expertis.Business.Negocio.Pago : pago.Delete(pago.Filter(f))
            Dim lin As New Cyrinex.Expertis.Business.Negocio.FacturaCompraLinea : lin.Delete(lin.Filter(f))
            Dim cab As New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera : cab.Delete(cab.Filter(f))
        Next
        pv.Delete(dt)
        Dim ev As New BdgEntradaVto : ev.Delete(ev.Filter(New NumberFilterItem("IDVendimiaVto", VtoFacturacion)))
        Dim fd As New BdgFraDesglose : fd.Delete(fd.Filter(New StringFilterItem("IDProveedor", "F091PROV")))
        Dim vto As New BdgVendimiaVto
        Dim dtVto As DataTable = vto.SelOnPrimaryKey(VtoFacturacion)
        dtVto.Rows(0)("Facturado") = False
        vto.Update(dtVto)
    End Sub

    ''' <summary>The term chosen, "Calcular Importes" at the default rate pays F091PROV 5000 kg at 0.6; his row ticked,
    ''' "Crear Facturas" with the counter FRAC makes his invoice of 3000 with one payment due on the term's date.</summary>
    <Test()> Public Sub FacturacionVendimiaFacturaAlProveedorConElVencimientoDelPlazo()
        Dim form As FormBase = DirectCast(Pantallas.Abrir("BDGFACTURACION"), FormBase)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cmbVencimiento").Value = VtoFacturacion)
            Dim textos As List(Of String) = Pantallas.Accion(form, "Calcular Importes", Function(f As Form, t As String) DialogResult.OK)
            Assert.AreEqual("Proceso Terminado", textos.Single())
            Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "VtosProveedor")
            Dim fila As Integer = Pantallas.Fila(grid, "IDProveedor", "F091PROV")
            Assert.AreEqual(5000, CDbl(grid.GetRow(fila).Cells("KilosFra").Value), 0.001)
            Assert.AreEqual(3000, CDbl(grid.GetRow(fila).Cells("ImporteFra").Value), 0.001)

            grid.CheckRecord(fila)
            textos = Pantallas.Accion(form, "Crear Facturas",
                Function(f As Form, t As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmContFactura Then Pantallas.Control(Of AdvSearch)(f, "IDContador").Text = "FRAC"
                    Return If(t.Contains("¿Desea continuar?"), DialogResult.Yes, DialogResult.OK)
                End Function)
            Assert.AreEqual("Proceso Terminado", textos.Last(), String.Join(" | ", textos))

            Dim drPV As DataRow = FilaVto(New BdgProveedorVto().Filter(New NumberFilterItem("IDVendimiaVto", VtoFacturacion)), "F091PROV")
            Dim fra As DataRow = New Cyrinex.Expertis.Business.Negocio.FacturaCompraCabecera().SelOnPrimaryKey(drPV("IDFactura")).Rows(0)
            Assert.AreEqual("F091PROV", fra("IDProveedor"))
            Assert.AreEqual("FRAC", fra("IDContador"))
            Assert.AreEqual(3000, CDbl(fra("ImpTotal")), 0.001)
            Dim pagos As DataTable = New Cyrinex.Expertis.Business.Negocio.Pago().Filter(New NumberFilterItem("IDFactura", drPV("IDFactura")))
            Assert.AreEqual(1, pagos.Rows.Count)
            Assert.AreEqual(New Date(2026, 1, 15), CDate(pagos.Rows(0)("FechaVencimiento")))
            Assert.AreEqual(3000, CDbl(pagos.Rows(0)("ImpVencimiento")), 0.001)
            Assert.IsTrue(CBool(New BdgVendimiaVto().SelOnPrimaryKey(VtoFacturacion).Rows(0)("Facturado")))
        Finally
            Pantallas.Cerrar()
            BorrarFacturacionVto()
        End Try
    End Sub

    ''' <summary>The specific tariff F091T by grade steps (12: 0.7, 13: 0.8, 14: 0.9) prices the grade-13 intake at 0.8.</summary>
    <Test()> Public Sub FacturacionVendimiaTarifaPorTramosTomaElTramoDelGrado()
        Try
            Dim drPV As DataRow = FilaVto(CalcularVto(BdgTipoCalculo.TarifaEspecifica, 0, "F091T"), "F091PROV")
            Assert.AreEqual(0.8, CDbl(drPV("PrecioFra")), 0.0001)
            Assert.AreEqual(4000, CDbl(drPV("ImporteFra")), 0.001)
        Finally
            BorrarFacturacionVto()
        End Try
    End Sub

    ''' <summary>With 20 % of F091PROV's red grapes invoiced to A4PROV, a price per kilo of 0.5 pays F091PROV 4000 kg
    ''' and A4PROV 1000 kg of E-0091 besides his own; a second calculation gives the same, not twice the share.</summary>
    <Test()> Public Sub FacturacionVendimiaDesgloseDaSuParteAlOtroProveedor()
        Try
            Dim fd As New BdgFraDesglose
            Dim dt As DataTable = fd.AddNew()
            Dim r As DataRow = dt.NewRow
            r("IDProveedor") = "F091PROV" : r("TipoVariedad") = 0 : r("IDProveedorFra") = "A4PROV" : r("Porcentaje") = 20
            dt.Rows.Add(r)
            fd.Update(dt)
            CalcularVto(BdgTipoCalculo.PrecioKilo, 0.5, Nothing)
            Dim vtos As DataTable = CalcularVto(BdgTipoCalculo.PrecioKilo, 0.5, Nothing)
            Assert.AreEqual(2000, CDbl(FilaVto(vtos, "F091PROV")("ImporteFra")), 0.001)
            Dim entradas As DataTable = New BdgEntradaVto().Filter(New NumberFilterItem("IDEntrada", 910001))
            Assert.AreEqual(1000, CDbl(entradas.Select("IDProveedor = 'A4PROV'")(0)("Kilos")), 0.001)
            Assert.AreEqual(1000 + 3000, CDbl(FilaVto(vtos, "A4PROV")("KilosFra")), 0.001)
        Finally
            BorrarFacturacionVto()
        End Try
    End Sub

    ''' <summary>F091PROV's 5000 kg at 0.8 split with 1000 kg to F030PROV and invoiced with the rappel apart: his invoice has
    ''' the other 4000 kg at the harvest's grape price of 0.6 (2400) and their rappel of 0.2 (800).</summary>
    <Test()> Public Sub FacturacionVendimiaDesglosadoFacturaElRestoConRappel()
        Try
            CalcularVto(BdgTipoCalculo.PrecioKilo, 0.8, Nothing)
            Dim pv As New BdgProveedorVto
            Dim dt As DataTable = pv.Filter(New NumberFilterItem("IDVendimiaVto", VtoFacturacion))
            FilaVto(dt, "F091PROV")("Desglosado") = True
            Dim r As DataRow = dt.NewRow
            r("IDVendimiaVto") = VtoFacturacion : r("IDProveedor") = "F030PROV" : r("TipoVariedad") = 0
            r("IDProveedorGrupo") = "F091PROV" : r("KilosFra") = 1000 : r("PrecioFra") = 0.8
            dt.Rows.Add(r)
            pv.Update(dt)
            Dim marcados As DataTable = pv.Filter(New StringFilterItem("IDProveedor", "F091PROV"))
            ExpertisApp.ExecuteTask(Of BdgProveedorVto.StCrearFacturas)(AddressOf BdgProveedorVto.CrearFacturas,
                New BdgProveedorVto.StCrearFacturas(marcados, enumBdgTipoCalculoVtos.Importe_y_Rappel, "FRAC", False))
            Dim idFactura As Object = FilaVto(pv.Filter(New NumberFilterItem("IDVendimiaVto", VtoFacturacion)), "F091PROV")("IDFactura")
            Dim lineas As DataTable = New Cyrinex.Expertis.Business.Negocio.FacturaCompraLinea().Filter(New NumberFilterItem("IDFactura", idFactura))
            CollectionAssert.AreEquivalent(New Double() {2400, 800}, lineas.Rows.Cast(Of DataRow)().Select(Function(l) Math.Round(CDbl(l("Importe")), 4)).ToArray())
            Assert.AreEqual(4000, CDbl(lineas.Rows(0)("Cantidad")), 0.001)
        Finally
            BorrarFacturacionVto()
        End Try
    End Sub

End Class
