' 198 Categoria: MntoCategoria opened from its menu item (Maestros > Recursos humanos > Categorías),
' over the seeded category AUX with prices of the hour types HN and HE.
<TestFixture()> Public Class CategoriaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoCategoriaMuestraLaCategoriaConSusPreciosYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MCATEGORIA"), SimpleMnto)
        Dim categoria As New Cyrinex.Expertis.Business.General.Categoria
        Dim desde As New Date(2024, 1, 1)
        Try
            form.NavigateToPrimaryKey(New Object() {"AUX"})
            Application.DoEvents()
            Assert.AreEqual("Auxiliar", Pantallas.Control(Of System.Windows.Forms.Control)(form, "txtDescCategoria").Text)
            Dim precios As Grid = Pantallas.Control(Of Grid)(form, "gridHoraCategoria")
            CollectionAssert.AreEquivalent(New String() {"HN", "HE"}, Pantallas.Campo(precios, "IDHora"))
            CollectionAssert.Contains(Pantallas.Campo(precios, "DescHora"), "Hora extra")

            form.CurrentRow("Texto") = "Auxiliar de taller"
            Dim data As DataTable = DirectCast(precios.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDCategoria") = "AUX"
            fila("IDHora") = "HN"
            fila("FechaDesde") = desde
            fila("PrecioHoraA") = 20
            fila("PrecioVentaA") = 33
            data.Rows.Add(fila)
            form.UpdateData()

            Assert.AreEqual("Auxiliar de taller", categoria.SelOnPrimaryKey("AUX").Rows(0)("Texto"))
            Dim saved As DataTable = New Cyrinex.Expertis.Business.General.HoraCategoria().SelOnPrimaryKey("AUX", "HN", desde)
            Assert.AreEqual(20, CDbl(saved.Rows(0)("PrecioHoraA")))
        Finally
            Dim hc As New Cyrinex.Expertis.Business.General.HoraCategoria
            Dim dt As DataTable = hc.SelOnPrimaryKey("AUX", "HN", desde)
            If dt.Rows.Count > 0 Then hc.Delete(dt)
            Dim c As DataTable = categoria.SelOnPrimaryKey("AUX")
            c.Rows(0)("Texto") = "Aux."
            categoria.Update(c)
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
