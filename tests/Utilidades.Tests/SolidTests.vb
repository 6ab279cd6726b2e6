' 085 Solid and 128 MntoSldEquivalencias (Utilidades > Solid > Equivalencias Solid): the fields of a
' Solid file and the program's fields they stand for.
<TestFixture()> Public Class SolidTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoSldEquivalenciasMuestraLasEquivalenciasYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("SLDEQUIVALENCIAS"), GridMnto)
        Dim equivalencias As New Cyrinex.Expertis.Business.Solid.SldEquivalencias
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "SolidField"), "PartNumber")
            Assert.IsTrue(form.Grid.Columns("TipoElementoXML").HasValueList)

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("TipoElementoXML") = 4
            fila("SolidField") = "DocPrueba"
            fila("ExpertisField") = "IDDocumento"
            data.Rows.Add(fila)
            form.UpdateData()

            Dim saved As DataTable = equivalencias.Filter(New StringFilterItem("SolidField", "DocPrueba"))
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.AreEqual("IDDocumento", saved.Rows(0)("ExpertisField"))
            Assert.AreNotEqual(Guid.Empty, saved.Rows(0)("ID"), "the key is given on saving")
        Finally
            Dim dt As DataTable = equivalencias.Filter(New StringFilterItem("SolidField", "DocPrueba"))
            If dt.Rows.Count > 0 Then equivalencias.Delete(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>An equivalence needs its Solid field and element type, and attributes on both sides or neither.</summary>
    <Test()> Public Sub UnaEquivalenciaIncompletaNoSeGuarda()
        Dim equivalencias As New Cyrinex.Expertis.Business.Solid.SldEquivalencias
        Dim casos As New List(Of Action(Of DataRow)) From {
            Sub(r) r("TipoElementoXML") = 0,
            Sub(r)
                r("SolidField") = "X"
            End Sub,
            Sub(r)
                r("SolidField") = "X" : r("TipoElementoXML") = 0 : r("SolidFieldAttr") = "a"
            End Sub,
            Sub(r)
                r("SolidField") = "X" : r("TipoElementoXML") = 0 : r("ExpertisFieldAttr") = "b"
            End Sub}
        For i As Integer = 0 To casos.Count - 1
            Dim dt As DataTable = equivalencias.AddNewForm()
            casos(i)(dt.Rows(0))
            Assert.Catch(Sub() equivalencias.Validate(dt), "case " & i)
        Next
    End Sub

End Class
