' 134 Concepto: MntoConcepto opened from its menu item (Maestros > Comercial > Conceptos).
<TestFixture()> Public Class ConceptoTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoConceptoMuestraLosConceptosYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MCONCEPTO"), GridMnto)
        Try
            Dim grid As Grid = form.Grid
            Dim ids As List(Of String) = (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells("IDConcepto").Value)).ToList()
            CollectionAssert.Contains(ids, "ALQ")

            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            data.Rows.Add(data.NewRow())
            data.Rows(data.Rows.Count - 1)("IDConcepto") = "TST"
            data.Rows(data.Rows.Count - 1)("DescConcepto") = "Concepto de prueba"
            form.UpdateData()

            Dim saved As DataTable = New Concepto().SelOnPrimaryKey("TST")
            Assert.AreEqual("Concepto de prueba", saved.Rows(0)("DescConcepto"))
        Finally
            Dim c As New Concepto
            c.Delete(c.SelOnPrimaryKey("TST"))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
