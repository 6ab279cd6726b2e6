' 102 Representante: the representatives (MntoRepresentante) opened from their menu item (Maestros >
' Comercial): a representative with its customers, zones, commissions and invoices; the quantity
' tiers that follow the commission chosen; a customer commission for any article.
<TestFixture()> Public Class RepresentanteTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Dialogos.Vigilar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Dialogos.DejarDeVigilar()
        ShellSession.Close()
    End Sub

    Private Shared Function Abrir(ByVal id As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MREPRESENTANTE"), SimpleMnto)
        form.GotoRecord(id, New StringFilterItem("IDRepresentante", id))
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Valores(ByVal grid As Grid, ByVal campo As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(campo).Value)).ToList()
    End Function

    ' The representative with its customers, zones, commissions and invoices; a new one is saved
    ' through the form.
    <Test()> Public Sub MntoRepresentanteMuestraUnRepresentanteYGuardaUnoNuevo()
        Dim form As SimpleMnto = Abrir("R102-1")
        Try
            Assert.AreEqual("Luis Ortega", form.CurrentRow("DescRepresentante"))
            Assert.AreEqual("Zona norte", form.CurrentRow("DescZona"))
            CollectionAssert.AreEqual({"C102CLI"}, Valores(Dialogos.Control(Of Grid)(form, "jngClientes"), "IDCliente"))
            CollectionAssert.AreEqual({"Z102N"}, Valores(Dialogos.Control(Of Grid)(form, "jngZonas"), "IDZona"))
            CollectionAssert.AreEqual({"T102"}, Valores(Dialogos.Control(Of Grid)(form, "jngTiposFamilias"), "IDTipo"))
            CollectionAssert.AreEqual({"FV102-1"}, Valores(Dialogos.Control(Of Grid)(form, "jngFacturas"), "NFactura"))

            form.NewRow.PerformClick()
            Application.DoEvents()
            form.CurrentRow("IDRepresentante") = "R102-9"
            form.CurrentRow("DescRepresentante") = "Representante de prueba"
            form.CurrentRow("IDZona") = "Z102N"
            form.UpdateData()

            Dim saved As DataTable = New Representante().SelOnPrimaryKey("R102-9")
            Assert.AreEqual("Representante de prueba", saved.Rows(0)("DescRepresentante"))
        Finally
            Dim r As New Representante
            Dim dt As DataTable = r.SelOnPrimaryKey("R102-9")
            If dt.Rows.Count > 0 Then r.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The quantity tiers shown are those of the commission chosen; a commission not yet saved has
    ' none and takes none.
    <Test()> Public Sub LosTramosSiguenALaComisionElegida()
        Dim form As SimpleMnto = Abrir("R102-1")
        Try
            Dim comisiones As Grid = Dialogos.Control(Of Grid)(form, "jngTiposFamilias")
            Dim tramos As Grid = Dialogos.Control(Of Grid)(form, "Grid2")
            comisiones.Row = 0
            Application.DoEvents()
            CollectionAssert.AreEqual({"100"}, Valores(tramos, "QDesde"))
            Assert.AreEqual(1020001, CInt(tramos.Columns("IdComisionRepresentante").DefaultValue))
            Assert.AreEqual(Janus.Windows.GridEX.InheritableBoolean.True, tramos.AllowAddNew)

            comisiones.MoveToNewRecord()
            Application.DoEvents()
            Assert.IsNull(tramos.DataSource)
            Assert.AreEqual(Janus.Windows.GridEX.InheritableBoolean.False, tramos.AllowAddNew)
            comisiones.CancelCurrentEdit()
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A customer's commission given from the representative for any article is kept as the one for
    ' any article (no article).
    <Test()> Public Sub UnaComisionDeClienteSinArticuloEsParaCualquierArticulo()
        Dim c As New ClienteRepresentante
        Dim dt As DataTable = c.AddNewForm()
        dt.Rows(0)("IDCliente") = "C102CLI"
        dt.Rows(0)("IDRepresentante") = "R102-2"
        dt.Rows(0)("Porcentaje") = 7
        c.Update(dt)
        Try
            Dim saved As DataTable = c.Filter(New StringFilterItem("IDRepresentante", "R102-2"))
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.AreEqual(String.Empty, saved.Rows(0)("IDArticulo"))
        Finally
            Dim dtb As DataTable = c.Filter(New StringFilterItem("IDRepresentante", "R102-2"))
            If dtb.Rows.Count > 0 Then c.Delete(dtb)
        End Try
    End Sub

End Class
