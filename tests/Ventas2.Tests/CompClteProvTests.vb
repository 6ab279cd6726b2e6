' 103 CompClteProv: CICompClteProv (Ventas > Cobros > Compensación de Cobros y Pagos), the pending
' collections of a customer beside the pending payments of its linked supplier (seeded C103/P103 in
' db/app/seed/50_103_CompClteProv.sql), the split of a collection into dues (frmDesglose), and the
' compensation's entry (073 PrcContabilizacionCompensacion, templates CMP073).
<TestFixture()> Public Class CompClteProvTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>A new pending collection of the seeded customer.</summary>
    Private Shared Function NuevoCobro(ByVal importe As Double) As Integer
        Dim dt As DataTable = New Cobro().AddNew()
        Dim dr As DataRow = dt.NewRow
        dr("IDCobro") = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf AlbaranVentaLinea.GetIDAlbaranLinea, Nothing)
        dr("NFactura") = "FV-T" & dr("IDCobro")
        dr("IDCliente") = "C103"
        dr("IDFormaPago") = "TRF"
        dr("IDMoneda") = "EUR"
        dr("CambioA") = 1
        dr("CambioB") = 1
        dr("FechaVencimiento") = New Date(2026, 9, 30)
        dr("ImpVencimiento") = importe
        dr("ImpVencimientoA") = importe
        dr("ImpVencimientoB") = importe
        dr("Situacion") = 0
        dr("Contabilizado") = 0
        dr("CContable") = "430000103"
        dt.Rows.Add(dr)
        Call New Cobro().Update(dt)
        Return CInt(dr("IDCobro"))
    End Function

    Private Shared Function Consultar() As CIMntoBase
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("CICOMPCLTEPROV"), CIMntoBase)
        Pantallas.Control(Of AdvSearch)(form, "FwiIDCliente").Text = "C103"
        Pantallas.Control(Of AdvSearch)(form, "FwiIDProveedor").Text = "P103"
        Pantallas.SinMensajes(Sub() form.CIPrimaryObject = Pantallas.Control(Of Grid)(form, "jngCobros"))
        Return form
    End Function

    <Test()> Public Sub CICompClteProvMuestraLosCobrosDelClienteYLosPagosDeSuProveedorYUnCobroDesglosado()
        Dim id As Integer = NuevoCobro(400)
        Dim form As CIMntoBase = Consultar()
        Dim cobros As Grid = Pantallas.Control(Of Grid)(form, "jngCobros")
        Dim pagos As Grid = Pantallas.Control(Of Grid)(form, "jngPagos")
        CollectionAssert.IsSupersetOf(Pantallas.Columna(cobros, "IDCobro"), {"1030001", "1030002", CStr(id)})
        CollectionAssert.Contains(Pantallas.Columna(pagos, "IDPago"), "1030001")
        ' Each side's total is the sum of its dues in currency A.
        Dim totalPagos As Double = Pantallas.Columna(pagos, "ImpVencimientoA").Sum(Function(x) CDbl(x))
        Assert.AreEqual(totalPagos, CDbl(Pantallas.Control(Of NumericTextBox)(form, "fwiTotalPago").Value), 0.000001)

        ' The split of the collection (frmDesglose's Aceptar): dues of 150 and 250 replace it.
        Dim nuevos As DataTable = New Cobro().AddNew()
        For Each importe As Double In New Double() {150, 250}
            Dim dr As DataRow = nuevos.NewRow
            dr("FechaVencimiento") = New Date(2026, 10, 31)
            dr("IDFormaPago") = "TRF"
            dr("ImpVencimiento") = importe
            dr("ImpVencimientoA") = importe
            dr("ImpVencimientoB") = importe
            nuevos.Rows.Add(dr)
        Next
        Dim datos As New Cobro.DataInsertarDesgloseCobro With {.IDCobroEliminar = id, .NuevosCobros = nuevos}
        Assert.AreEqual(2, ExpertisApp.ExecuteTask(Of Cobro.DataInsertarDesgloseCobro, Integer)(AddressOf Cobro.InsertarDesgloseCobro, datos))
        Assert.AreEqual(0, New Cobro().SelOnPrimaryKey(id).Rows.Count)
        Dim hechos As DataTable = New Cobro().Filter(New StringFilterItem("NFactura", "FV-T" & id), "ImpVencimientoA")
        Assert.AreEqual(New Double() {150, 250}, hechos.AsEnumerable().Select(Function(r) CDbl(r("ImpVencimientoA"))).ToArray())
        Assert.AreEqual("C103", hechos.Rows(0)("IDCliente"))
        Assert.AreEqual("430000103", hechos.Rows(1)("CContable"))
        ' Queried again, the screen lists the new dues in place of the split one.
        Pantallas.SinMensajes(Sub() form.CIPrimaryObject = cobros)
        CollectionAssert.DoesNotContain(Pantallas.Columna(cobros, "IDCobro"), CStr(id))
        CollectionAssert.Contains(Pantallas.Columna(cobros, "IDCobro"), CStr(hechos.Rows(0)("IDCobro")))
    End Sub

    <Test()> Public Sub LaCompensacionPideQueCobrosYPagosMarcadosSumenLoMismo()
        Dim form As CIMntoBase = Consultar()
        Dim cobros As Grid = Pantallas.Control(Of Grid)(form, "jngCobros")
        cobros.CheckRecord(Pantallas.Fila(cobros, "IDCobro", "1030002"))
        Dim textos As List(Of String) = Pantallas.Accion(form, "Compensación", Function(f As Form, texto As String) DialogResult.OK)
        CollectionAssert.Contains(textos, "La suma de los cobros y de los pagos debe ser igual para realizar la compensación.")
    End Sub

    <Test()> Public Sub UnPagoSeDesglosaEnVencimientosQueConservanSuProveedorYFactura()
        Dim dt As DataTable = New Pago().AddNew()
        Dim dr As DataRow = dt.NewRow
        dr("IDPago") = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf AlbaranVentaLinea.GetIDAlbaranLinea, Nothing)
        dr("NFactura") = "FC-T" & dr("IDPago")
        dr("IDProveedor") = "P103"
        dr("IDMoneda") = "EUR"
        dr("ImpVencimientoA") = 90
        dr("Situacion") = 0
        dt.Rows.Add(dr)
        Call New Pago().Update(dt)

        Dim nuevos As DataTable = dt.Clone()
        nuevos.Rows.Add(nuevos.NewRow())
        nuevos.Rows(0)("FechaVencimiento") = New Date(2026, 11, 30)
        nuevos.Rows(0)("IDFormaPago") = "TRF"
        nuevos.Rows(0)("ImpVencimientoA") = 90
        Dim datos As New Pago.DataInsertarDesglosePago With {.IDPagoEliminar = CInt(dr("IDPago")), .NuevosPagos = nuevos}
        Assert.AreEqual(1, ExpertisApp.ExecuteTask(Of Pago.DataInsertarDesglosePago, Integer)(AddressOf Pago.InsertarDesglosePago, datos))
        Assert.AreEqual(0, New Pago().SelOnPrimaryKey(dr("IDPago")).Rows.Count)
        Dim hecho As DataRow = New Pago().Filter(New StringFilterItem("NFactura", "FC-T" & dr("IDPago"))).Rows(0)
        Assert.AreEqual("P103", hecho("IDProveedor"))
        Assert.AreEqual(New Date(2026, 11, 30), CDate(hecho("FechaVencimiento")))
    End Sub

    ''' <summary>
    ''' The compensation posted ("Compensación" on the collection FV-C103-1 and the payment FC-P103-1,
    ''' both of 300, dated today): the simulation (CISIMUCONT) debits the supplier's account and
    ''' credits the customer's (templates CMP073 with the dues' accounts); Aceptar writes the entry to
    ''' the journal and both dues are left posted.
    ''' </summary>
    <Test()> Public Sub LaCompensacionContabilizaElPagoContraElCobro()
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", 1030001))
        f.Add(New NumberFilterItem("IDTipoApunte", CInt(enumDiarioTipoApunte.Compensacion)))
        Dim cobro As DataTable = New Cobro().SelOnPrimaryKey(1030001)
        Dim pago As DataTable = New Pago().SelOnPrimaryKey(1030001)
        Try
            Dim form As CIMntoBase = Consultar()
            Dim cobros As Grid = Pantallas.Control(Of Grid)(form, "jngCobros")
            Dim pagos As Grid = Pantallas.Control(Of Grid)(form, "jngPagos")
            cobros.CheckRecord(Pantallas.Fila(cobros, "IDCobro", "1030001"))
            pagos.CheckRecord(Pantallas.Fila(pagos, "IDPago", "1030001"))
            Dim textos As List(Of String) = Pantallas.Accion(form, "Compensación", Function(d As Form, texto As String) DialogResult.OK)
            CollectionAssert.AreEqual({"Fecha del Asiento"}, textos)

            Dim simulacion As FormBase = Pantallas.Abierto(Of FormBase)("CISIMUCONT")
            Dim asiento As Func(Of DataTable, String()) = Function(dt) (From r As DataRow In dt.Rows
                                                                           Select CStr(r("IDCContable") & " " & r("DH") & " " & CDbl(r("ImpApunteA")))).ToArray()
            CollectionAssert.AreEquivalent({"400000103 D 300", "430000103 H -300"}, asiento(Pantallas.Datos(Pantallas.Campo(Of GridEX)(simulacion, "Grid"))))
            textos = Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK)
            CollectionAssert.IsEmpty(textos)
            CollectionAssert.AreEquivalent({"400000103 D 300", "430000103 H -300"}, asiento(New Cyrinex.Expertis.Business.Financiero.DiarioContable().Filter(f)))
            Assert.AreEqual(CInt(enumContabilizado.Contabilizado), CInt(New Cobro().SelOnPrimaryKey(1030001).Rows(0)("Contabilizado")))
            Assert.AreEqual(CInt(enumContabilizado.Contabilizado), CInt(New Pago().SelOnPrimaryKey(1030001).Rows(0)("Contabilizado")))
        Finally
            Dim diario As New Cyrinex.Expertis.Business.Financiero.DiarioContable
            diario.Delete(diario.Filter(f))
            For Each dt As DataTable In {cobro, pago}
                dt.Rows(0).SetModified()
            Next
            Call New Cobro().Update(cobro)
            Call New Pago().Update(pago)
        End Try
    End Sub

End Class
