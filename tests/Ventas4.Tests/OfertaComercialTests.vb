' 200 OfertaComercial: the commercial quote screen (OFERCON, Ventas > Ofertas), its queries and masters,
' opened from their menu items in the Shell over the seeded quote OF-V200-1 of customer V002CLI with a
' line to launch as a sale (db/app/seed/50_200_OfertaComercial.sql); then the quote turned into an order.
<TestFixture()> Public Class OfertaComercialTests

    Private Const IDOferta As Integer = 990201

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    <Test()> Public Sub MntoOfertasMuestraLaOfertaYGuardaSuDescripcion()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("OFERCON"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDOferta}))
        Assert.AreEqual("OF-V200-1", CStr(form.CurrentRow("NumOferta")))

        form.CurrentRow("DescOfertaComercial") = "Tornillería para la obra del puerto"
        Pantallas.SinMensajes(Sub() form.UpdateData())

        Assert.AreEqual("Tornillería para la obra del puerto", New Cyrinex.Expertis.Business.Comercial.OfertaComercialCabecera().SelOnPrimaryKey(IDOferta).Rows(0)("DescOfertaComercial"))
    End Sub

    <Test()> Public Sub LasConsultasYMaestrosDeOfertasSeAbrenDesdeSuMenu()
        For Each [alias] As String In New String() {"CIOFERTA", "CIOFERANO", "CITRATOFER", "MOFCONCEPTO", "MOFESTADO", "MOFTIPO"}
            Dim form As Form = Pantallas.Abrir([alias])
            Assert.IsNotNull(form, [alias])
        Next
    End Sub

    ' 196 Comercial: the quote OF-V196-1, made into the project OB196-1, shows it on its follow-up's
    ' Proyectos tab (OfertaComercialCabecera.SeguimientoProyectos, vNegOfertaComercialSeguimientoProyectos)
    ' (db/app/seed/70_196_SeguimientoProyectos.sql).
    <Test()> Public Sub ElSeguimientoDeProyectosMuestraElProyectoDeLaOferta()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("OFERCON"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {9651961}))
        Dim pestanas As Cyrinex.Expertis.Engine.UI.Tab = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Tab)(form, "tabSeguimiento")
        pestanas.SelectedTab = pestanas.TabPages("SeguimientoProyectos")
        Pantallas.SinMensajes(Sub() GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pestanas, New Object() {EventArgs.Empty}))
        Dim arbol As TreeView = Pantallas.Campo(Of TreeView)(form, "TreeProyectos")
        CollectionAssert.AreEqual({"PROYECTO. Nº OB196-1 del 20/06/2026"}, arbol.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray())
    End Sub

    ' The quote OF-V200-2, of company E200EMP and of no customer, launches its sales order for the
    ' customer the company already is (LanzarPedidoInfo, vNegClienteEmpresa): the launch's dialog shows
    ' it (db/app/seed/70_200_ClienteEmpresa.sql).
    <Test()> Public Sub ElPedidoDeUnaOfertaDeEmpresaSeLanzaParaSuCliente()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("OFERCON"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {9652001}))
        Dim cliente As New List(Of String)
        Dim textos As List(Of String) = Pantallas.Accion(form, "Lanzar Pedido Venta",
            Function(f As Form, texto As String)
                If f.GetType().Name <> "LanzarPedidoVenta" Then Return DialogResult.OK
                cliente.Add(Pantallas.Campo(Of System.Windows.Forms.Control)(f, "txtCliente").Text)
                cliente.Add(Pantallas.Campo(Of System.Windows.Forms.Control)(f, "ulDescCliente").Text)
                Return DialogResult.Cancel
            End Function)
        CollectionAssert.AreEqual({"E200CLI", "Construcciones Vega"}, cliente, String.Join(" | ", textos))
    End Sub

    <Test()> Public Sub LaOfertaSeLanzaComoPedidoDeVentaDelCliente()
        Dim ofertas() As DataOfertaComercial = {New DataOfertaComercial(CObj(IDOferta), "PC-77", New Date(2026, 7, 1))}
        Dim log As Cyrinex.Expertis.Business.General.LogProcess = CType(New DataEngine().RunProcess(GetType(PrcCrearPedidoVentaOfertaComercial), New DataPrcCrearPedidoOfertaComercial(ofertas, Nothing, False)), Cyrinex.Expertis.Business.General.LogProcess)

        Assert.AreEqual(0, log.Errors.Length)
        Assert.AreEqual(1, log.CreatedElements.Length)
        Dim ped As DataRow = New PedidoVentaCabecera().SelOnPrimaryKey(log.CreatedElements(0).IDElement).Rows(0)
        Assert.AreEqual("V002CLI", ped("IDCliente"))
        Assert.AreEqual("PC-77", ped("PedidoCliente"))
        Dim lin As DataRow = New PedidoVentaLinea().Filter(New NumberFilterItem("IDPedido", ped("IDPedido"))).Rows(0)
        Assert.AreEqual(990202, CInt(lin("IDLineaOfertaDetalle")))
        Assert.AreEqual(36, CDbl(lin("Importe")), 0.0001, "12 x 3")

        ' Launched once: the quote has no line left to launch.
        log = CType(New DataEngine().RunProcess(GetType(PrcCrearPedidoVentaOfertaComercial), New DataPrcCrearPedidoOfertaComercial(ofertas, Nothing, False)), Cyrinex.Expertis.Business.General.LogProcess)
        Assert.AreEqual(0, log.CreatedElements.Length)
        Assert.AreEqual(1, log.Errors.Length)
    End Sub

End Class
