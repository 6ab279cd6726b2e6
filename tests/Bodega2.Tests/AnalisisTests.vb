' 005 Bodega: the analyses and the variables they measure (Bodega > Maestros > Análisis), opened
' from their menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The racking analysis shows its colour variable; a variable typed on the new row goes after it and is saved.</summary>
    <Test()> Public Sub AnalisisMuestraSusVariablesYGuardaUnaNuevaAlFinal()
        Dim bo As New BdgAnalisisVariable
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGANALISIS"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"B005AN"})
            Application.DoEvents()
            Assert.AreEqual("Análisis de trasiego", form.CurrentRow("DescAnalisis"))
            Assert.AreEqual("B005MOS", form.CurrentRow("IDMaterialAnalizado"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "jsGridBdgAnalisisVariable")
            CollectionAssert.AreEqual(New String() {"B005COL"}, Pantallas.Columna(grid, "IDVariable"))
            Assert.AreEqual("Color de la uva", CStr(grid.GetRow(0).Cells("DescVariable").Value))

            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, -1, "IDVariable", "B005GRA"))
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim saved As DataTable = bo.SelOnPrimaryKey("B005AN", "B005GRA")
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.Greater(CInt(saved.Rows(0)("Orden")), 1)
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("B005AN", "B005GRA")
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End Try
    End Sub

End Class
