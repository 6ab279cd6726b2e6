' 177 ConversionGenerica: MntoConversionGenerica opened from its menu item (Maestros > Artículos >
' Conversiones genéricas), over the seeded factor KG -> G (1000).
<TestFixture()> Public Class ConversionGenericaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ' Both unit columns offer the units; a factor between two of them is saved.
    <Test()> Public Sub MntoConversionGenericaMuestraLosFactoresYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MCONVGEN"), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "IDUdMedidaA"), "KG")
            For Each columna As String In New String() {"IDUdMedidaA", "IDUdMedidaB"}
                Dim unidades As DataTable = DirectCast(DirectCast(form.Grid.Columns(columna).DropDown, Janus.Windows.GridEX.GridEX).DataSource, DataTable)
                CollectionAssert.IsSupersetOf((From r As DataRow In unidades.Rows Select CStr(r("IDUdMedida"))).ToList(), New String() {"KG", "G", "T"})
            Next

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDUdMedidaA") = "T"
            fila("IDUdMedidaB") = "KG"
            fila("Factor") = 1000
            data.Rows.Add(fila)
            form.UpdateData()

            Assert.AreEqual(1000, CDbl(New UnidadAB().SelOnPrimaryKey("T", "KG").Rows(0)("Factor")))
        Finally
            Dim u As New UnidadAB
            u.Delete(u.SelOnPrimaryKey("T", "KG"))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
