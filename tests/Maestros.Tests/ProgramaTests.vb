' 052 Programa: the customers' delivery programmes (MntoPrograma) opened from their menu item
' (Maestros > Comercial): a programme with its lines and what it was called off with; a line's
' price from the customer's tariff; the open order a programme makes; the delivery plan by month; the
' history of a line's changes.
<TestFixture()> Public Class ProgramaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Dialogos.Vigilar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Dialogos.DejarDeVigilar()
        ShellSession.Close()
    End Sub

    Private Shared Function Abrir(ByVal id As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MPROGRAMA"), SimpleMnto)
        form.GotoRecord(id, New StringFilterItem("IDPrograma", id))
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Valores(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal campo As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(campo).Value)).ToList()
    End Function

    ' The programme with its lines, and the order, delivery note and invoice it was called off with;
    ' a new programme is saved through the form.
    <Test()> Public Sub MntoProgramaMuestraUnProgramaYGuardaUnoNuevo()
        Dim form As SimpleMnto = Abrir("PR052-1")
        Try
            Assert.AreEqual("Soportes primer semestre", form.CurrentRow("DescPrograma"))
            Dim lineas As Grid = Dialogos.Control(Of Grid)(form, "gridLineas")
            CollectionAssert.AreEquivalent({"100", "80"}, Valores(lineas, "QPrevista"))

            Dim tab As Janus.Windows.UI.Tab.UITab = Dialogos.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabPrograma")
            tab.SelectedTab = tab.TabPages("Seguimiento")
            Dialogos.Clic(tab)
            Dim arbol As TreeView = Dialogos.Control(Of TreeView)(form, "TreeGenerados")
            Assert.AreEqual("Pedido: PV052-1", arbol.Nodes(0).Text)
            StringAssert.StartsWith("Albarán: AV052-1", arbol.Nodes(0).Nodes(0).Text)
            StringAssert.StartsWith("Factura: FV052-1", arbol.Nodes(0).Nodes(0).Nodes(0).Text)

            form.NewRow.PerformClick()
            Application.DoEvents()
            form.CurrentRow("DescPrograma") = "Programa de prueba"
            form.CurrentRow("IDCliente") = "C052CLI"
            form.UpdateData()
            Dim saved As DataTable = New ProgramaCabecera().Filter(New StringFilterItem("DescPrograma", "Programa de prueba"))
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.IsTrue(CBool(saved.Rows(0)("Activo")))
            Assert.AreEqual(Date.Today, CDate(saved.Rows(0)("FechaPrograma")).Date)
        Finally
            Dim p As New ProgramaCabecera
            Dim dt As DataTable = p.Filter(New StringFilterItem("DescPrograma", "Programa de prueba"))
            If dt.Rows.Count > 0 Then p.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' Choosing the article of a line takes its description and the price the customer pays for it,
    ' and the amount of the quantity expected.
    <Test()> Public Sub ElArticuloDeUnaLineaTraeElPrecioDelCliente()
        Dim contexto As New BusinessData
        contexto("IDCliente") = "C052CLI"
        contexto("Fecha") = New Date(2026, 2, 1)
        Dim linea As New ProgramaLinea
        Dim dt As DataTable = linea.AddNewForm()
        dt.Rows(0)("QPrevista") = 10
        Dim datos As New BusinessData(dt.Rows(0))
        datos = linea.ApplyBusinessRule("IDArticulo", "C052ART", datos, contexto)
        Assert.AreEqual("Soporte de motor", datos("DescArticulo"))
        Assert.AreEqual(12.5, CDbl(datos("Precio")))
        Assert.AreEqual(125.0, CDbl(datos("Importe")))
    End Sub

    ' "Generar Cabecera Pedido" makes the open order of the programme for its customer, once; the
    ' programme saved keeps it.
    <Test()> Public Sub GenerarCabeceraPedidoHaceElPedidoAbiertoDelPrograma()
        Dim form As SimpleMnto = Abrir("PR052-1")
        Try
            Dialogos.Control(Of AdvSearch)(form, "advIDCentroGestion").Text = "CG01"
            Dialogos.Comando(form, "Generar Cabecera Pedido").PerformClick()
            Application.DoEvents()
            Dim pedido As AdvSearch = Dialogos.Control(Of AdvSearch)(form, "advIDPedido")
            Dim dtPedido As DataTable = New PedidoVentaCabecera().SelOnPrimaryKey(pedido.Value)
            Assert.AreEqual("C052CLI", dtPedido.Rows(0)("IDCliente"))
            Assert.AreEqual("CLI-2026-1", dtPedido.Rows(0)("PedidoCliente"))
            Assert.AreEqual("CG01", dtPedido.Rows(0)("IDCentroGestion"))
            Assert.AreEqual(pedido.Text, dtPedido.Rows(0)("NPedido"))

            Dim id As Object = pedido.Value
            Dialogos.Comando(form, "Generar Cabecera Pedido").PerformClick()
            Application.DoEvents()
            Assert.AreEqual(id, pedido.Value)

            form.UpdateData()
            Assert.AreEqual(id, New ProgramaCabecera().SelOnPrimaryKey("PR052-1").Rows(0)("IDPedido"))
        Finally
            ShellSession.CloseForms()
            Dim programa As New ProgramaCabecera
            Dim dtPrograma As DataTable = programa.SelOnPrimaryKey("PR052-1")
            dtPrograma.Rows(0)("IDPedido") = DBNull.Value
            dtPrograma.Rows(0)("IDCentroGestion") = DBNull.Value
            programa.Update(dtPrograma)
            Dim p As New PedidoVentaCabecera
            Dim dt As DataTable = p.Filter(New StringFilterItem("PedidoCliente", "CLI-2026-1"))
            If dt.Rows.Count > 0 Then p.Delete(dt)
        End Try
    End Sub

    ' "Ver Plan de Entregas" shows what is still to deliver of each article in each month of the year.
    <Test()> Public Sub ElPlanDeEntregasRepartePorMeses()
        Dim form As SimpleMnto = Abrir("PR052-1")
        Try
            Dim marzo As Object = Nothing, abril As Object = Nothing, total As Object = Nothing
            Dialogos.Responder(Sub() Dialogos.Comando(form, "Ver Plan de Entregas").PerformClick(), DialogResult.OK,
                Sub(f As Form)
                    Dim anio As Object = f.Controls.Find("fwiYear", True)(0)
                    CallByName(anio, "Value", CallType.Let, 2026)
                    Application.DoEvents()
                    Dim dt As DataTable = DirectCast(f.Controls.Find("jngGrid", True).OfType(Of Janus.Windows.GridEX.GridEX)().First().DataSource, DataTable)
                    marzo = dt.Rows(0)("Mes3") : abril = dt.Rows(0)("Mes4") : total = dt.Rows(0)("Total")
                End Sub)
            Assert.AreEqual(100.0, CDbl(marzo))
            Assert.AreEqual(80.0, CDbl(abril))
            Assert.AreEqual(180.0, CDbl(total))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A change of the quantity of a saved line is kept in its history, which the line's changes
    ' dialog shows.
    <Test()> Public Sub CambiarLaCantidadDeUnaLineaQuedaEnSuHistorico()
        Dim linea As New ProgramaLinea
        Dim dt As DataTable = linea.SelOnPrimaryKey(520002)
        dt.Rows(0)("QPrevista") = 90
        linea.Update(dt)
        Dim hist As New HistPrograma
        Try
            Dim h As DataTable = hist.Filter(New NumberFilterItem("IDLineaPrograma", 520002))
            Assert.AreEqual(1, h.Rows.Count)
            Assert.AreEqual(80.0, CDbl(h.Rows(0)("CantidadAntigua")))
            Assert.AreEqual(90.0, CDbl(h.Rows(0)("CantidadNueva")))
            Assert.IsTrue(CBool(h.Rows(0)("ModificacionCantidades")))
            Assert.IsFalse(CBool(h.Rows(0)("AlteracionFecha")))

            Dim mostrado As DataTable = Nothing
            Dim dlg As New Cyrinex.Expertis.Application.ERP.Programa.FrmMod()
            dlg.IDLineaPrograma = "520002"
            Dialogos.Responder(Sub() dlg.ShowDialog(), DialogResult.OK,
                Sub(f As Form) mostrado = DirectCast(f.Controls.Find("jsGridMod", True).OfType(Of Janus.Windows.GridEX.GridEX)().First().DataSource, DataTable))
            Assert.AreEqual(1, mostrado.Rows.Count)
            Assert.AreEqual(90.0, CDbl(mostrado.Rows(0)("CantidadNueva")))
        Finally
            Dim h As DataTable = hist.Filter(New NumberFilterItem("IDLineaPrograma", 520002))
            If h.Rows.Count > 0 Then hist.Delete(h)
            dt = linea.SelOnPrimaryKey(520002)
            dt.Rows(0)("QPrevista") = 80
            linea.Update(dt)
            h = hist.Filter(New NumberFilterItem("IDLineaPrograma", 520002))
            If h.Rows.Count > 0 Then hist.Delete(h)
        End Try
    End Sub

End Class
