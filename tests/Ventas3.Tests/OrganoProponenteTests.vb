' 032 FacturaVenta: MntoOrganoProponente (Ventas > Facturas > Órganos proponentes), the proposing bodies
' of public administrations' invoices; the seeded OP032 (db/app/seed/50_032_FacturaVenta.sql).
<TestFixture()> Public Class OrganoProponenteTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoOrganoProponenteMuestraLosOrganosYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("MORGANOPROPONENTE"), GridMnto)
        Dim o As New Cyrinex.Expertis.Business.Financiero.OrganoProponente
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDOrganoProponente"), "OP032")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim dr As DataRow = data.NewRow()
            dr("IDOrganoProponente") = "OP032B"
            dr("DescOrganoProponente") = "Dirección General de Patrimonio"
            dr("Nombre") = "Lucía"
            dr("Apellido1") = "Ferrer"
            dr("Apellido2") = "Gil"
            dr("DireccionEspana") = "Plaza Mayor 1"
            dr("CPEspana") = "46001"
            dr("CiudadEspana") = "Valencia"
            dr("ProvinciaEspana") = "Valencia"
            data.Rows.Add(dr)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Dirección General de Patrimonio", o.SelOnPrimaryKey("OP032B").Rows(0)("DescOrganoProponente"))
        Finally
            ShellSession.CloseForms()
            o.Delete(o.SelOnPrimaryKey("OP032B"))
        End Try
    End Sub

    <Test()> Public Sub UnOrganoRepetidoNoSeAnade()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("MORGANOPROPONENTE"), GridMnto)
        Try
            Dim grid As Grid = form.Grid
            Dim fila As Integer = Pantallas.Fila(grid, "IDOrganoProponente", "OP032")
            grid.Row = fila
            Dim e As New System.ComponentModel.CancelEventArgs
            Dim textos As List(Of String) = Pantallas.Responder(Sub() form.GetType().GetMethod("Grid_AddingRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, New Object() {grid, e}), DialogResult.OK)
            Assert.IsTrue(e.Cancel)
            Assert.AreEqual(1, textos.Count)
            StringAssert.Contains("ya existe", textos(0))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
