' 214 RecepcionPedidos: the receipt of purchase order lines (RECPEDC, Compras > Recepciones) and the
' suppliers' delivery statistics (ESTENTPED), opened from their menu items in the Shell, over the order
' PC-R214 of db/app/seed/50_214_RecepcionPedidos.sql (a plain line and one of an article by lots) and
' orders each test makes of its own.
<TestFixture()> Public Class RecepcionPedidosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The receipt screen with its pending lines listed.</summary>
    Private Shared Function Recepcion() As Cyrinex.Expertis.Engine.UI.CIMnto
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("RECPEDC"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    ''' <summary>Runs "Generar Albarán" confirming it; the texts of the messages it showed.</summary>
    Private Shared Function GenerarAlbaran(ByVal form As Cyrinex.Expertis.Engine.UI.CIMnto) As List(Of String)
        Return Pantallas.Accion(form, "Generar Albarán", Function(f As System.Windows.Forms.Form, texto As String) If(f.Modal AndAlso texto IsNot Nothing AndAlso texto.Contains("¿Desea continuar"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.OK))
    End Function

    <Test()> Public Sub RecPedCMuestraLasLineasPendientesYRecibeLaMarcadaEnUnAlbaran()
        Dim linea As Integer = NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 6, 0.5)
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = Recepcion()
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDLineaPedido"), "992141")
            Pantallas.Marcar(form, "IDLineaPedido", CStr(linea))
            Dim textos As List(Of String) = GenerarAlbaran(form)

            Dim albaran As DataTable = New AlbaranCompraLinea().Filter(New NumberFilterItem("IDLineaPedido", linea))
            Assert.AreEqual(1, albaran.Rows.Count, String.Join(" | ", textos))
            Assert.AreEqual(6.0, CDbl(albaran.Rows(0)("QServida")))
            Dim ped As DataRow = New PedidoCompraLinea().SelOnPrimaryKey(linea).Rows(0)
            Assert.AreEqual(6.0, CDbl(ped("QServida")))
            Assert.AreEqual(CInt(enumpclEstado.pclservido), CInt(ped("Estado")))
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDLineaPedido"), CStr(linea), "La línea recibida ya no está pendiente")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub EstEntPedMuestraLasEntregasDeLasLineasDeLosPedidos()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("ESTENTPED"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Pantallas.Fila(form.Grid, "IDLineaPedido", "992142")
            Assert.AreEqual("PC-R214", CStr(form.Grid.GetRow(i).Cells("NPedido").Value))
            Assert.AreEqual(5.0, CDbl(form.Grid.GetRow(i).Cells("QPendiente").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnaLineaDeArticuloPorLotesSinLotesNoSeRecibeYSeAvisa()
        Dim linea As Integer = NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 2, 0.5)
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = Recepcion()
        Try
            Pantallas.Marcar(form, "IDLineaPedido", "992142")
            Pantallas.Marcar(form, "IDLineaPedido", CStr(linea))
            Dim textos As List(Of String) = GenerarAlbaran(form)

            Assert.IsTrue(textos.Any(Function(t) t.Contains("sin lotes") AndAlso t.Contains("PC-R214 / R214-LOTE")), String.Join(" | ", textos))
            Assert.AreEqual(0.0, CDbl(Nz(New PedidoCompraLinea().SelOnPrimaryKey(992142).Rows(0)("QServida"), 0)))
            Assert.AreEqual(0, New AlbaranCompraLinea().Filter(New NumberFilterItem("IDLineaPedido", 992142)).Rows.Count)
            Assert.AreEqual(1, New AlbaranCompraLinea().Filter(New NumberFilterItem("IDLineaPedido", linea)).Rows.Count, "La otra línea sí se recibe")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
