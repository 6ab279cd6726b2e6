' 207 FormaEnvio: MntoFormaEnvio opened from its menu item (Maestros > Comercial > Formas de envío).
<TestFixture()> Public Class FormaEnvioTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoFormaEnvioMuestraLasFormasYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MFE"), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "IDFormaEnvio"), "AGE")

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Rows.Add(data.NewRow())
            data.Rows(data.Rows.Count - 1)("IDFormaEnvio") = "TST"
            data.Rows(data.Rows.Count - 1)("DescFormaEnvio") = "Forma de envío de prueba"
            form.UpdateData()

            Dim saved As DataTable = New FormaEnvio().SelOnPrimaryKey("TST")
            Assert.AreEqual("Forma de envío de prueba", saved.Rows(0)("DescFormaEnvio"))
        Finally
            Dim f As New FormaEnvio
            f.Delete(f.SelOnPrimaryKey("TST"))
            Pantallas.Cerrar()
        End Try
    End Sub

    ' Selecting a shipping method shows its transport details; a detail line added there is saved
    ' with the method's code and a new autonumeric key.
    <Test()> Public Sub LosDetallesSiguenALaFormaSeleccionadaYUnaLineaNuevaRecibeSuClave()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MFE"), GridMnto)
        Dim detalles As Grid = DirectCast(form.Controls.Find("GridDetalles", True)(0), Grid)
        Try
            form.Grid.Row = Pantallas.Campo(form.Grid, "IDFormaEnvio").IndexOf("PRO")
            Application.DoEvents()
            Assert.AreEqual(New String() {"Conductor de la casa"}, Pantallas.Campo(detalles, "Conductor").ToArray())

            form.Grid.Row = Pantallas.Campo(form.Grid, "IDFormaEnvio").IndexOf("AGE")
            Application.DoEvents()
            Assert.AreEqual(0, detalles.RowCount)

            Dim lineas As DataTable = DirectCast(detalles.DataSource, DataTable)
            Dim linea As DataRow = lineas.NewRow()
            linea("IDFormaEnvio") = "AGE"
            linea("Conductor") = "Conductor de prueba"
            lineas.Rows.Add(linea)
            form.UpdateData()

            Dim f As New Filter
            f.Add(New StringFilterItem("IDFormaEnvio", "AGE"))
            Dim guardadas As DataTable = New FormaEnvioDetalle().Filter(f)
            Assert.AreEqual(1, guardadas.Rows.Count)
            Assert.AreEqual("Conductor de prueba", guardadas.Rows(0)("Conductor"))
            Assert.Greater(CInt(guardadas.Rows(0)("IDFormaEnvioDetalle")), 0)
        Finally
            Dim f As New Filter
            f.Add(New StringFilterItem("IDFormaEnvio", "AGE"))
            Dim d As New FormaEnvioDetalle
            d.Delete(d.Filter(f))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
