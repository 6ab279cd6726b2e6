' 058 Subcontratacion: the work order OF058-0001 (990580) whose varnishing (operation 990581, sequence
' 20) supplier P046PROV does at 1.5 a unit; 8 of its 20 tables went with purchase order P058-0001, 12
' are still to send (db/app/seed/50_058_Subcontratacion.sql). Sending them makes the subcontracting
' purchase order (PrcCrearPedidoCompraSubcontratacion) and the operation's sent quantity grows.
<TestFixture()> Public Class SubcontratacionTests

    Private Const IDOrden As Integer = 990580
    Private Const IDOrdenRuta As Integer = 990581

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Consulta(ByVal [alias] As String) As Cyrinex.Expertis.Engine.UI.CIMnto
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir([alias]), Cyrinex.Expertis.Engine.UI.CIMnto)
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "ExecuteQuery"), System.Windows.Forms.DialogResult.OK)
        Assert.IsEmpty(textos, [alias] & ": " & String.Join(" | ", textos))
        Return form
    End Function

    <Test()> Public Sub CISubcontratacionMuestraLaLineaDelPedidoDeSubcontratacion()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = Consulta("CISUBCONTRATACION")
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NPedido", "P058-0001")
            Assert.GreaterOrEqual(fila, 0)
            form.Grid.Row = fila
            Assert.AreEqual("OF058-0001", form.Grid.GetValue("NOrden"))
            Assert.AreEqual(8, CDbl(form.Grid.GetValue("Pendiente")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub SeguimientoMuestraElPedidoDeLaOperacion()
        Try
            Dim form As System.Windows.Forms.Form = Nothing
            Dim parametros As New Hashtable
            parametros.Add("IDOrdenRuta", IDOrdenRuta)
            Dim textos As List(Of String) = Pantallas.Responder(Sub() form = Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("SEGSUB", New NumberFilterItem("IDOrden", IDOrden), parametros), System.Windows.Forms.DialogResult.OK)
            Assert.IsEmpty(textos, String.Join(" | ", textos))
            Dim arbol As System.Windows.Forms.TreeView = Pantallas.Campo(Of System.Windows.Forms.TreeView)(form, "TvSeg")
            Assert.AreEqual(1, arbol.Nodes.Count)
            Assert.AreEqual("Operacion: Barnizado", arbol.Nodes(0).Text)
            Assert.IsTrue(arbol.Nodes(0).Nodes.Cast(Of System.Windows.Forms.TreeNode)().Any(Function(n) n.Text.StartsWith("Pedido: P058-0001")), "the operation's purchase order P058-0001")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub LanzarPedidoEnviaLoQueFaltaAlSubcontratistaEnUnPedidoDeCompra()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = Consulta("ENVIOSUB")
        Try
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NOrden", "OF058-0001")
            Assert.GreaterOrEqual(fila, 0)
            form.Grid.Row = fila
            Assert.AreEqual(12, CDbl(form.Grid.GetValue("QPendiente")))
            Pantallas.Marcar(form, "NOrden", "OF058-0001")

            Dim entrega As Date = Date.Today.AddDays(7)
            Dim textos As List(Of String) = Pantallas.Accion(form, "Lanzar Pedido",
                Function(f As System.Windows.Forms.Form, texto As String)
                    If f.GetType().Name = "frmLanzarPedido" Then
                        Dim previo As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "jngPrevio")
                        For Each dr As DataRow In DirectCast(previo.DataSource, DataTable).Rows
                            dr("FechaEntrega") = entrega
                        Next
                        Pantallas.Campo(Of System.Windows.Forms.Control)(f, "cmbOK").GetType().GetMethod("PerformClick").Invoke(Pantallas.Campo(Of System.Windows.Forms.Control)(f, "cmbOK"), Nothing)
                        Return f.DialogResult
                    End If
                    Return System.Windows.Forms.DialogResult.OK
                End Function)

            Dim lineas As DataTable = New PedidoCompraLinea().Filter(New NumberFilterItem("IDOrdenRuta", IDOrdenRuta))
            Assert.AreEqual(2, lineas.Rows.Count, "the seeded line and the new one: " & String.Join(" | ", textos))
            Dim nueva As DataRow = lineas.Select("IDLineaPedido <> 990585")(0)
            Assert.AreEqual(12, CDbl(nueva("QPedida")))
            Assert.AreEqual(1.5, CDbl(nueva("Precio")), 0.0001, "the supplier's price for the operation")
            Assert.AreEqual(18, CDbl(nueva("Importe")), 0.0001)
            Assert.AreEqual(CInt(enumaclTipoLineaAlbaran.aclSubcontratacion), CInt(nueva("TipoLineaCompra")))
            Assert.AreEqual(IDOrden, CInt(nueva("IDOrden")))
            Assert.AreEqual(entrega, CDate(nueva("FechaEntrega")).Date)
            Dim cab As DataRow = New PedidoCompraCabecera().SelOnPrimaryKey(nueva("IDPedido")).Rows(0)
            Assert.AreEqual("P046PROV", cab("IDProveedor"))
            Assert.AreEqual(20, CDbl(New OrdenRuta().SelOnPrimaryKey(IDOrdenRuta).Rows(0)("QEnviada")), "all of it sent now")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaOperacionSinProveedorNoDaPedidoYQuedaEnElRegistro()
        ' The assembly of OF045-0001 (045's seed) is done in house: it has no subcontractor.
        Dim ops() As DataSubcontratacion = {New DataSubcontratacion(990452, 3, "V001U", 3, "V001U", Date.Today)}
        Dim log As LogProcess = DirectCast(New DataEngine().RunProcess(GetType(PrcCrearPedidoCompraSubcontratacion), New DataPrcCrearPedidoCompraSubcontratacion(ops, String.Empty, True)), LogProcess)
        Assert.AreEqual(0, log.CreatedElements.Length)
        Assert.AreEqual(1, log.Errors.Length)
        StringAssert.Contains("no tiene proveedor", log.Errors(0).MessageError)
        Assert.AreEqual(0, New PedidoCompraLinea().Filter(New NumberFilterItem("IDOrdenRuta", 990452)).Rows.Count)
    End Sub

End Class
