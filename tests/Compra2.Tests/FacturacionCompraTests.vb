' 030 FacturacionCompra: the self-invoicing of purchase delivery notes (MntoAutoFacturacion, Compras >
' Facturas), opened from its menu item in the Shell over the seeded note AC-F030
' (db/app/seed/50_030_FacturacionCompra.sql); then the invoicing of receipts it rests on: the
' proposal (PrcAutofacturacionCompra, PrcFacturacionCompra) and its saving (PrcActualizarFacturaCompra).
<TestFixture()> Public Class FacturacionCompraTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>A note received from a new order of 10 units of the seeded article (VAT 21 %) at 2; its line.</summary>
    Private Shared Function NuevoAlbaran() As DataRow
        Dim log As AlbaranLogProcess = Recibir(NuevoPedido("F030PROV", "F030-ART", "F030ALM", "F030U", 10, 2), 10)
        Return New AlbaranCompraLinea().Filter(New NumberFilterItem("IDAlbaran", log.CreateData.CreatedElements(0).IDElement)).Rows(0)
    End Function

    Private Shared Function Control(Of T)(ByVal form As System.Windows.Forms.Form, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    Private Shared Function LineaFactura(ByVal idLineaAlbaran As Object) As DataRow
        Dim dt As DataTable = New FacturaCompraLinea().Filter(New NumberFilterItem("IDLineaAlbaran", idLineaAlbaran))
        Assert.AreEqual(1, dt.Rows.Count, "Una línea de factura por línea de albarán")
        Return dt.Rows(0)
    End Function

    <Test()> Public Sub MntoAutoFacturacionMuestraLasLineasPendientesYFacturaLaMarcada()
        Dim linea As DataRow = NuevoAlbaran()
        Dim su As String = "S" & linea("IDLineaAlbaran")
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("AUTOFACTC"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim lineas As List(Of String) = Pantallas.Columna(form.Grid, "IDLineaAlbaran")
            CollectionAssert.Contains(lineas, "990302")
            form.Grid.CheckRecord(lineas.IndexOf(CStr(linea("IDLineaAlbaran"))))

            ' The provisional invoice: the supplier's number and date typed, then Aceptar.
            Dim propuesta As Integer = 0
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Facturar")
            ' Yes to invoicing the lines; No to opening the invoice made (the invoice screen is another part's).
            Ayudas.Responder(Sub() accion.ActionSub.Invoke(),
                             Function(texto) If(texto.StartsWith("Se va a proceder"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.No),
                             Sub(f)
                                 If f.GetType().Name <> "frmFacturacionProvisional" Then
                                     ' The log of the invoices made.
                                     f.DialogResult = System.Windows.Forms.DialogResult.OK
                                     f.Close()
                                     Return
                                 End If
                                 Dim dt As DataTable = DirectCast(Control(Of Cyrinex.Expertis.Engine.UI.Grid)(f, "jngDatos").DataSource, DataTable)
                                 propuesta = dt.Rows.Count
                                 For Each dr As DataRow In dt.Rows
                                     dr("SuFactura") = su
                                     dr("SuFechaFactura") = Today
                                 Next
                                 Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmbOK").PerformClick()
                             End Sub)
            Assert.AreEqual(1, propuesta, "Una factura propuesta")

            Dim fl As DataRow = LineaFactura(linea("IDLineaAlbaran"))
            Assert.AreEqual(10.0, CDbl(fl("Cantidad")))
            Assert.AreEqual(20.0, CDbl(fl("Importe")), 0.000001)
            Dim fc As DataRow = New FacturaCompraCabecera().SelOnPrimaryKey(fl("IDFactura")).Rows(0)
            Assert.AreEqual(su, fc("SuFactura"))
            Assert.AreEqual("F030PROV", fc("IDProveedor"))
            StringAssert.StartsWith("FC", CStr(fc("NFactura")))
            Assert.AreEqual(24.2, CDbl(fc("ImpTotal")), 0.000001)
            Dim al As DataRow = New AlbaranCompraLinea().SelOnPrimaryKey(linea("IDLineaAlbaran")).Rows(0)
            Assert.AreEqual(CInt(enumaclEstadoFactura.aclFacturado), CInt(al("EstadoFactura")))
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDLineaAlbaran"), CStr(linea("IDLineaAlbaran")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaFacturaParcialDejaElAlbaranParcialmenteFacturadoYLaSiguientePropuestaSoloLoPendiente()
        Dim linea As DataRow = NuevoAlbaran()
        Dim parte As New DataAutoFact With {.IDLineaAlbaran = linea("IDLineaAlbaran"), .QFacturar = 4, .QIntAFacturar = 4}
        Dim engine As New DataEngine
        Dim propuesta As ResultFacturacion = engine.RunProcess(GetType(PrcAutofacturacionCompra), New DataPrcAutofacturacionCompra(New DataAutoFact() {parte}, Nothing, Date.MinValue, "P1"))
        Assert.AreEqual(1, propuesta.PropuestaFacturas.Rows.Count)
        Assert.AreEqual(8.0, CDbl(propuesta.PropuestaFacturas.Rows(0)("BaseImponible")), 0.000001)
        Assert.AreEqual(1.68, CDbl(propuesta.PropuestaFacturas.Rows(0)("ImpIVA")), 0.000001)
        propuesta.PropuestaFacturas.Rows(0)("SuFechaFactura") = Today
        Dim grabada As ResultFacturacion = engine.RunProcess(GetType(PrcActualizarFacturaCompra), New DataPrcActualizarFactura(propuesta, enumTipoFactura.Facturación))
        Assert.AreEqual(1, grabada.Log.CreatedElements.Length)

        Dim al As DataRow = New AlbaranCompraLinea().SelOnPrimaryKey(linea("IDLineaAlbaran")).Rows(0)
        Assert.AreEqual(4.0, CDbl(al("QFacturada")))
        Assert.AreEqual(CInt(enumaclEstadoFactura.aclParcFacturado), CInt(al("EstadoFactura")))

        Dim resto As ResultFacturacion = engine.RunProcess(GetType(PrcFacturacionCompra), New DataPrcFacturacionCompra(New Integer() {linea("IDAlbaran"), linea("IDAlbaran")}, Nothing, Today, ""))
        Assert.AreEqual(1, resto.PropuestaLineas.Rows.Count)
        Assert.AreEqual(6.0, CDbl(resto.PropuestaLineas.Rows(0)("Cantidad")))
    End Sub

    <Test()> Public Sub SinElNumeroDelProveedorOConMasDeLoPendienteNoSeFactura()
        Dim linea As DataRow = NuevoAlbaran()
        Dim engine As New DataEngine
        Dim demasiado As New DataAutoFact With {.IDLineaAlbaran = linea("IDLineaAlbaran"), .QFacturar = 11, .QIntAFacturar = 11}
        Dim mal As ResultFacturacion = engine.RunProcess(GetType(PrcAutofacturacionCompra), New DataPrcAutofacturacionCompra(New DataAutoFact() {demasiado}, Nothing, Today, ""))
        Assert.AreEqual(0, mal.PropuestaFacturas.Rows.Count)
        Assert.AreEqual(1, mal.Log.Errors.Length)

        Dim propuesta As ResultFacturacion = engine.RunProcess(GetType(PrcFacturacionCompra), New DataPrcFacturacionCompra(New Integer() {linea("IDAlbaran")}, Nothing, Today, ""))
        Dim grabada As ResultFacturacion = engine.RunProcess(GetType(PrcActualizarFacturaCompra), New DataPrcActualizarFactura(propuesta, enumTipoFactura.Facturación))
        Assert.AreEqual(0, grabada.Log.CreatedElements.Length)
        Assert.AreEqual(1, grabada.Log.Errors.Length)
        Assert.AreEqual(0, New FacturaCompraLinea().Filter(New NumberFilterItem("IDLineaAlbaran", linea("IDLineaAlbaran"))).Rows.Count)
        Assert.AreEqual(0.0, CDbl(Nz(New AlbaranCompraLinea().SelOnPrimaryKey(linea("IDLineaAlbaran")).Rows(0)("QFacturada"), 0)))
    End Sub

End Class
