' 005 Bodega: the analysis variables (Bodega > Maestros > Variables de Análisis), opened from their
' menu item, on 116's variables.
Partial Public Class BodegaMaestrosTests

    ''' <summary>
    ''' A list variable by text shows its values with text, not number, and no range to type; a value
    ''' added to its list is saved with its number.
    ''' </summary>
    <Test()> Public Sub VariablesMuestraLaVariableDeListaYGuardaUnValor()
        Dim valores As New BdgVariableValor
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGVAR"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"B005COL"})
            Application.DoEvents()
            Assert.AreEqual("Color de la uva", form.CurrentRow("DescVariable"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "ValoresGrid")
            CollectionAssert.AreEquivalent(New String() {"Rubí", "Granate"}, Pantallas.Columna(grid, "Valor"))
            Assert.IsTrue(grid.RootTable.Columns("Valor").Visible)
            Assert.IsFalse(grid.RootTable.Columns("ValorNumerico").Visible)
            Assert.IsFalse(Pantallas.Control(Of System.Windows.Forms.Control)(form, "Minimo").Enabled)
            Assert.IsTrue(grid.Enabled)

            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r("IDVariable") = "B005COL"
            r("Valor") = "Picota"
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim f As New Filter
            f.Add(New StringFilterItem("Valor", "Picota"))
            Dim saved As DataTable = valores.Filter(f)
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.AreEqual("B005COL", saved.Rows(0)("IDVariable"))
            Assert.Greater(CInt(saved.Rows(0)("IDVariableValor")), 0)
        Finally
            Pantallas.Cerrar()
            Dim f As New Filter
            f.Add(New StringFilterItem("Valor", "Picota"))
            Dim dt As DataTable = valores.Filter(f)
            If dt.Rows.Count > 0 Then valores.Delete(dt)
        End Try
    End Sub

End Class
