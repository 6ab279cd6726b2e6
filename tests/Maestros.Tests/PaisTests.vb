' 114 Pais: MntoPoblacionProvincia opened from its menu item (Maestros > Generales > Países,
' provincias y poblaciones).
<TestFixture()> Public Class PaisTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ' It opens on the default country (parameter PAIS) with its provinces, and the towns of the
    ' province selected; a province added to the grid is saved below the country shown.
    <Test()> Public Sub AbreEnElPaisPredeterminadoConSusProvinciasYGuardaUnaNueva()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MPAIS"), SimpleMnto)
        Dim provincias As Grid = Pantallas.Control(Of Grid)(form, "GridProvincias")
        Dim poblaciones As Grid = Pantallas.Control(Of Grid)(form, "GridPoblaciones")
        Try
            Assert.AreEqual("ES", Pantallas.Control(Of System.Windows.Forms.Control)(form, "txtIDPais").Text)
            CollectionAssert.AreEquivalent(New String() {"28", "48"}, Pantallas.Campo(provincias, "IDProvincia"))

            provincias.Row = Pantallas.Campo(provincias, "IDProvincia").IndexOf("48")
            Application.DoEvents()
            Assert.AreEqual(New String() {"Bilbao"}, Pantallas.Campo(poblaciones, "DescPoblacion").ToArray())

            Dim data As DataTable = DirectCast(provincias.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDPais") = "ES"
            fila("IDProvincia") = "99"
            fila("DescProvincia") = "Provincia de prueba"
            data.Rows.Add(fila)
            form.UpdateData()

            Dim saved As DataTable = New Cyrinex.Expertis.Business.General.Provincia().SelOnPrimaryKey("ES", "99")
            Assert.AreEqual("Provincia de prueba", saved.Rows(0)("DescProvincia"))
        Finally
            Dim p As New Cyrinex.Expertis.Business.General.Provincia
            p.Delete(p.SelOnPrimaryKey("ES", "99"))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
