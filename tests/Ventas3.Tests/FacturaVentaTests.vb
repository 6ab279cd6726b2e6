' 032 FacturaVenta: the sales invoice screen (MntoFacturaVenta, Ventas > Facturas > Facturas de Venta,
' alias MFACTV), over the seeded invoices of customer V032CLI (db/app/seed/50_032_FacturaVenta.sql):
' FV032-0001 not posted, two lines and a due date of 544.5; FV032-0002 posted. The default counter of
' sales invoices is FV032 (text FV).
<TestFixture()> Public Class FacturaVentaTests

    Private Const IDFactura As Integer = 320001
    Private Const IDFacturaContabilizada As Integer = 320002

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        ShellSession.CloseForms()
    End Sub

    Private Shared Function Lineas(ByVal form As Form) As Grid
        Return Pantallas.Campo(Of Grid)(form, "jngLineaFactura")
    End Function

    Private Shared Function Factura(ByVal id As Integer) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MFACTV"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
        Return form
    End Function

    <Test()> Public Sub MntoFacturaVentaMuestraLaFacturaConSusLineasYGuardaSuTexto()
        Dim cab As New FacturaVentaCabecera
        Try
            Dim form As SimpleMnto = Factura(IDFactura)
            Assert.AreEqual("FV032-0001", form.CurrentRow("NFactura"))
            Assert.AreEqual("V032CLI", Pantallas.Campo(Of AdvSearch)(form, "AdvIDCliente").Text)
            CollectionAssert.AreEquivalent({"320011", "320012"}, Pantallas.Columna(Lineas(form), "IDLineaFactura"))
            Assert.AreEqual("544.50", Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Label)(form, "txtTotalVtos").Text.Replace(",", "."))

            form.CurrentRow("Texto") = "Entregar en almacén central"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Entregar en almacén central", cab.SelOnPrimaryKey(IDFactura).Rows(0)("Texto"))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = cab.SelOnPrimaryKey(IDFactura)
            dt.Rows(0)("Texto") = DBNull.Value
            cab.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub UnaFacturaNuevaTomaSuNumeroDelContadorYSusLineasSeGuardan()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MFACTV"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
        Dim id As Integer = CInt(form.CurrentRow("IDFactura"))
        Assert.AreEqual(Date.Today, CDate(form.CurrentRow("FechaFactura")))
        Assert.AreEqual("FV032", form.CurrentRow("IDContador"))
        form.CurrentRow("IDCliente") = "V032CLI"
        Dim dtLin As DataTable = DirectCast(Lineas(form).DataSource, DataTable)
        Dim lin As DataRow = dtLin.NewRow()
        lin("IDFactura") = id
        lin("IDArticulo") = "V032ART"
        lin("DescArticulo") = "Mesa de roble"
        lin("Cantidad") = 3
        lin("Precio") = 120
        lin("Importe") = 360
        dtLin.Rows.Add(lin)
        Pantallas.SinMensajes(Sub() form.UpdateData())

        Dim cab As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(id)
        Assert.AreEqual(1, cab.Rows.Count)
        StringAssert.StartsWith("FV", CStr(cab.Rows(0)("NFactura")) & String.Empty, "the number of the default counter FV032")
        Dim guardadas As DataTable = New FacturaVentaLinea().Filter(New NumberFilterItem("IDFactura", id))
        Assert.AreEqual(1, guardadas.Rows.Count)
        Assert.Greater(CInt(guardadas.Rows(0)("IDLineaFactura")), 0)
    End Sub

    <Test()> Public Sub UnaFacturaContabilizadaSeMuestraBloqueadaYNoSeBorra()
        Dim form As SimpleMnto = Factura(IDFacturaContabilizada)
        Assert.IsTrue(CBool(form.GetType().GetProperty("Contabilizado").GetValue(form, Nothing)))
        Assert.IsTrue(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Label)(form, "LblSelloContabilizado").Visible)
        Assert.AreEqual(Janus.Windows.GridEX.InheritableBoolean.False, Lineas(form).AllowEdit)

        Dim textos As List(Of String) = Pantallas.Responder(Sub() form.GetType().GetMethod("DeleteRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance, Nothing, Type.EmptyTypes, Nothing).Invoke(form, Nothing), DialogResult.Yes)
        CollectionAssert.Contains(textos, "No se puede eliminar la factura, está contabilizada.")
        Assert.AreEqual(1, New FacturaVentaCabecera().SelOnPrimaryKey(IDFacturaContabilizada).Rows.Count)
    End Sub

    ''' <summary>On the invoice not posted, an ordinary line's price opens for typing in the lines grid.</summary>
    <Test()> Public Sub UnaLineaDeUnaFacturaSinContabilizarSeEdita()
        Dim form As SimpleMnto = Factura(IDFactura)
        Dim grid As Grid = Lineas(form)
        grid.Row = Pantallas.Fila(grid, "IDLineaFactura", "320011")
        grid.CurrentColumn = grid.RootTable.Columns("Precio")
        grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
        Application.DoEvents()
        Assert.IsNotNull(grid.EditTextBox, "the price of the line did not open for editing")
    End Sub

    <Test()> Public Sub LaLineaCalculaSuImporteConSusDescuentosAlCambioDeLaCabecera()
        Dim dt As DataTable = New FacturaVentaLinea().AddNew()
        Dim lin As DataRow = dt.NewRow()
        lin("Cantidad") = 10
        lin("Precio") = 20
        lin("UdValoracion") = 1
        Dim cabecera As New BusinessData
        cabecera("CambioA") = 1
        cabecera("CambioB") = 166.386
        Dim r As IPropertyAccessor = New FacturaVentaLinea().ApplyBusinessRule("Dto1", 10, New BusinessData(lin), cabecera)
        Assert.AreEqual(180, CDbl(r("Importe")), 0.0001, "10 x 20 less 10 %")
        Assert.AreEqual(180, CDbl(r("ImporteA")), 0.0001)
        Assert.AreEqual(29949.48, CDbl(r("ImporteB")), 0.001)
    End Sub

    <Test()> Public Sub ElPrecioOptimoNoCambiaUnaFacturaContabilizada()
        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of Integer)(AddressOf FacturaVentaCabecera.PrecioOptimo, IDFacturaContabilizada))
        StringAssert.Contains("contabilizada", ex.GetBaseException().Message)
    End Sub

    <Test()> Public Sub UnaFacturaAceptadaEnElSIIEstaEnviada()
        Dim cab As New FacturaVentaCabecera
        Assert.IsFalse(ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf FacturaVentaCabecera.FVEnviadaSII, IDFactura))
        Dim dt As DataTable = cab.SelOnPrimaryKey(IDFactura)
        dt.Rows(0)("Situacion") = 1
        cab.Update(dt)
        Try
            Assert.IsTrue(ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf FacturaVentaCabecera.FVEnviadaSII, IDFactura))
        Finally
            dt = cab.SelOnPrimaryKey(IDFactura)
            dt.Rows(0)("Situacion") = DBNull.Value
            cab.Update(dt)
        End Try
    End Sub

End Class
