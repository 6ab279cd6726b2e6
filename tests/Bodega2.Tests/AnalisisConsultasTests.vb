' 005 Bodega: the analyses' queries (Bodega > Análisis), opened from their menu items: the intakes E-0001
' (3000 kg) and E-0003 (2000 kg) have a probable degree of 12, T25 (D005A) its racking analysis VA005-1,
' T24 (D005C) VA079-1 of November 2024 and VA079-2 of March 2025; the vineyard F008-1 its maturation
' analysis FA005-1 of 1 September 2026 with 190 of sugar.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The query opened from its menu and run; the detailed ones query on opening, before their
    ''' template is chosen, and ask for it.</summary>
    Private Shared Function Consulta(ByVal [alias] As String, Optional ByVal plantilla As Boolean = False) As CIMnto
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram([alias]), CIMnto))
        CollectionAssert.AreEqual(If(plantilla, New String() {"Debe especificar un análisis de plantilla"}, New String() {}), textos.Select(Function(t) t.TrimEnd("."c)))
        Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
        Return form
    End Function

    ''' <summary>The column's values, as text (empty where none), of the grid's rows the filter selects.</summary>
    Private Shared Function Valores(ByVal form As CIMnto, ByVal filtro As String, ByVal columna As String) As String()
        Dim dt As DataTable = If(TypeOf form.Grid.DataSource Is DataView, DirectCast(form.Grid.DataSource, DataView).ToTable(), DirectCast(form.Grid.DataSource, DataTable))
        Return dt.Select(filtro).Select(Function(r) If(IsDBNull(r(columna)), "", CStr(r(columna)))).ToArray()
    End Function

    ''' <summary>The intakes' values list with their intake; the mean weighted by weight is 12.</summary>
    <Test()> Public Sub ConsultaAnalisisEntradaUvaMuestraLosValores()
        Try
            Dim form As CIMnto = Consulta("BDGCIANALISISENTRADAUVA")
            CollectionAssert.AreEqual(New String() {"12"}, Valores(form, "NEntrada = 'E-0003'", "Valor"))
            Assert.AreEqual(12.0, CDbl(Pantallas.Control(Of Control)(form, "txtTotalValorMedio").Text))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub ConsultaAnalisisVinoMuestraLosValores()
        Try
            Dim form As CIMnto = Consulta("BDGCIANALISISVINO")
            CollectionAssert.AreEqual(New String() {"Rubí"}, Valores(form, "NVinoAnalisis = 'VA005-1'", "Valor"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>By default only the last analysis of each deposit and article lists (VA097: the racking O097's, db 97).</summary>
    <Test()> Public Sub ConsultaAnalisisVinoPorVariablesListaLosUltimos()
        Try
            Dim form As CIMnto = Consulta("BDGCIANALISISVINODET")
            CollectionAssert.AreEquivalent(New String() {"VA079-2", "VA005-1", "VA097"}, Valores(form, "", "NVinoAnalisis"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The racking template's colour is a column; by default T24 shows only VA079-2, with "No" both.</summary>
    <Test()> Public Sub ConsultaAnalisisVinoDetalladaMuestraLaPlantilla()
        Try
            Dim form As CIMnto = Consulta("BDGCIANALISIVINODET", True)
            CollectionAssert.AreEqual(New String() {"Teja"}, Valores(form, "IDDeposito = 'D005C'", "B005COL"))
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxUltimoAna").Value = 0
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"Granate", "Teja"}, Valores(form, "IDDeposito = 'D005C'", "B005COL"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>Of a deposit and article only the newest analysis is the last, whatever the other filters.</summary>
    <Test()> Public Sub AnalisisVinoSoloUltimoDejaElMasReciente()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDDeposito", "D005C"))
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of BdgVinoAnalisis.StGetAnalisis, DataTable)(AddressOf BdgVinoAnalisis.GetAnalisis, New BdgVinoAnalisis.StGetAnalisis("B005AN", f, True, False))
        CollectionAssert.AreEqual(New Object() {"Teja"}, dt.AsEnumerable().Select(Function(r) r("B005COL")).ToArray())
        f.Add(New DateFilterItem("FechaAnalisis", FilterOperator.LessThan, #1/1/2025#))
        Assert.AreEqual(0, ExpertisApp.ExecuteTask(Of BdgVinoAnalisis.StGetAnalisis, DataTable)(AddressOf BdgVinoAnalisis.GetAnalisis, New BdgVinoAnalisis.StGetAnalisis("B005AN", f, True, False)).Rows.Count)
    End Sub

    <Test()> Public Sub ConsultaResultAnalisisFincaMuestraLosValores()
        Try
            Dim form As CIMnto = Consulta("BDGCIRESULTANALISISFINCA")
            CollectionAssert.AreEqual(New String() {"190"}, Valores(form, "NFincaAnalisis = 'FA005-1'", "Valor"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The maturation template's sugar is a column of the vineyard's analysis of that day.</summary>
    <Test()> Public Sub ConsultaAnalisisFincaDetalladaMuestraLaPlantilla()
        Try
            Dim form As CIMnto = Consulta("BDGCIRESULTANALISISFINCADET", True)
            CollectionAssert.AreEqual(New String() {"190"}, Valores(form, "CFinca = 'F008-1'", "AZUC116"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A query that finds no analysis after one that did leaves the grid without rows.</summary>
    <Test()> Public Sub ConsultaAnalisisFincaDetalladaVaciaNoDejaLasFilasAnteriores()
        Try
            Dim form As CIMnto = Consulta("BDGCIRESULTANALISISFINCADET", True)
            Assert.Greater(form.Grid.RowCount, 0)
            Pantallas.Control(Of CalendarBox)(form, "CldFechaD").Value = #1/1/2030#
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Assert.AreEqual(0, form.Grid.RowCount)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>By intake each has its degree, E-0002 none; the net of the three is 6000.</summary>
    <Test()> Public Sub ConsultaAnalisisEntradaUvaDetalladaMuestraLaPlantilla()
        Try
            Dim form As CIMnto = Consulta("BDGCIANALISIENTRADAUVADET", True)
            CollectionAssert.AreEquivalent(New String() {"12", "12", ""}, Valores(form, "NEntrada IN ('E-0001', 'E-0002', 'E-0003')", "B005GRA"))
            Dim dt As DataTable = If(TypeOf form.Grid.DataSource Is DataView, DirectCast(form.Grid.DataSource, DataView).ToTable(), DirectCast(form.Grid.DataSource, DataTable))
            Assert.AreEqual(CDbl(dt.Compute("SUM(Neto)", "")), CDbl(Pantallas.Control(Of Control)(form, "txtTotalNeto").Text))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A query that finds no intake after one that did shows a net of 0.</summary>
    <Test()> Public Sub ConsultaAnalisisEntradaUvaDetalladaVaciaNoDejaElTotalAnterior()
        Try
            Dim form As CIMnto = Consulta("BDGCIANALISIENTRADAUVADET", True)
            Assert.Greater(CDbl(Pantallas.Control(Of NumericTextBox)(form, "txtTotalNeto").Value), 0)
            Pantallas.Control(Of CalendarBox)(form, "CldFechaD").Value = #1/1/2030#
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Assert.AreEqual(0, CDbl(Pantallas.Control(Of NumericTextBox)(form, "txtTotalNeto").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
