' 005 Bodega: the deposits' diagram designs (Bodega > Maestros > Diseños de Diagrama), opened from their menu item.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly DisenoB005 As New Guid("c0050000-0000-0000-0000-0000000000d1")

    Private Shared Function VariablesDelDiseno() As DataTable
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDConfiguracion", DisenoB005))
        Return New BdgDiagramaConfiguracionVariable().Filter(f, "Orden")
    End Function

    ''' <summary>The seeded design shows its colour variable; a variable typed on the new row goes after it and is saved.</summary>
    <Test()> Public Sub DisenosMuestraSusVariablesYGuardaUnaNuevaAlFinal()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDISENOS"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {DisenoB005})
            Application.DoEvents()
            Assert.AreEqual("B005DIS", form.CurrentRow("Abreviatura"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "grdVariables")
            CollectionAssert.AreEqual(New String() {"B005COL"}, Pantallas.Columna(grid, "IDVariable"))
            Assert.AreEqual("Color de la uva", CStr(grid.GetRow(0).Cells("DescVariable").Value))

            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, -1, "IDVariable", "B005GRA"))
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim saved As DataTable = VariablesDelDiseno()
            CollectionAssert.AreEqual(New String() {"B005COL", "B005GRA"}, (From r As DataRow In saved.Rows Select CStr(r("IDVariable"))).ToList())
            Assert.AreEqual(2, CInt(saved.Rows(1)("Orden")))
        Finally
            Pantallas.Cerrar()
            Dim bo As New BdgDiagramaConfiguracionVariable
            For Each r As DataRow In VariablesDelDiseno().Rows
                If CStr(r("IDVariable")) <> "B005COL" Then bo.Delete(bo.SelOnPrimaryKey(r("IDConfiguracionVariable")))
            Next
        End Try
    End Sub

    ''' <summary>A variable the design already shows is not added a second time.</summary>
    <Test()> Public Sub DisenosNoAnadeUnaVariableRepetida()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDISENOS"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {DisenoB005})
            Application.DoEvents()
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "grdVariables")
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, -1, "IDVariable", "B005COL"))
            Pantallas.SinMensajes(Sub() form.UpdateData())
            CollectionAssert.AreEqual(New String() {"B005COL"}, Pantallas.Columna(grid, "IDVariable"))
            Assert.AreEqual(1, VariablesDelDiseno().Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
