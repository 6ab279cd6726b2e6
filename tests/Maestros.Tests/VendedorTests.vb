' 153 Vendedor: MntoVendedor opened from its menu item (Maestros > Comercial > Vendedores).
<TestFixture()> Public Class VendedorTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoVendedorMuestraLosVendedoresYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MVENDEDOR"), GridMnto)
        Try
            Dim grid As Grid = form.Grid
            Dim ids As List(Of String) = (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells("IDVendedor").Value)).ToList()
            CollectionAssert.Contains(ids, "V01")

            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            data.Rows.Add(data.NewRow())
            data.Rows(data.Rows.Count - 1)("IDVendedor") = "TST"
            data.Rows(data.Rows.Count - 1)("DescVendedor") = "Vendedor de prueba"
            form.UpdateData()

            Dim saved As DataTable = New Vendedor().SelOnPrimaryKey("TST")
            Assert.AreEqual("Vendedor de prueba", saved.Rows(0)("DescVendedor"))
        Finally
            Dim c As New Vendedor
            c.Delete(c.SelOnPrimaryKey("TST"))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
