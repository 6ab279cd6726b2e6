' 057 SolicitudCompra: the request screen (MntoSolicitudCompra, Compras > Solicitudes > Solicitudes de
' Compra) and the request management query (CIGestionDeSolicitud) over the seeded request S057-0001
' (db/app/seed/50_057_SolicitudCompra.sql), opened from their menu items in the Shell.
<TestFixture()> Public Class SolicitudCompraPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As System.Windows.Forms.Form, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    Private Shared Function Campo(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid, ByVal field As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(field).Value)).ToList()
    End Function

    <Test()> Public Sub MntoSolicitudCompraMuestraLaSolicitudConSusLineasYGuardaSusObservaciones()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MSOLCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Dim cab As New SolicitudCompraCabecera
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"S057-0001"}))
            Assert.AreEqual("S057OP", form.CurrentRow("IDOperario"))
            CollectionAssert.AreEquivalent({"990571", "990572"}, Campo(Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridSolicitudLinea"), "IDLineaSolicitud"))

            form.CurrentRow("Observaciones") = "Entregar en el almacén de seguridad"
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("Entregar en el almacén de seguridad", cab.SelOnPrimaryKey("S057-0001").Rows(0)("Observaciones"))
        Finally
            Dim dt As DataTable = cab.SelOnPrimaryKey("S057-0001")
            dt.Rows(0)("Observaciones") = DBNull.Value
            cab.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIGestionDeSolicitudMuestraLasLineasPendientesDeLaSolicitud()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CIGESTSOL"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim lineas As List(Of String) = Campo(form.Grid, "IDLineaSolicitud")
            CollectionAssert.IsSupersetOf(lineas, {"990571", "990572"})
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' 218 ImpresionPedidoCompra: the orders to print and mail (MntoPrintPC, Compras > Pedidos), showing by
' default those not sent; "Marcar como Enviado" marks the checked ones (PedidoCompraCabecera.PedidoEnviadoEmail).
<TestFixture()> Public Class ImpresionPedidoCompraTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoPrintPCMuestraLosPedidosNoEnviadosYMarcaEnviadoElMarcado()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("IMPPEDC"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Dim cab As New PedidoCompraCabecera
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim pedidos As List(Of String) = (From i As Integer In Enumerable.Range(0, form.Grid.RowCount) Select CStr(form.Grid.GetRow(i).Cells("NPedido").Value)).ToList()
            CollectionAssert.Contains(pedidos, "PC-S218")

            form.Grid.CheckRecord(pedidos.IndexOf("PC-S218"))
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Marcar como Enviado")
            Pantallas.SinMensajes(Sub() accion.ActionSub.Invoke())

            Assert.AreEqual(True, cab.SelOnPrimaryKey(992181).Rows(0)("PedidoEnviado"))
            Dim pendientes As List(Of String) = (From i As Integer In Enumerable.Range(0, form.Grid.RowCount) Select CStr(form.Grid.GetRow(i).Cells("NPedido").Value)).ToList()
            CollectionAssert.DoesNotContain(pendientes, "PC-S218", "the query shows the orders not sent")
        Finally
            Dim dt As DataTable = cab.SelOnPrimaryKey(992181)
            dt.Rows(0)("PedidoEnviado") = False
            cab.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' 171 EtiRecepcion: the receipt labels of purchase delivery notes (Compras > Recepciones), over the
' delivery note AC-E099 that 099 Etiquetas seeds.
<TestFixture()> Public Class EtiRecepcionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub EtiRecepcionMuestraLasLineasDeLosAlbaranesDeCompra()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("ETIRECCOMP"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "NAlbaran"), "AC-E099")
            Dim i As Integer = Pantallas.Columna(form.Grid, "NAlbaran").IndexOf("AC-E099")
            Assert.AreEqual("E099PROV", form.Grid.GetRow(i).Cells("IDProveedor").Value)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class

' The purchase orders the request management query makes from the checked request lines
' (077 PrcCrearPedidoCompraSolicitudCompra): one per supplier, the ordered quantity taken from the
' request line, a line with no supplier logged as an error.
<TestFixture()> Public Class PedidosDesdeSolicitudTests

    Private UD As String
    Private Alm As String
    Private ContadorSolicitud As String
    Private ContadorPedido As String
    Private Operario As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        UD = Unidad()
        Alm = Almacen("CG1")
        ContadorSolicitud = Contador(GetType(SolicitudCompraCabecera).Name)
        ContadorPedido = Contador(GetType(PedidoCompraCabecera).Name)
        Operario = NuevoCodigo("O").Substring(0, 8)
        Insertar(New Cyrinex.Expertis.Business.General.Operario(), "IDOperario", Operario, "DescOperario", "Operario " & Operario)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnPedidoPorProveedorQueTramitaLaCantidadPedidaDeCadaLinea()
        Dim prv1 As String = Proveedor(), prv2 As String = Proveedor()
        Dim a As String = Articulo(UD, Alm)
        Dim plan As DataTable = Planificacion()
        plan.Rows.Add(a, "Uno", UD, prv1, Today.AddDays(20), Today.AddDays(5), 10, 4)
        plan.Rows.Add(a, "Dos", UD, prv2, Today.AddDays(21), Today.AddDays(5), 6, 3)
        plan.Rows.Add(a, "Tres", UD, DBNull.Value, Today.AddDays(22), Today.AddDays(5), 2, 3)
        Dim sol As String = DirectCast(Ejecutar(GetType(PrcCrearSolicitudCompraPlanif), New DataPrcCrearSolicitudCompraPlanif(plan, ContadorSolicitud, Operario, "CG1")), LogProcess).CreatedElements(0).NElement
        Dim lineas As DataTable = LineasSolicitud(sol)
        Dim id1 As Integer = lineas.Select("IDProveedor = '" & prv1 & "'")(0)("IDLineaSolicitud")
        Dim id2 As Integer = lineas.Select("IDProveedor = '" & prv2 & "'")(0)("IDLineaSolicitud")
        Dim id3 As Integer = lineas.Select("IDProveedor IS NULL")(0)("IDLineaSolicitud")

        Dim pedir() As DataSolicitudCompra = {New DataSolicitudCompra(id1, 4), New DataSolicitudCompra(id2, 6), New DataSolicitudCompra(id3, 2)}
        Dim log As LogProcess = Ejecutar(GetType(PrcCrearPedidoCompraSolicitudCompra), New DataPrcCrearPedidoCompraSolicitudCompra(pedir, ContadorPedido))

        Assert.AreEqual(2, log.CreatedElements.Length, "one order per supplier")
        Assert.AreEqual(1, log.Errors.Length)
        StringAssert.Contains("no tiene proveedor", log.Errors(0).MessageError)
        StringAssert.Contains(sol, log.Errors(0).Elements)

        Dim lp As DataRow = New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaSolicitud", id1)).Rows(0)
        Dim cab As DataRow = New PedidoCompraCabecera().SelOnPrimaryKey(lp("IDPedido")).Rows(0)
        Assert.AreEqual(prv1, cab("IDProveedor"))
        Assert.AreEqual(Moneda, cab("IDMoneda"), "the supplier's currency")
        StringAssert.StartsWith(ContadorPedido.Substring(1, 5) & "-", cab("NPedido"), "numbered by the counter given")
        CollectionAssert.Contains(log.CreatedElements.Select(Function(c) CStr(c.NElement)).ToArray(), cab("NPedido"))
        Assert.AreEqual(4, lp("QPedida"))
        Assert.AreEqual(a, lp("IDArticulo"))
        Assert.AreEqual(UD, lp("IDUdMedida"))
        Dim l1 As DataRow = New SolicitudCompraLinea().SelOnPrimaryKey(id1).Rows(0)
        Assert.AreEqual(4 * l1("Precio") * (1 - l1("Dto1") / 100) * (1 - l1("Dto2") / 100) * (1 - l1("Dto3") / 100), lp("Importe"), 0.0001)
        Assert.AreEqual(4, l1("QTramitada"))
        Assert.AreEqual(6, l1("QPendiente"))
        Assert.AreEqual(enumscEstado.scPedido, CType(l1("Estado"), enumscEstado))

        Dim lp2 As DataRow = New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaSolicitud", id2)).Rows(0)
        Assert.AreNotEqual(lp("IDPedido"), lp2("IDPedido"))
        Assert.AreEqual(prv2, New PedidoCompraCabecera().SelOnPrimaryKey(lp2("IDPedido")).Rows(0)("IDProveedor"))

        Dim l3 As DataRow = New SolicitudCompraLinea().SelOnPrimaryKey(id3).Rows(0)
        Assert.AreEqual(0, l3("QTramitada"), "the failed line is left as it was")
        Assert.AreEqual(enumscEstado.scEstPendiente, CType(l3("Estado"), enumscEstado))
        Assert.AreEqual(0, New PedidoCompraLinea().Filter(New NumberFilterItem("IDLineaSolicitud", id3)).Rows.Count)
    End Sub

End Class
