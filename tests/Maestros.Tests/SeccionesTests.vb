' 127 Secciones: MntoSeccion opened from its menu item (Maestros > Empresa > Secciones).
<TestFixture()> Public Class SeccionesTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoSeccionMuestraLasSeccionesYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("SECCIONES"), GridMnto)
        Try
            Dim grid As Grid = form.Grid
            Dim ids As List(Of String) = (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells("IDSeccion").Value)).ToList()
            CollectionAssert.Contains(ids, "PRD")

            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            data.Rows.Add(data.NewRow())
            data.Rows(data.Rows.Count - 1)("IDSeccion") = "TST"
            data.Rows(data.Rows.Count - 1)("DescSeccion") = "Sección de prueba"
            form.UpdateData()

            Dim saved As DataTable = New Seccion().SelOnPrimaryKey("TST")
            Assert.AreEqual("Sección de prueba", saved.Rows(0)("DescSeccion"))
        Finally
            Dim s As New Seccion
            s.Delete(s.SelOnPrimaryKey("TST"))
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
