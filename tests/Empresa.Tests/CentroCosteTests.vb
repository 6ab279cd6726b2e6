' 109 CentroCoste: MntoCentroCoste opened from its menu item (Empresa > Organización > Centros de
' coste) over the seeded centres, with three analytic levels (parameter NIVANALIT,
' db/app/seed/50_109_CentroCoste.sql).
<TestFixture()> Public Class CentroCosteTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoCentroCosteMuestraLosCentrosYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("CENTROCOSTE"), GridMnto)
        Dim centros As New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica
        Try
            Dim grid As Grid = form.Grid
            Dim ids As List(Of String) = (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells("IDCentroCoste").Value)).ToList()
            CollectionAssert.Contains(ids, "ADMMADGEN")

            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDCentroCoste") = "PRDMADGEN"
            fila("DescCentroCoste") = "Producción Madrid"
            fila("IDAnalitica1") = "PRD"
            fila("IDAnalitica2") = "MAD"
            fila("IDAnalitica3") = "GEN"
            data.Rows.Add(fila)
            form.UpdateData()

            Dim saved As DataTable = centros.SelOnPrimaryKey("PRDMADGEN")
            Assert.AreEqual("Producción Madrid", saved.Rows(0)("DescCentroCoste"))
        Finally
            Dim dt As DataTable = centros.SelOnPrimaryKey("PRDMADGEN")
            If dt.Rows.Count > 0 Then centros.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' With three levels the code column is 80 wide per level and the segments of levels 4 and 5
    ' are hidden, not editable and without search button.
    <Test()> Public Sub LosNivelesDeAnaliticaDeLosParametrosFijanLosSegmentosDelCodigo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("CENTROCOSTE"), GridMnto)
        Try
            Assert.AreEqual(240, form.Grid.RootTable.Columns("IDCentroCoste").Width)
            Dim segmentos As Grid = DirectCast(form.Controls.Find("SubGrid", True)(0), Grid)
            For Each nivel As String In {"IDAnalitica1", "IDAnalitica2", "IDAnalitica3"}
                Assert.IsTrue(segmentos.RootTable.Columns(nivel).Visible, nivel)
            Next
            For Each nivel As String In {"IDAnalitica4", "IDAnalitica5"}
                Assert.IsFalse(segmentos.RootTable.Columns(nivel).Visible, nivel)
                Assert.AreEqual(EditType.NoEdit, segmentos.RootTable.Columns(nivel).EditType, nivel)
                Assert.AreEqual(ButtonStyle.None, segmentos.RootTable.Columns(nivel).ButtonStyle, nivel)
            Next
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
