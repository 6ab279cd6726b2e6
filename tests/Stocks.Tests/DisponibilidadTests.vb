' 024 Disponibilidad: the availability screens (Stocks > Disponibilidad) opened from their menu
' items, and the availability rules of Negocio's Disponibilidad they rest on. Seeded: D024-TORN with
' 100 units in D024A1 and 10 in D024A2; sales lines of 30 (10 June) and 90 pending (20 June), a
' purchase line of 40 (15 June) and a project material of 5 (12 June), all in D024A1.
<TestFixture()> Public Class DisponibilidadTests

    Private Shared ReadOnly Fecha As Date = New Date(2026, 6, 30)

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>The screen opened from its menu item, queried for the seeded article at the test date.</summary>
    Private Function Consultar(ByVal [alias] As String) As Janus.Windows.GridEX.GridEX
        Dim form As CIMntoBase = DirectCast(Ayudas.Abrir([alias]), CIMntoBase)
        Ayudas.Control(Of AdvSearch)(form, "advArticulo").Text = "D024-TORN"
        Ayudas.Valor(form, "clbFecha", Fecha)
        Ayudas.SinMensajes(Sub() form.Execute())
        Return Ayudas.Control(Of Grid)(form, "Grid")
    End Function

    Private Shared Function Celda(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal clave As String, ByVal valor As String, ByVal columna As String) As Double
        Return CDbl(grid.GetRow(Ayudas.Fila(grid, clave, valor)).Cells(columna).Value)
    End Function

    <Test()> Public Sub DisponibilidadPorArticuloAlmacenRestaLoPendienteDeServirYSumaLoPendienteDeRecibir()
        Dim grid As Janus.Windows.GridEX.GridEX = Consultar("DISPARTALM")
        ' D024A1: 100 - (30 + 90 sold + 5 for the project) + 40 bought.
        Assert.AreEqual(125.0, Celda(grid, "IDAlmacen", "D024A1", "QPendienteServir"))
        Assert.AreEqual(40.0, Celda(grid, "IDAlmacen", "D024A1", "QPendienteRecibir"))
        Assert.AreEqual(15.0, Celda(grid, "IDAlmacen", "D024A1", "QDisponible"))
        Assert.AreEqual(-35.0, Celda(grid, "IDAlmacen", "D024A1", "DifPtoPedido"))
        Assert.AreEqual(10.0, Celda(grid, "IDAlmacen", "D024A2", "QDisponible"))
    End Sub

    <Test()> Public Sub DisponibilidadPorArticuloSumaLosAlmacenes()
        Dim grid As Janus.Windows.GridEX.GridEX = Consultar("DISPART")
        Assert.AreEqual(110.0, Celda(grid, "IDArticulo", "D024-TORN", "StockFisico"))
        Assert.AreEqual(25.0, Celda(grid, "IDArticulo", "D024-TORN", "QDisponible"))
    End Sub

    <Test()> Public Sub DisponibilidadDesdePedidosDeVentaDejaLaDisponibilidadTrasCadaLinea()
        Dim grid As Janus.Windows.GridEX.GridEX = Consultar("DISPPV")
        ' 100 - 30 on 10 June; the 40 bought arrive on 15 June, before the 90 of 20 June.
        Assert.AreEqual(70.0, Celda(grid, "IDLineaPedido", "990241", "QDisponibleFinal"))
        Assert.AreEqual(20.0, Celda(grid, "IDLineaPedido", "990242", "QDisponibleFinal"))
    End Sub

    <Test()> Public Sub DisponibilidadDesdePedidosDeCompraDescuentaLasVentasPrevias()
        Dim grid As Janus.Windows.GridEX.GridEX = Consultar("DISPPC")
        ' 100 - 30 sold by 15 June + 40 received.
        Assert.AreEqual(110.0, Celda(grid, "IDLineaPedido", "990241", "QDisponibleFinal"))
    End Sub

    <Test()> Public Sub DisponibilidadDesdeExpedicionesDeObra()
        Dim grid As Janus.Windows.GridEX.GridEX = Consultar("DISPOBRA")
        Assert.AreEqual(95.0, Celda(grid, "NObra", "OB-D024", "QDisponibleFinal"))
    End Sub

    <Test()> Public Sub DisponibilidadDeArticuloMuestraStockYEvolucion()
        Dim ht As New Hashtable
        ht("IDArticulo") = "D024-TORN"
        ht("Fecha") = Fecha
        Dim form As Form = Nothing
        Ayudas.SinMensajes(Sub() form = ExpertisApp.OpenForm("DISP", Nothing, ht))
        Dim stock As Janus.Windows.GridEX.GridEX = Ayudas.Control(Of Grid)(form, "grxStockActual")
        Assert.AreEqual(15.0, Celda(stock, "IDAlmacen", "D024A1", "QDisponible"))

        Dim tabs As Janus.Windows.UI.Tab.UITab = Ayudas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabConsultas")
        Ayudas.SinMensajes(Sub() tabs.TabPages("edisp").Selected = True)
        Dim evol As Janus.Windows.GridEX.GridEX = Ayudas.Control(Of Grid)(form, "grxEvolucionDisp")
        ' 110 in stock: -30 (10 June), -5 (12 June), +40 (15 June), -90 (20 June).
        Assert.AreEqual(New String() {"80", "75", "115", "25"}, Ayudas.Columna(evol, "QDisponible").ToArray())

        ' The pending orders tab: the sales lines with what is left after each.
        Ayudas.SinMensajes(Sub() tabs.TabPages("pps").Selected = True)
        Dim ventas As Janus.Windows.GridEX.GridEX = Ayudas.Control(Of Grid)(form, "grxPedidoVentaPendiente")
        Assert.AreEqual(20.0, Celda(ventas, "IDLineaPedido", "990242", "QDisponibleFinal"))
        ' The other tabs load without messages.
        For Each clave As String In New String() {"dmp", "pcmp", "of", "apa", "dmk", "stk"}
            Ayudas.SinMensajes(Sub() tabs.TabPages(clave).Selected = True)
        Next
    End Sub

    <Test()> Public Sub DisponibilidadDeArticuloEnUnAlmacenSinElArticuloMuestraTodosLosAlmacenesUnaVez()
        ' The nut has no row in D024A2: the screen falls back to all warehouses, listed once and chosen.
        Dim ht As New Hashtable
        ht("IDArticulo") = "D024-TUER"
        ht("IDAlmacen") = "D024A2"
        ht("Fecha") = Fecha
        Dim form As Form = Nothing
        Ayudas.SinMensajes(Sub() form = ExpertisApp.OpenForm("DISP", Nothing, ht))
        Dim almacenes As DataTable = DirectCast(Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboAlmacen").DataSource, DataTable)
        Assert.AreEqual(1, almacenes.Select("IDAlmacen = ''").Length)
        Assert.AreEqual("Todos los almacenes", Ayudas.Control(Of System.Windows.Forms.Control)(form, "ulAlmacen").Text)
    End Sub

    <Test()> Public Sub KitDisponibleSegunSusComponentes()
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Disponibilidad.DataCalcNecKit, DataTable)(AddressOf Disponibilidad.CalcularDisponibilidadKitMP,
                                                         New Disponibilidad.DataCalcNecKit("D024-KIT", Fecha, Nothing))
        ' 25 screws available at 2 a kit, 30 nuts at 1.
        Assert.AreEqual(12.0, CDbl(dt.Select("IDComponente = 'D024-TORN'")(0)("QKits")))
        Assert.AreEqual(30.0, CDbl(dt.Select("IDComponente = 'D024-TUER'")(0)("QKits")))
    End Sub

    <Test()> Public Sub PropuestaDeCompraAdmiteRetrasarLaEntregaSinPasarLaDelPedidoDeVenta()
        ' The seeded sales line is due on 10 June; its proposal line was already moved to 5 June.
        Dim info As New DataPrcPropuestaPedidoCompraDesdePedidoVenta With {.IDPedido = 990241}
        info.Lineas.Add(New DataLineaPrcPropuestaPedidoCompraDesdePedidoVenta With {.IDLineaPedido = 990241, .QPedida = 30})
        Dim frm As New Cyrinex.Expertis.Application.ERP.Disponibilidad.PropuestaPedido
        frm.DataSource = CType(New DataEngine().RunProcess(GetType(PrcPropuestaPedidoCompraDesdePedidoVenta),
                                                           New List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta)(New DataPrcPropuestaPedidoCompraDesdePedidoVenta() {info})), DataTable)
        frm.DataSource.Rows(0)("FechaEntrega") = New Date(2026, 6, 5)
        Ayudas.Responder(Sub() frm.Show(), DialogResult.OK)
        Try
            Dim grid As Grid = Ayudas.Control(Of Grid)(frm, "Grid1")
            Dim textos As New List(Of String)
            For Each dia As Integer In New Integer() {8, 12}
                textos.AddRange(Ayudas.Responder(Sub() Ayudas.Escribir(grid, 0, "FechaEntrega", New Date(2026, 6, dia).ToString("d")), DialogResult.OK))
            Next
            ' 8 June is still before the sales line's date: only 12 June is refused.
            Assert.AreEqual(1, textos.Where(Function(t) t.Contains("fecha del pedido de venta")).Count(), String.Join(" | ", textos))
        Finally
            Ayudas.Responder(Sub() frm.Close(), DialogResult.OK)
        End Try
    End Sub

    <Test()> Public Sub PropuestaYPedidoDeCompraDesdeUnaLineaDeVenta()
        Dim info As New DataPrcPropuestaPedidoCompraDesdePedidoVenta
        info.IDPedido = 990241
        info.Lineas.Add(New DataLineaPrcPropuestaPedidoCompraDesdePedidoVenta With {.IDLineaPedido = 990241, .QPedida = 30})
        Dim propuesta As DataTable = CType(New DataEngine().RunProcess(GetType(PrcPropuestaPedidoCompraDesdePedidoVenta),
                                                                      New List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta)(New DataPrcPropuestaPedidoCompraDesdePedidoVenta() {info})), DataTable)
        Assert.AreEqual(1, propuesta.Rows.Count)
        Assert.AreEqual("D024PROV", propuesta.Rows(0)("IDProveedor"))
        Assert.AreEqual(0.2, CDbl(propuesta.Rows(0)("Precio")), 0.0001)

        Dim res As DataResultadoMultiempresaPC = Nothing
        Try
            res = CType(New DataEngine().RunProcess(GetType(PrcCrearPedidoCompraDesdePedidoVenta), New DataPrcCrearPedidoCompraDesdePedidoVenta(propuesta, "D024PC")), DataResultadoMultiempresaPC)
            Assert.AreEqual(1, res.Items.Count)
            Dim generado As GeneracionPedidosCompraInfo = res.Items.Values.First()
            Assert.AreEqual("PV-D024", generado.NPedidoVenta1)
            Assert.IsFalse(generado.EmpresaGrupo)
            Dim lineas As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", generado.IDPedidoCompra))
            Assert.AreEqual(30.0, CDbl(lineas.Rows(0)("QPedida")))
            ' The sales line is marked, so it is not proposed again.
            Assert.AreEqual(lineas.Rows(0)("IDLineaPedido"), New PedidoVentaLinea().SelOnPrimaryKey(990241).Rows(0)("IDLineaPCPrincipal"))
            Dim otra As DataTable = CType(New DataEngine().RunProcess(GetType(PrcPropuestaPedidoCompraDesdePedidoVenta),
                                                                     New List(Of DataPrcPropuestaPedidoCompraDesdePedidoVenta)(New DataPrcPropuestaPedidoCompraDesdePedidoVenta() {info})), DataTable)
            Assert.AreEqual(0, otra.Rows.Count)
        Finally
            Dim pvl As New PedidoVentaLinea
            Dim v As DataTable = pvl.SelOnPrimaryKey(990241)
            v.Rows(0)("IDLineaPCPrincipal") = DBNull.Value
            pvl.Update(v)
            If res IsNot Nothing Then
                For Each id As Integer In res.Items.Keys
                    Dim pcl As New PedidoCompraLinea
                    pcl.Delete(pcl.Filter(New NumberFilterItem("IDPedido", id)))
                    Dim pcc As New PedidoCompraCabecera
                    pcc.Delete(pcc.SelOnPrimaryKey(id))
                Next
            End If
        End Try
    End Sub

End Class
