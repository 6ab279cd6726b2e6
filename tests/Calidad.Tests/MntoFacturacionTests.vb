' 041 MntoMaestro: the work orders' invoicing (CIFACTOT, CIGENFV) and the purchases of their planned
' materials (MNTOGENPED), opened from their menu items in the fixture's Shell session.
Partial Public Class MntoMaestroTests

    ''' <summary>Puts the seeded billable order's control lines back as not invoiced and drops the invoices made of them.</summary>
    Private Shared Sub DeshacerFacturasOT()
        Dim ctl As New Cyrinex.Expertis.Business.Mnto.MntoOTControlLinea
        Dim dt As DataTable = ctl.Filter(New NumberFilterItem("IDOT", 410002))
        Dim facturas As New List(Of Object)
        For Each dr As DataRow In dt.Rows
            If Not IsDBNull(dr("IDFacturaVenta")) AndAlso Not facturas.Contains(dr("IDFacturaVenta")) Then facturas.Add(dr("IDFacturaVenta"))
            dr("Facturado") = False
            dr("IDFacturaVenta") = DBNull.Value
        Next
        ctl.Update(dt)
        Dim ot As New Cyrinex.Expertis.Business.Mnto.MntoOT
        Dim dtOT As DataTable = ot.SelOnPrimaryKey(410002)
        dtOT.Rows(0)("EstadoFactura") = enumotEstadoFactura.otNoFacturado
        ot.Update(dtOT)
        For Each id As Object In facturas
            Dim fl As New FacturaVentaLinea
            fl.Delete(fl.Filter(New NumberFilterItem("IDFactura", id)))
            Dim fc As New FacturaVentaCabecera
            fc.Delete(fc.SelOnPrimaryKey(id))
        Next
    End Sub

    <Test()> Public Sub CIFacturacionListaLasLineasFacturablesSinFacturarYSuTotal()
        Dim form As CIMnto = DirectCast(Abrir("CIFACTOT"), CIMnto)
        Try
            form.Execute()
            Application.DoEvents()
            Dim filas As List(Of String) = Campo(form.Grid, "IDMntoOTControl")
            CollectionAssert.AreEquivalent(New String() {"410011", "410012"}, filas, String.Join(" / ", Dialogos))
            Assert.AreEqual(160.0, CDbl(Control(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "txtTotal").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The billable order's labour (4 h at 30) and expense (80) are invoiced from the invoicing
    ''' screen with the maintenance counter: one invoice of the customer for 200, its lines invoiced
    ''' and the order fully invoiced; the screen no longer lists them.
    ''' </summary>
    <Test()> Public Sub CIFacturacionVentaOTFacturaLasLineasMarcadas()
        Dim form As CIMnto = DirectCast(Abrir("CIGENFV"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "AdvIDCliente").Value = "MNTCLI"
            Control(Of AdvSearch)(form, "AdvIDContador").Value = "FVMNT"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEquivalent(New String() {"410011", "410012"}, Campo(form.Grid, "IDMntoOTControl"))
            form.Grid.CheckAllRecords()
            Respuesta = Function(t As String) If(t IsNot Nothing AndAlso t.Contains("¿Desea continuar"), DialogResult.Yes, DialogResult.OK)
            form.GetType().GetMethod("Facturacion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Application.DoEvents()

            Dim lineas As DataTable = New Cyrinex.Expertis.Business.Mnto.MntoOTControlLinea().Filter(New NumberFilterItem("IDOT", 410002))
            Assert.IsTrue(lineas.Rows.Cast(Of DataRow)().All(Function(r) CBool(r("Facturado"))), String.Join(" / ", Dialogos))
            Dim idFactura As Object = lineas.Rows(0)("IDFacturaVenta")
            Assert.AreEqual(idFactura, lineas.Rows(1)("IDFacturaVenta"))
            Dim cab As DataRow = New FacturaVentaCabecera().SelOnPrimaryKey(idFactura).Rows(0)
            Assert.AreEqual("MNTCLI", cab("IDCliente"))
            Assert.AreEqual("FVMNT", cab("IDContador"))
            Assert.AreEqual(200.0, CDbl(cab("BaseImponible")), 0.001)
            Assert.AreEqual(2, New FacturaVentaLinea().Filter(New NumberFilterItem("IDFactura", idFactura)).Rows.Count)
            Assert.AreEqual(CInt(enumotEstadoFactura.otFacturado), CInt(New Cyrinex.Expertis.Business.Mnto.MntoOT().SelOnPrimaryKey(410002).Rows(0)("EstadoFactura")))
            Assert.AreEqual(0, form.Grid.RowCount)
        Finally
            ShellSession.CloseForms()
            DeshacerFacturasOT()
        End Try
    End Sub

    ''' <summary>Opened for one order (the IDOT parameter), the invoicing screen lists that order's lines.</summary>
    <Test()> Public Sub CIFacturacionVentaOTAbiertaParaUnaOrdenListaSusLineas()
        Dim ht As New Hashtable
        ht.Add("IDOT", 410002)
        Dim form As CIMnto = DirectCast(ExpertisApp.OpenForm("CIGENFV", , ht), CIMnto)
        Application.DoEvents()
        Try
            CollectionAssert.AreEquivalent(New String() {"410011", "410012"}, Campo(form.Grid, "IDMntoOTControl"), String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' Invoicing one of the order's two lines leaves the order partly invoiced; proposing that line
    ''' again gives no invoice but an error in the log.
    ''' </summary>
    <Test()> Public Sub FacturarParteDeLaOrdenLaDejaParcialYUnaLineaFacturadaNoSeRepite()
        Dim be As New DataEngine
        Try
            Dim d As New DataPrcFacturacionOTs(New Integer() {410011})
            d.IDContador = "FVMNT"
            Dim propuesta As ResultFacturacion = be.RunProcess(GetType(PrcFacturacionOTs), d)
            Assert.AreEqual(1, propuesta.PropuestaFacturas.Rows.Count)
            Assert.AreEqual(120.0, CDbl(propuesta.PropuestaFacturas.Rows(0)("BaseImponible")), 0.001)
            Assert.AreEqual(4.0, CDbl(propuesta.PropuestaLineas.Rows(0)("Cantidad")))
            Dim grabada As ResultFacturacion = be.RunProcess(GetType(PrcActualizarFactura), New DataPrcActualizarFactura(propuesta, enumTipoFactura.Normal))
            Assert.AreEqual(1, grabada.Log.CreatedElements.Length)
            Assert.AreEqual(CInt(enumotEstadoFactura.otParcFacturado), CInt(New Cyrinex.Expertis.Business.Mnto.MntoOT().SelOnPrimaryKey(410002).Rows(0)("EstadoFactura")))

            Dim otra As ResultFacturacion = be.RunProcess(GetType(PrcFacturacionOTs), d)
            Assert.AreEqual(0, otra.PropuestaFacturas.Rows.Count)
            Assert.AreEqual(1, otra.Log.Errors.Length)
        Finally
            DeshacerFacturasOT()
        End Try
    End Sub

    ''' <summary>
    ''' The customer's order's planned joints: the line with no supplier takes the article's default one,
    ''' then both are ordered from the purchase generation screen in what is pending (4 and 2): one
    ''' order of the supplier with the maintenance counter, its lines tied to the planned lines, which
    ''' then have nothing pending.
    ''' </summary>
    <Test()> Public Sub CIGeneraPedidoCompraAsignaProveedorYPideLoPendiente()
        Dim prev As New Cyrinex.Expertis.Business.Mnto.MntoOTPrevLinea
        Dim form As CIMnto = DirectCast(Abrir("MNTOGENPED"), CIMnto)
        Dim pedidos As New List(Of Object)
        Try
            Control(Of AdvSearch)(form, "AdvOT").Value = 410002
            Control(Of AdvSearch)(form, "AdvContador").Text = "PCMNT"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEquivalent(New String() {"410011", "410012"}, Campo(form.Grid, "IDMntoOTPrev"), String.Join(" / ", Dialogos))

            form.Grid.CheckAllRecords()
            form.GetType().GetMethod("AccionAsignaProveedor", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Application.DoEvents()
            Assert.AreEqual("MNTPROV", prev.SelOnPrimaryKey(410011).Rows(0)("IDProveedor"), String.Join(" / ", Dialogos))

            form.Grid.CheckAllRecords()
            Respuesta = Function(t As String) If(t IsNot Nothing AndAlso t.Contains("¿Desea continuar"), DialogResult.Yes, DialogResult.OK)
            form.GetType().GetMethod("GenerarPedidosCompra", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Application.DoEvents()

            Dim lineas As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDOT", 410002), "IDMntoOTPrev")
            For Each r As DataRow In lineas.Rows
                If Not pedidos.Contains(r("IDPedido")) Then pedidos.Add(r("IDPedido"))
            Next
            Assert.AreEqual(2, lineas.Rows.Count, String.Join(" / ", Dialogos))
            Assert.AreEqual(1, pedidos.Count)
            Assert.AreEqual(4.0, CDbl(lineas.Rows(0)("QPedida")))
            Assert.AreEqual(2.0, CDbl(lineas.Rows(1)("QPedida")))
            Assert.AreEqual(10.0, CDbl(lineas.Rows(1)("Precio")))
            Dim cab As DataRow = New PedidoCompraCabecera().SelOnPrimaryKey(pedidos(0)).Rows(0)
            Assert.AreEqual("MNTPROV", cab("IDProveedor"))
            Assert.AreEqual("PCMNT", cab("IDContador"))
            Dim pendiente As DataTable = New DataEngine().Filter("vFrmMntoOTGeneraCompra", New NumberFilterItem("IDOT", 410002))
            Assert.IsTrue(pendiente.Rows.Cast(Of DataRow)().All(Function(r) CDbl(r("Pendiente")) = 0))
        Finally
            ShellSession.CloseForms()
            For Each id As Object In pedidos
                Dim pl As New PedidoCompraLinea
                pl.Delete(pl.Filter(New NumberFilterItem("IDPedido", id)))
                Dim pc As New PedidoCompraCabecera
                pc.Delete(pc.SelOnPrimaryKey(id))
            Next
            Dim dt As DataTable = prev.SelOnPrimaryKey(410011)
            dt.Rows(0)("IDProveedor") = DBNull.Value
            dt.Rows(0)("DescProveedor") = DBNull.Value
            prev.Update(dt)
        End Try
    End Sub

End Class

' 041 MntoMaestro: the year's work orders planned against done.
Partial Public Class MntoMaestroTests

    ''' <summary>The corrective orders of 2026 of the orders' counter: the press's order with its planned (190) and actual (155) amounts.</summary>
    <Test()> Public Sub CIPrevRealizadoListaLasOrdenesDelAñoConLoPrevistoYLoReal()
        Dim form As CIMnto = DirectCast(Abrir("CIPREVREALIZADO"), CIMnto)
        Try
            Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "TxtAnoFiltro").Text = "2026"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbIndice").Value = CInt(enumtoTipoOT.Correctivo)
            form.Execute()
            Application.DoEvents()
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim filas() As DataRow = dt.Select("NROT = 'OT000410'")
            Assert.AreEqual(1, filas.Length, String.Join(" / ", Dialogos))
            Assert.AreEqual(190.0, CDbl(filas(0)("ImportePrev")))
            Assert.AreEqual(155.0, CDbl(filas(0)("ImporteReal")))
            Assert.IsTrue(dt.Rows.Cast(Of DataRow)().All(Function(r) CInt(r("AñoOT")) = 2026 AndAlso CInt(r("Indice")) = 0))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' 041 MntoMaestro: the work order's actual grids' right-click menu.
Partial Public Class MntoMaestroTests

    ''' <summary>The actual labour of the press's order, not invoiced, offers no sales invoice to open; once it has one, it does.</summary>
    <Test()> Public Sub ElMenuDeUnaLineaRealOfreceSuFacturaSoloSiLaTiene()
        Dim form As SimpleMnto = DirectCast(Abrir("MNTOOT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {410001})
            Application.DoEvents()
            Dim grid As Grid = Control(Of Grid)(form, "GridManoObraCtrl")
            Assert.Greater(grid.RowCount, 0)
            grid.Row = 0
            Dim clic As Reflection.MethodInfo = form.GetType().GetMethod("GridCtrl_MouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim derecho As New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)
            Try
                clic.Invoke(form, New Object() {grid, derecho})
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.False, grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Abrir Factura Venta").Visible)
            DirectCast(grid.DataSource, DataTable).Rows(0)("IDFacturaVenta") = 1
            clic.Invoke(form, New Object() {grid, derecho})
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.True, grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Abrir Factura Venta").Visible)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
