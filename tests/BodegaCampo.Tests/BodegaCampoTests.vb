' 007 BodegaCampo: the observation points of the vineyards and their kinds (Bodega > Campo), each
' opened from its menu item.
<TestFixture()> Public Class BodegaCampoTests

    Private Shared ReadOnly Finca As New Guid("00800000-0000-0000-0000-0000000000f1")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>
    ''' The kinds' grid shows the seeded kind; a kind added to the grid's data is saved with the form.
    ''' </summary>
    <Test()> Public Sub TiposDeObservatorioMuestranSuFilaYGuardanUna()
        Dim bo As New BdgTipoObservatorio
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGTIPOOBSERV"), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDTipoObservatorio"), "EST007")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r("IDTipoObservatorio") = "T007"
            r("DescTipoObservatorio") = "Trampa de insectos"
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Trampa de insectos", bo.SelOnPrimaryKey("T007").Rows(0)("DescTipoObservatorio"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("T007")
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The observation point OBS007 shows the vineyard it watches; a new point saved with the form
    ''' keeps its kind and the vineyard added in its grid, which takes the point's id.
    ''' </summary>
    <Test()> Public Sub ObservatorioMuestraSuFincaYGuardaUnoConSuFinca()
        Dim observatorios As New BdgObservatorio
        Dim fincas As New BdgObservatorioFinca
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGOBSERV"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"OBS007"})
            Application.DoEvents()
            Assert.AreEqual("Observatorio de la ladera", form.CurrentRow("DescObservatorio"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "grdObservatorioFinca")
            CollectionAssert.AreEqual(New String() {"F008-1"}, Pantallas.Columna(grid, "CFinca"))

            form.NewRow.PerformClick()
            Application.DoEvents()
            form.CurrentRow("IDObservatorio") = "OBS007-B"
            form.CurrentRow("DescObservatorio") = "Observatorio del valle"
            form.CurrentRow("IDTipoObservatorio") = "EST007"
            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r("IDObservatorio") = "OBS007-B"
            r("IDFinca") = Finca
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim saved As DataTable = observatorios.SelOnPrimaryKey("OBS007-B")
            Assert.AreEqual("Observatorio del valle", saved.Rows(0)("DescObservatorio"))
            Assert.AreEqual("EST007", saved.Rows(0)("IDTipoObservatorio"))
            Dim f As DataTable = fincas.Filter(New StringFilterItem("IDObservatorio", "OBS007-B"))
            Assert.AreEqual(1, f.Rows.Count)
            Assert.AreEqual(Finca, f.Rows(0)("IDFinca"))
        Finally
            Pantallas.Cerrar()
            Dim f As DataTable = fincas.Filter(New StringFilterItem("IDObservatorio", "OBS007-B"))
            If f.Rows.Count > 0 Then fincas.Delete(f)
            Dim dt As DataTable = observatorios.SelOnPrimaryKey("OBS007-B")
            If dt.Rows.Count > 0 Then observatorios.Delete(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The analyses' results list each value with its vineyard or observation point; a value changed in
    ''' the grid is saved through BdgAnalisisLineaValor.
    ''' </summary>
    <Test()> Public Sub ResultadosDeAnalisisMuestranSusValoresYGuardanUno()
        Dim bo As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisLineaValor
        Dim analisis As New Guid("00700000-0000-0000-0000-0000000000a1")
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIRESULTANALISIS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.IsSubsetOf(New String() {"AN007-1", "AN007-2"}, Pantallas.Columna(form.Grid, "NFincaAnalisis"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NFincaAnalisis", "AN007-2")
            Assert.AreEqual("OBS007", form.Grid.GetRow(fila).Cells("IDObservatorio").Value)

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim r As DataRow = data.Select("NFincaAnalisis = 'AN007-1' AND IDVariable = 'AZUC116'")(0)
            r("Valor") = "215"
            r("ValorNumerico") = 215
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(215, CDbl(bo.SelOnPrimaryKey(analisis, "AZUC116").Rows(0)("ValorNumerico")))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(analisis, "AZUC116")
            dt.Rows(0)("Valor") = "210"
            dt.Rows(0)("ValorNumerico") = 210
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>A lower bound on the value leaves only the values from it up.</summary>
    <Test()> Public Sub ResultadosDeAnalisisFiltranPorValorDesde()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIRESULTANALISIS"), CIMnto)
        Try
            Pantallas.Control(Of NumericTextBox)(form, "NTxtValorDesde").Value = 200
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim valores As List(Of String) = Pantallas.Columna(form.Grid, "ValorNumerico")
            Assert.IsNotEmpty(valores)
            Assert.IsTrue(valores.All(Function(v) CDbl(v) >= 200), String.Join(", ", valores))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' The detailed results, opened from the menu: the engine queries as the grid is attached, before
    ''' Load sets the parameter's template, and the screen answers that a template is needed (seen on
    ''' the first opening in a session); then Load selects AN007.
    ''' </summary>
    Private Shared Function AbrirDetallada() As CIMnto
        Dim form As Form = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = ShellSession.OpenProgram("BDGCIRESULTANALISISDET"), DialogResult.OK)
        Assert.IsTrue(textos.All(Function(t) t.Contains("Debe especificar un análisis de plantilla")), String.Join(" | ", textos))
        Return DirectCast(form, CIMnto)
    End Function

    ''' <summary>
    ''' The detailed results list one row per analysis with a column for each of the template's
    ''' variables (as text and, hidden, as a number).
    ''' </summary>
    <Test()> Public Sub ResultadosDetalladosMuestranUnaColumnaPorVariable()
        Dim form As CIMnto = AbrirDetallada()
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NFincaAnalisis", "AN007-1")
            Assert.AreEqual("F008-1", form.Grid.GetRow(fila).Cells("CFinca").Value)
            Assert.AreEqual("210", form.Grid.GetRow(fila).Cells("AZUC116").Value)
            Assert.AreEqual(5.5, CDbl(form.Grid.GetRow(fila).Cells("ACID116_N").Value))
            Assert.IsFalse(form.Grid.Columns("ACID116_N").Visible)
            fila = Pantallas.Fila(form.Grid, "NFincaAnalisis", "AN007-2")
            Assert.AreEqual("OBS007", form.Grid.GetRow(fila).Cells("IDObservatorio").Value)
            Assert.AreEqual("180", form.Grid.GetRow(fila).Cells("AZUC116").Value)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
