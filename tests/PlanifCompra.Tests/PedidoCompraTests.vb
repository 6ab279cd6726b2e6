' 046 PedidoCompra: the purchase order screen (MntoPedidoCompra, Compras > Pedidos > Pedidos de Compra,
' alias MPEDC), over the seeded order P046-0001 of supplier P046PROV, two lines of 30 units of an
' article sold by quantity scales (db/app/seed/50_046_PedidoCompra.sql). Order totals are tested by
' the programme's tests (CalcularTotales), not here.
<TestFixture()> Public Class PedidoCompraPantallasTests

    Private Const IDPedido As Integer = 990460

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Miembro(Of T)(ByVal form As Object, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    Private Shared Function Lineas(ByVal form As System.Windows.Forms.Form) As Cyrinex.Expertis.Engine.UI.Grid
        Return DirectCast(form.GetType().GetProperty("jngLineaPedido", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Cyrinex.Expertis.Engine.UI.Grid)
    End Function

    Private Shared Function Pedido() As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MPEDC"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDPedido}))
        Return form
    End Function

    <Test()> Public Sub MntoPedidoCompraMuestraElPedidoConSusLineasYGuardaSuTexto()
        Dim cab As New PedidoCompraCabecera
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Pedido()
            Assert.AreEqual("P046-0001", form.CurrentRow("NPedido"))
            Assert.AreEqual("P046PROV", form.CurrentRow("IDProveedor"))
            CollectionAssert.AreEquivalent({"990461", "990462"}, Pantallas.Columna(Lineas(form), "IDLineaPedido"))

            form.CurrentRow("Texto") = "Entregar en muelle 2"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Entregar en muelle 2", cab.SelOnPrimaryKey(IDPedido).Rows(0)("Texto"))
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = cab.SelOnPrimaryKey(IDPedido)
            dt.Rows(0)("Texto") = "Pedido de tornillería"
            cab.Update(dt)
        End Try
    End Sub

    ' The supplier's contract typed on a line of P046-0002 (db/app/seed/70_046_PedidoCompraBusquedas.sql)
    ' is found among the contracts of the supplier and article in force on the order's date with enough
    ' left (vFrmPedidoCompraContratosArticulo), and the line takes its contract line, unit and price.
    <Test()> Public Sub ElContratoDeLaLineaLeDaSuPrecio()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MPEDC"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {9650461}))
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Lineas(form)
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, 0, "IDContrato", "CT135-1"))
            Assert.AreEqual(1350001, CInt(grid.GetValue("IDLineaContrato")))
            Assert.AreEqual(0.05, CDbl(grid.GetValue("Precio")), 0.00001)
            Assert.AreEqual("UD", grid.GetValue("IDUdMedida"))
        Finally
            Pantallas.Responder(Sub() ShellSession.CloseForms(), System.Windows.Forms.DialogResult.No)
        End Try
    End Sub

    <Test()> Public Sub UnPedidoNuevoTomaSuNumeroDelContadorYSusLineasSuImporte()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MPEDC"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
            Dim id As Integer = CInt(form.CurrentRow("IDPedido"))
            Assert.AreEqual(Date.Today, CDate(form.CurrentRow("FechaPedido")))
            form.CurrentRow("IDProveedor") = "P046PROV"
            Dim dtLin As DataTable = DirectCast(Lineas(form).DataSource, DataTable)
            Dim lin As DataRow = dtLin.NewRow()
            lin("IDPedido") = id
            lin("IDArticulo") = "P046-ART"
            lin("DescArticulo") = "Tornillo M8"
            lin("QPedida") = 10
            lin("Precio") = 2
            lin("Dto1") = 10
            dtLin.Rows.Add(lin)
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim cab As DataTable = New PedidoCompraCabecera().SelOnPrimaryKey(id)
            Assert.AreEqual(1, cab.Rows.Count)
            StringAssert.StartsWith("PC", CStr(cab.Rows(0)("NPedido")) & String.Empty, "the number of the default counter PEDC")
            Dim lineasGuardadas As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", id))
            Assert.AreEqual(1, lineasGuardadas.Rows.Count)
            Assert.AreEqual(18, CDbl(lineasGuardadas.Rows(0)("Importe")), 0.0001, "10 x 2 less 10 %")
            Assert.AreEqual(CInt(enumpclEstado.pclpedido), CInt(lineasGuardadas.Rows(0)("Estado")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CalcularPrecioOptimoAplicaLaEscalaDeLaCantidadDelArticuloEnTodoElPedido()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Pedido()
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Calcular Precio Optimo")
            Pantallas.SinMensajes(Sub() accion.ActionSub.Invoke())

            ' 30 + 30 units of the article reach the scale from 50 (1.60), though each line alone does not.
            For Each l As DataRow In New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", IDPedido)).Rows
                Assert.AreEqual(1.6, CDbl(l("Precio")), 0.0001)
                Assert.AreEqual(48, CDbl(l("Importe")), 0.0001)
            Next
            Assert.AreEqual(96, CDbl(New PedidoCompraCabecera().SelOnPrimaryKey(IDPedido).Rows(0)("ImpPedido")), 0.0001)
        Finally
            ShellSession.CloseForms()
            Dim dt As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDPedido", IDPedido))
            For Each l As DataRow In dt.Rows
                l("Precio") = 2 : l("Importe") = 60 : l("ImporteA") = 60 : l("ImporteB") = 60
            Next
            Dim lin As New PedidoCompraLinea
            lin.Update(dt)
            Dim dtCab As DataTable = New PedidoCompraCabecera().SelOnPrimaryKey(IDPedido)
            dtCab.Rows(0)("ImpPedido") = 120 : dtCab.Rows(0)("BaseImponible") = 120 : dtCab.Rows(0)("ImpTotal") = 120
            Dim cabecera As New PedidoCompraCabecera
            cabecera.Update(dtCab)
        End Try
    End Sub

    <Test()> Public Sub ImprimirElPedidoAbreSuInformeSeleccionandoElPedido()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Pedido()
            Dim print As Janus.Windows.UI.CommandBars.UICommand = DirectCast(form.GetType().GetProperty("Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand)
            Dim cmd As Janus.Windows.UI.CommandBars.UICommand = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().First(Function(c) c.Text = "Pedido de compra")
            Pantallas.Responder(Sub() cmd.PerformClick())

            Dim documento As CrystalDecisions.CrystalReports.Engine.ReportDocument = Ayudas.Documento()
            ' A report of the current record: the order's report, selected by the order's key.
            StringAssert.EndsWith("LPED.rpt", documento.FileName)
            StringAssert.Contains("IDPedido", documento.RecordSelectionFormula)
            StringAssert.Contains(CStr(IDPedido), documento.RecordSelectionFormula)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ImprimirDocumentoAvisaCuandoLosArticulosDelPedidoNoTienenDocumentos()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = Pedido()
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Imprimir Documento")
            Dim textos As List(Of String) = Pantallas.Responder(Sub() accion.ActionSub.Invoke())
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
            StringAssert.Contains("No se han encontrado documentos asociados", textos(0))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub LosGastosDeUnaLineaMuestranSuTotalYGuardanElGastoNuevo()
        Dim totales As New List(Of Double)
        Dim frm As New Cyrinex.Expertis.Application.ERP.PedidoCompra.frmGastos
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   If Not frm.Visible Then Exit Sub
                                   timer.Stop()
                                   totales.Add(CDbl(Miembro(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(frm, "ntxTotalGastos").Value))
                                   totales.Add(CDbl(Miembro(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(frm, "ntxImporteConGastos").Value))
                                   Dim dt As DataTable = DirectCast(frm.jngGastos.DataSource, DataTable)
                                   Dim r As DataRow = dt.NewRow()
                                   r("IDLineaPedido") = 990461
                                   r("DescGasto") = "Embalaje"
                                   r("Importe") = 3
                                   dt.Rows.Add(r)
                                   Miembro(Of System.Windows.Forms.Button)(frm, "btnAceptar").PerformClick()
                               End Sub
        Dim gasto As New PedidoCompraLineaGasto
        Try
            timer.Start()
            frm.AbrirGastos(990461, IDPedido, "P046-ART", "Tornillo M8", 2, 60, 1, 1)
            ' The seeded cost (12) and the line's amount with it (60 + 12).
            CollectionAssert.AreEqual({12.0, 72.0}, totales)
            Dim guardados As DataTable = gasto.Filter(New NumberFilterItem("IDLineaPedido", 990461))
            CollectionAssert.AreEquivalent({"Transporte", "Embalaje"}, guardados.Rows.Cast(Of DataRow)().Select(Function(g) CStr(g("DescGasto"))).ToList())
        Finally
            timer.Dispose()
            Dim nuevos As DataTable = gasto.Filter(New FilterItem("DescGasto", FilterOperator.Equal, "Embalaje"))
            If nuevos.Rows.Count > 0 Then gasto.Delete(nuevos)
        End Try
    End Sub

End Class
