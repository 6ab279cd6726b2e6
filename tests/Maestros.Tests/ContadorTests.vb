' 126 Contador: MntoContador (Maestros > Generales > Contadores, alias MCONT) and the query
' CIContadorEntidad (Contadores por entidad), over the seeded counters PV (default of the sales
' orders), PV2 and PV3, the last one of no entity (db/app/seed/50_126_Contador.sql).
<TestFixture()> Public Class ContadorTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function EsPredeterminado(ByVal entidad As String, ByVal idContador As String) As Boolean
        Return CBool(New EntidadContador().SelOnPrimaryKey(entidad, idContador).Rows(0)("Predeterminado"))
    End Function

    <Test()> Public Sub MntoContadorMuestraElContadorConSusEntidadesYGuardaSusDatos()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONT"), SimpleMnto)
        Dim contador As New Cyrinex.Expertis.Business.General.Contador
        Try
            form.NavigateToPrimaryKey(New Object() {"PV"})
            Application.DoEvents()
            Assert.AreEqual("Pedidos de venta", Pantallas.Control(Of System.Windows.Forms.Control)(form, "fwiDescContador").Text)
            Assert.AreEqual(New String() {"PedidoVentaCabecera"}, Pantallas.Campo(Pantallas.Control(Of Grid)(form, "jngEntidades"), "Entidad").ToArray())

            form.CurrentRow("DescContador") = "Pedidos de venta (tienda)"
            form.CurrentRow("ContadorFin") = 500000
            form.UpdateData()

            Dim saved As DataRow = contador.SelOnPrimaryKey("PV").Rows(0)
            Assert.AreEqual("Pedidos de venta (tienda)", saved("DescContador"))
            Assert.AreEqual(500000, saved("ContadorFin"))
        Finally
            Dim c As DataTable = contador.SelOnPrimaryKey("PV")
            c.Rows(0)("DescContador") = "Pedidos de venta"
            c.Rows(0)("ContadorFin") = 999999
            contador.Update(c)
            Pantallas.Cerrar()
        End Try
    End Sub

    ' Saving a counter that stops being its entity's default asks first: No keeps it the default,
    ' Yes saves it.
    <Test()> Public Sub QuitarElPredeterminadoPideConfirmacionAntesDeGuardar()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCONT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"PV"})
            Application.DoEvents()
            Dim entidades As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "jngEntidades").DataSource, DataTable)
            entidades.Rows(0)("Predeterminado") = False

            Dim mensajes As List(Of String) = Pantallas.Responder(Sub() form.Ok.PerformClick(), DialogResult.No)
            Assert.AreEqual(1, mensajes.Count)
            StringAssert.Contains("PedidoVentaCabecera", mensajes(0))
            Assert.IsTrue(EsPredeterminado("PedidoVentaCabecera", "PV"))

            mensajes = Pantallas.Responder(Sub() form.Ok.PerformClick(), DialogResult.Yes)
            Assert.AreEqual(1, mensajes.Count)
            Assert.IsFalse(EsPredeterminado("PedidoVentaCabecera", "PV"))
        Finally
            Dim ec As New EntidadContador
            Dim dt As DataTable = ec.SelOnPrimaryKey("PedidoVentaCabecera", "PV")
            dt.Rows(0)("Predeterminado") = True
            ec.Update(dt)
            form.CancelData()
            Pantallas.Cerrar()
        End Try
    End Sub

    ' The query lists the counters of the entity chosen; a counter added there is saved for it.
    <Test()> Public Sub CIContadorEntidadMuestraLosContadoresDeLaEntidadYGuardaUnoNuevo()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CICONTENT"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboEntidad").Value = "PedidoVentaCabecera"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.AreEquivalent(New String() {"PV", "PV2"}, Pantallas.Campo(form.Grid, "IDContador"))

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("Entidad") = "PedidoVentaCabecera"
            fila("IDContador") = "PV3"
            fila("Predeterminado") = False
            data.Rows.Add(fila)
            form.UpdateData()

            Assert.AreEqual(1, New EntidadContador().SelOnPrimaryKey("PedidoVentaCabecera", "PV3").Rows.Count)
        Finally
            Dim ec As New EntidadContador
            ec.Delete(ec.SelOnPrimaryKey("PedidoVentaCabecera", "PV3"))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
