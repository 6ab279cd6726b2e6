' 156 Expediciones: the shipments (Stocks > Expediciones), which make sales delivery notes of the order
' lines ticked; the exchanges' list; the consumptions of deposit stock; and the grouping of the lines
' into notes (PrcAlbaranarPedidosVenta).
<TestFixture()> Public Class ExpedicionesTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The notes made from the seeded orders are dropped and their lines go back to pending.</summary>
    <TearDown()> Public Sub Deshacer()
        Ayudas.Cerrar()
        Dim lineas As New AlbaranVentaLinea
        Dim dtLin As DataTable = lineas.Filter(New InListFilterItem("IDLineaPedido", New Object() {991561, 991562, 991563, 991564}, FilterType.Numeric))
        Dim albaranes As New List(Of Object)
        For Each dr As DataRow In dtLin.Rows
            If Not albaranes.Contains(dr("IDAlbaran")) Then albaranes.Add(dr("IDAlbaran"))
        Next
        If albaranes.Count > 0 Then
            lineas.Delete(lineas.Filter(New InListFilterItem("IDAlbaran", albaranes.ToArray(), FilterType.Numeric)))
            Dim cab As New AlbaranVentaCabecera
            cab.Delete(cab.Filter(New InListFilterItem("IDAlbaran", albaranes.ToArray(), FilterType.Numeric)))
        End If
        Dim plv As New PedidoVentaLinea
        For Each id As Integer In New Integer() {991561, 991562, 991563, 991564}
            Dim dt As DataTable = plv.SelOnPrimaryKey(id)
            dt.Rows(0)("QServida") = 0 : dt.Rows(0)("Estado") = CInt(enumpvlEstado.pvlPedido)
            plv.Update(dt)
        Next
        Dim pvc As New PedidoVentaCabecera
        Dim dtPed As DataTable = pvc.SelOnPrimaryKey(991562)
        dtPed.Rows(0)("AgrupAlbaran") = CInt(enummcAgrupAlbaran.mcCliente)
        pvc.Update(dtPed)
    End Sub

    Private Function Expediciones(ByVal [alias] As String) As CIMnto
        Dim form As CIMnto = DirectCast(Ayudas.Abrir([alias]), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "AdvIDCliente").Text = "E156CLI"
        Ayudas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    Private Function LineasAlbaran(ByVal IDLineaPedido As Integer) As DataTable
        Return New AlbaranVentaLinea().Filter(New NumberFilterItem("IDLineaPedido", IDLineaPedido))
    End Function

    <Test()> Public Sub ExpedicionesAlbaranaLaCantidadMarcada()
        Dim form As CIMnto = Expediciones("EXPEDICIONES")
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDLineaPedido", "991561")
        Ayudas.Marcar(form, "IDLineaPedido", "991561")
        ' Ticking proposes what is pending; the user ships part of it.
        Assert.AreEqual(10.0, CDbl(form.Grid.GetRow(i).Cells("CantidadMarca1").Value))
        Ayudas.Escribir(form.Grid, i, "CantidadMarca1", "6")
        Dim comando As Janus.Windows.UI.CommandBars.UICommand = form.ExecuteActions.Commands("E156V")
        Dim textos As List(Of String) = Ayudas.Responder(Sub() comando.PerformClick(), Function(texto As String) If(texto IsNot Nothing AndAlso texto.StartsWith("Se va a proceder"), DialogResult.Yes, DialogResult.OK))
        Assert.IsTrue(textos.Any(Function(t) t.StartsWith("Se va a proceder")), String.Join(" | ", textos))

        Dim dtLin As DataTable = LineasAlbaran(991561)
        Assert.AreEqual(1, dtLin.Rows.Count, String.Join(" | ", textos))
        Assert.AreEqual(6.0, CDbl(dtLin.Rows(0)("QServida")))
        Dim cab As DataRow = New AlbaranVentaCabecera().SelOnPrimaryKey(dtLin.Rows(0)("IDAlbaran")).Rows(0)
        Assert.AreEqual("E156V", CStr(cab("IDTipoAlbaran")))
        Assert.AreEqual("E156CLI", CStr(cab("IDCliente")))
        Assert.AreEqual(12.0, CDbl(cab("ImpLineas")))
        Dim linea As DataRow = New PedidoVentaLinea().SelOnPrimaryKey(991561).Rows(0)
        Assert.AreEqual(6.0, CDbl(linea("QServida")))
        Assert.AreEqual(CInt(enumpvlEstado.pvlParcServido), CInt(linea("Estado")))
        ' The list is read again, with no line ticked.
        Assert.AreEqual(0, form.Grid.CheckedRecordsCount)
    End Sub

    ' A line's delivery address (its IDDireccionEnvio cell) opens the address's dialog: its data, not the
    ' customer's default, and its warehouse, the customer's deposit.
    <Test()> Public Sub LaDireccionDeEnvioMuestraSuAlmacenDeDeposito()
        Dim form As CIMnto = Expediciones("EXPEDICIONES")
        form.Grid.Row = Ayudas.Fila(form.Grid, "IDLineaPedido", "991564")
        Dim datos As New List(Of String)
        Pantallas.Responder(Sub() form.GetType().GetMethod("AbrirFormDireccionEnvio", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing),
                            Function(f As Form, texto As String)
                                For Each nombre As String In {"fwiDireccion", "fwiIDAlmacen", "lblInfo", "lblInfoAlmacen"}
                                    datos.Add(Pantallas.Control(Of System.Windows.Forms.Control)(f, nombre).Text)
                                Next
                                Return DialogResult.Cancel
                            End Function)
        CollectionAssert.AreEqual({"Polígono 3", "E156DEP", "La dirección de envío actual no es la predeterminada.", "El almacén es de depósito."}, datos)
    End Sub

    ' An order with no delivery address (IDDireccionEnvio null) gets the address picked in the dialog.
    <Test()> Public Sub UnaDireccionDeEnvioSeAsignaAlPedidoQueNoLaTiene()
        Dim pvc As New PedidoVentaCabecera
        Dim dtPed As DataTable = pvc.SelOnPrimaryKey(991561)
        dtPed.Rows(0)("IDDireccionEnvio") = DBNull.Value
        pvc.Update(dtPed)
        Try
            Dim form As CIMnto = Expediciones("EXPEDICIONES")
            form.Grid.Row = Ayudas.Fila(form.Grid, "IDLineaPedido", "991561")
            Dim textos As List(Of String) = Pantallas.Responder(Sub() form.GetType().GetMethod("AbrirFormDireccionEnvio", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing),
                                Function(f As Form, texto As String)
                                    ' The address the search offers for the customer, then OK.
                                    CType(f, Object).mlngIDDireccion = 991562
                                    Pantallas.Control(Of System.Windows.Forms.Button)(f, "cmdOK").PerformClick()
                                    Return DialogResult.OK
                                End Function)
            Assert.AreEqual(991562, CInt(pvc.SelOnPrimaryKey(991561).Rows(0)("IDDireccionEnvio")), String.Join(" | ", textos))
        Finally
            dtPed = pvc.SelOnPrimaryKey(991561)
            dtPed.Rows(0)("IDDireccionEnvio") = 991561
            pvc.Update(dtPed)
        End Try
    End Sub

    <Test()> Public Sub ExpedicionesSinLineasMarcadasNoCreaAlbaran()
        Dim form As CIMnto = Expediciones("EXPEDICIONES")
        Dim comando As Janus.Windows.UI.CommandBars.UICommand = form.ExecuteActions.Commands("E156V")
        Dim textos As List(Of String) = Ayudas.Responder(Sub() comando.PerformClick(), DialogResult.OK)
        Assert.AreEqual(New String() {"No hay líneas para actualizar."}, textos.ToArray())
        Assert.AreEqual(0, LineasAlbaran(991561).Rows.Count)
    End Sub

    <Test()> Public Sub IntercambiosFiltraLosPedidosDeIntercambio()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("INTERCAMBIOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "AdvIDCliente").Text = "E156CLI"
        Ayudas.Valor(form, "cbxIntercambio", 1)
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"991563"}, Ayudas.Columna(form.Grid, "IDLineaPedido").ToArray())
    End Sub

    <Test()> Public Sub ConsumosMuestraLasLineasDelDeposito()
        ' Only the order shipped to the customer's deposit address is listed, with the stock of the
        ' deposit warehouse.
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CONSUMOSDEP"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "FwiIdCliente").Text = "E156CLI"
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"991564"}, Ayudas.Columna(form.Grid, "IDLineaPedido").ToArray())
        Assert.AreEqual("E156DEP", CStr(form.Grid.GetRow(0).Cells("IDAlmacenEnvio").Value))
        Assert.AreEqual(30.0, CDbl(form.Grid.GetRow(0).Cells("StockFisico").Value))
    End Sub

    <Test()> Public Sub UnConsumoDeDepositoSeAlbaranaConElTipoDeConsumo()
        ' The deposit line ticked with 4 on Consumos: its action makes a note of the consumption type (TALBCONSUM).
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CONSUMOSDEP"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "FwiIdCliente").Text = "E156CLI"
        Ayudas.SinMensajes(Sub() form.Execute())
        Ayudas.Marcar(form, "IDLineaPedido", "991564", 4)
        Dim textos As List(Of String) = Ayudas.Accion(form, "Generar Albarán de Consumo", Function(t As String) DialogResult.Yes)
        Assert.IsFalse(textos.Contains("Existen actualizaciones pendientes."), String.Join(" | ", textos))
        Dim dtLin As DataTable = LineasAlbaran(991564)
        Assert.AreEqual(4.0, CDbl(dtLin.Rows(0)("QServida")))
        Assert.AreEqual("E156C", CStr(New AlbaranVentaCabecera().SelOnPrimaryKey(dtLin.Rows(0)("IDAlbaran")).Rows(0)("IDTipoAlbaran")))
        Assert.AreEqual(CInt(enumpvlEstado.pvlServido), CInt(New PedidoVentaLinea().SelOnPrimaryKey(991564).Rows(0)("Estado")))
    End Sub

    Private Function Info(ByVal IDPedido As Integer, ByVal IDLinea As Integer, ByVal cantidad As Double) As CrearAlbaranVentaInfo
        Dim i As New CrearAlbaranVentaInfo
        i.IDPedido = IDPedido : i.IDLinea = IDLinea : i.IDCliente = "E156CLI" : i.Cantidad = cantidad
        Return i
    End Function

    <Test()> Public Sub LosPedidosDeUnClienteVanAUnAlbaranSalvoLosQueAgrupanPorPedido()
        Dim datos As New DataPrcAlbaranar(New CrearAlbaranVentaInfo() {Info(991561, 991561, 2), Info(991562, 991563, 1)}, String.Empty, Today, "E156V", enumTipoExpedicion.PedidoVenta)
        Dim log As AlbaranLogProcess = New DataEngine().RunProcess(GetType(PrcAlbaranarPedidosVenta), datos)
        Assert.AreEqual(1, log.CreateData.CreatedElements.Length)
        Assert.AreEqual(LineasAlbaran(991561).Rows(0)("IDAlbaran"), LineasAlbaran(991563).Rows(0)("IDAlbaran"))

        ' The exchange's order groups its notes by order: its line goes to a note of its own.
        Dim pvc As New PedidoVentaCabecera
        Dim dtPed As DataTable = pvc.SelOnPrimaryKey(991562)
        dtPed.Rows(0)("AgrupAlbaran") = CInt(enummcAgrupAlbaran.mcPedido)
        pvc.Update(dtPed)
        datos = New DataPrcAlbaranar(New CrearAlbaranVentaInfo() {Info(991561, 991562, 1), Info(991562, 991563, 1)}, String.Empty, Today, "E156V", enumTipoExpedicion.PedidoVenta)
        log = New DataEngine().RunProcess(GetType(PrcAlbaranarPedidosVenta), datos)
        Assert.AreEqual(2, log.CreateData.CreatedElements.Length)
        Dim cab As DataRow = New AlbaranVentaCabecera().SelOnPrimaryKey(LineasAlbaran(991563).Rows.Cast(Of DataRow)().Last()("IDAlbaran")).Rows(0)
        Assert.AreEqual(991562, CInt(cab("IDPedido")))
    End Sub

    <Test()> Public Sub LasLineasSeAnadenAUnAlbaranExistenteDeSuAgrupacion()
        Dim datos As New DataPrcAlbaranar(New CrearAlbaranVentaInfo() {Info(991561, 991561, 2)}, String.Empty, Today, "E156V", enumTipoExpedicion.PedidoVenta)
        Dim log As AlbaranLogProcess = New DataEngine().RunProcess(GetType(PrcAlbaranarPedidosVenta), datos)
        Dim IDAlbaran As Integer = CInt(log.CreateData.CreatedElements(0).IDElement)
        ' The search offers the note made for the same customer and header values.
        Dim filtro As Filter = ExpertisApp.ExecuteTask(Of CrearAlbaranVentaInfo(), Filter)(AddressOf AlbaranPedidoEnAlbaranExistente.AgruparPedidos, New CrearAlbaranVentaInfo() {Info(991561, 991562, 3)})
        Dim ofrecidos As DataTable = New DataEngine().Filter("vAsignarPedidoAlbaranVenta", filtro)
        Assert.IsTrue(ofrecidos.Rows.Cast(Of DataRow)().Any(Function(r) CInt(r("IDAlbaran")) = IDAlbaran))

        log = New DataEngine().RunProcess(GetType(PrcAlbaranPedidoEnAlbaranExistente), New DataPedidoAlbaranar(IDAlbaran, New CrearAlbaranVentaInfo() {Info(991561, 991562, 3)}))
        Assert.AreEqual(2, New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", IDAlbaran)).Rows.Count)
        Assert.AreEqual(10.0, CDbl(New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran).Rows(0)("ImpLineas")))
    End Sub

End Class
