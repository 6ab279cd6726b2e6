' 123 ConsultaPV and 141 ConsultaPC: the sales and purchase order lines queries, opened from their
' menu items (Ventas > Consultas > CPV, Compras > Consultas > CPC).
<TestFixture()> Public Class ConsultasPedidosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub ConsultaPVMuestraLasLineasPendientesYDejaFueraLasAtendidas()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CPV"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim lineas As List(Of String) = Pantallas.Columna(form.Grid, "IDLineaPedido")
            CollectionAssert.Contains(lineas, "991231", "the pending line of the seeded order")
            CollectionAssert.DoesNotContain(lineas, "991232", "a line attended is left out by default")
            Dim i As Integer = lineas.IndexOf("991231")
            Assert.AreEqual("PV-C123", CStr(form.Grid.GetRow(i).Cells("NPedido").Value))
            Assert.AreEqual(12, CDbl(form.Grid.GetRow(i).Cells("QPendiente").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' Opened for an item (as the item's screen opens it), the query it runs at once keeps the default
    ' filters: the attended line stays out.
    <Test()> Public Sub ConsultaPVAbiertaParaUnArticuloDejaFueraLasAtendidas()
        Dim params As New Hashtable
        params("IDArticulo") = "CPV123-ART"
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = Nothing
        Pantallas.SinMensajes(Sub() form = DirectCast(Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("CPV", Nothing, params), Cyrinex.Expertis.Engine.UI.CIMnto))
        Try
            Dim lineas As List(Of String) = Pantallas.Columna(form.Grid, "IDLineaPedido")
            CollectionAssert.Contains(lineas, "991231")
            CollectionAssert.DoesNotContain(lineas, "991232", "a line attended is left out by default")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ConsultaPCMuestraLaLineaPendienteDelPedidoDeCompra()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CPC"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim lineas As List(Of String) = Pantallas.Columna(form.Grid, "IDLineaPedido")
            CollectionAssert.Contains(lineas, "991411")
            Dim i As Integer = lineas.IndexOf("991411")
            Assert.AreEqual("CPC141PRV", CStr(form.Grid.GetRow(i).Cells("IDProveedor").Value))
            Assert.AreEqual(15, CDbl(form.Grid.GetRow(i).Cells("QPendiente").Value))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
