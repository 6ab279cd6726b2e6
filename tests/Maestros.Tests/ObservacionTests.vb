' 118 Observacion: MntoObservacion opened from its menu item (Maestros > Generales > Observaciones).
<TestFixture()> Public Class ObservacionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ' The entity column offers the program's entities; an observation saved for one of them.
    <Test()> Public Sub MntoObservacionMuestraLasObservacionesYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MOBSERVACION"), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "IDObservacion"), "ENTMAN")
            Dim entidades As List(Of String) = (From i As Janus.Windows.GridEX.GridEXValueListItem In form.Grid.Columns("Entidad").ValueList Select CStr(i.Value)).ToList()
            CollectionAssert.IsSupersetOf(entidades, New String() {"Cliente", "Observacion"})

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Rows.Add(data.NewRow())
            data.Rows(data.Rows.Count - 1)("IDObservacion") = "TST"
            data.Rows(data.Rows.Count - 1)("DescObservacion") = "Observación de prueba"
            data.Rows(data.Rows.Count - 1)("Entidad") = "Cliente"
            form.UpdateData()

            Dim saved As DataTable = New Observacion().SelOnPrimaryKey("TST")
            Assert.AreEqual("Observación de prueba", saved.Rows(0)("DescObservacion"))
            Assert.AreEqual("Cliente", saved.Rows(0)("Entidad"))
        Finally
            Dim o As New Observacion
            o.Delete(o.SelOnPrimaryKey("TST"))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
