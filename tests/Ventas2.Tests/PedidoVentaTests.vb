' 047 PedidoVenta: the sales order screen (MntoPedidoVenta, Ventas > Pedidos > Pedidos de Venta, alias
' MPED), over the seeded order PV047-1 of customer PV047CLI (a pending line and one served in part, gone
' out on delivery note AV047-1, invoiced in FV047-1) and PV047-2, from which a purchase order PC047-1
' was made for a group's company (db/app/seed/50_047_PedidoVenta.sql).
<TestFixture()> Public Class PedidoVentaTests

    Private Const IDPedido As Integer = 990471
    Private Const IDPedidoGrupo As Integer = 990475

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Lineas(ByVal form As Form) As Cyrinex.Expertis.Engine.UI.Grid
        Return Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "gridLineaPedido")
    End Function

    Private Shared Function Pedido(ByVal id As Integer) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MPED"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
        Return form
    End Function

    <Test()> Public Sub MntoPedidoVentaMuestraElPedidoConSusLineasYGuardaSuTexto()
        Dim cab As New PedidoVentaCabecera
        Try
            Dim form As SimpleMnto = Pedido(IDPedido)
            Assert.AreEqual("PV047-1", form.CurrentRow("NPedido"))
            Assert.AreEqual("PV047CLI", form.CurrentRow("IDCliente"))
            CollectionAssert.AreEquivalent({"990471", "990472"}, Pantallas.Columna(Lineas(form), "IDLineaPedido"))

            form.CurrentRow("Texto") = "Servir por la mañana"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Servir por la mañana", cab.SelOnPrimaryKey(IDPedido).Rows(0)("Texto"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = cab.SelOnPrimaryKey(IDPedido)
            dt.Rows(0)("Texto") = DBNull.Value
            cab.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub ElArbolDeGeneradosMuestraElAlbaranDelPedidoYSuFactura()
        Try
            Dim form As SimpleMnto = Pedido(IDPedido)
            Dim arbol As TreeView = Pantallas.Campo(Of TreeView)(form, "TreGenerados")
            Pantallas.SinMensajes(Sub() form.GetType().GetMethod("ElementosGenerados", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
            Assert.AreEqual(1, arbol.Nodes.Count)
            StringAssert.EndsWith("AV047-1", arbol.Nodes(0).Text)
            Assert.AreEqual(990471, CInt(arbol.Nodes(0).Tag))
            Assert.AreEqual(1, arbol.Nodes(0).Nodes.Count)
            StringAssert.EndsWith("FV047-1", arbol.Nodes(0).Nodes(0).Text)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnPedidoNuevoTomaSuNumeroFechaYMonedaYSusLineasSuImporte()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MPED"), SimpleMnto)
        Dim id As Integer
        Try
            Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
            id = CInt(form.CurrentRow("IDPedido"))
            Assert.AreEqual(Date.Today, CDate(form.CurrentRow("FechaPedido")))
            Assert.IsFalse(IsDBNull(form.CurrentRow("IDMoneda")), "the company's currency")
            form.CurrentRow("IDCliente") = "PV047CLI"
            Dim dtLin As DataTable = DirectCast(Lineas(form).DataSource, DataTable)
            Dim lin As DataRow = dtLin.NewRow()
            lin("IDPedido") = id
            lin("IDArticulo") = "PV047-ART"
            lin("DescArticulo") = "Tornillo hexagonal"
            lin("QPedida") = 10
            lin("Precio") = 3
            lin("Dto1") = 10
            dtLin.Rows.Add(lin)
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim cab As DataTable = New PedidoVentaCabecera().SelOnPrimaryKey(id)
            Assert.AreEqual(1, cab.Rows.Count)
            Assert.IsNotEmpty(CStr(cab.Rows(0)("NPedido")) & String.Empty, "the order's number, taken on saving")
            Dim guardadas As DataTable = New PedidoVentaLinea().Filter(New NumberFilterItem("IDPedido", id))
            Assert.AreEqual(1, guardadas.Rows.Count)
            Assert.AreEqual(27, CDbl(guardadas.Rows(0)("Importe")), 0.0001, "10 x 3 less 10 %")
            Assert.AreEqual(CInt(enumpvlEstado.pvlPedido), CInt(guardadas.Rows(0)("Estado")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub GuardarUnPedidoDelQueSeHizoUnPedidoDeCompraLoAvisaYOfreceRevisarlo()
        Dim cab As New PedidoVentaCabecera
        Try
            Dim form As SimpleMnto = Pedido(IDPedidoGrupo)
            form.CurrentRow("Texto") = "Urgente"
            ' Saved as the user does (the toolbar's Ok): the trace is read once the order is saved.
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok"), DialogResult.No)
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
            StringAssert.Contains("relacionado con el pedido de compra Nº PC047-1", textos(0))
            StringAssert.Contains("¿Desea revisar el pedido de compra?", textos(0))
            Assert.AreEqual("Urgente", cab.SelOnPrimaryKey(IDPedidoGrupo).Rows(0)("Texto"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = cab.SelOnPrimaryKey(IDPedidoGrupo)
            dt.Rows(0)("Texto") = DBNull.Value
            cab.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub ImprimirElPedidoAbreSuInformeSeleccionandoElPedido()
        Try
            Dim form As SimpleMnto = Pedido(IDPedido)
            Dim print As Janus.Windows.UI.CommandBars.UICommand = DirectCast(form.GetType().GetProperty("Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand)
            Dim cmd As Janus.Windows.UI.CommandBars.UICommand = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().First(Function(c) c.Text = "Pedido de venta")
            Pantallas.Responder(Sub() cmd.PerformClick(), DialogResult.OK)

            Dim documento As CrystalDecisions.CrystalReports.Engine.ReportDocument = Ayudas.Documento()
            ' A report of the current record: the order's report, selected by the order's key.
            StringAssert.EndsWith("LPEDV.rpt", documento.FileName)
            StringAssert.Contains("IDPedido", documento.RecordSelectionFormula)
            StringAssert.Contains(CStr(IDPedido), documento.RecordSelectionFormula)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ' "Consulta Precios Albaranes" and "Consulta Precios Facturas" open the detailed statistics of sales
    ' notes (EAVD) and invoices (DFVD) on the order's customer.
    <Test()> Public Sub LasConsultasDePreciosAbrenLasEstadisticasDelCliente()
        Try
            Dim form As SimpleMnto = Pedido(IDPedido)
            For Each c As String() In {New String() {"Consulta Precios Albaranes", "EAVD"}, New String() {"Consulta Precios Facturas", "DFVD"}}
                Pantallas.Accion(form, c(0), Function(f, t) DialogResult.OK)
                Dim consulta As FormBase = ShellSession.Shell.MdiChildren.OfType(Of FormBase)().Single(Function(f) f.ProgramInfo IsNot Nothing AndAlso f.ProgramInfo.Alias = c(1))
                Assert.AreEqual("PV047CLI", Pantallas.Campo(Of AdvSearch)(consulta, "fwiCliente").Text, c(1))
            Next
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
