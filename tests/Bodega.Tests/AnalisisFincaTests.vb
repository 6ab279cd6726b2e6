' 116 AnalisisFinca (Bodega > Análisis): the vineyards' tree and the analysis variables, a variable's
' scale factor saved as it is typed, and the analyses of the ticked vineyards, variables and years
' over a period, computed by 064 BdgFinca.MatrizDatos and exported into the user's Excel template
' (the Excel stand-in, reached by CreateObject("Excel.Application")).
<TestFixture()> Public Class AnalisisFincaTests

    Private Shared ReadOnly Parcela As New Guid("f1160000-0000-0000-0000-000000000002")
    Private Shared ReadOnly Finca As New Guid("f1160000-0000-0000-0000-000000000001")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function LibrosTemporales() As String()
        Return IO.Directory.GetFiles(IO.Path.GetTempPath(), "Libro*.xlsx")
    End Function

    ''' <summary>The vineyard and its plot show as a tree, the numeric variables in their grid; a scale factor typed in is saved on the variable.</summary>
    <Test()> Public Sub AnalisisFincaMuestraLasFincasYGuardaElFactorDeEscala()
        Dim form As Form = Pantallas.Abrir("ANALISISFINCA")
        Try
            Dim arbol As TreeView = Pantallas.Control(Of TreeView)(form, "tvwFincas")
            Dim raiz As TreeNode = arbol.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "F116 - Finca El Alto")
            Assert.AreEqual("F116-A - El Alto, parcela A", raiz.Nodes(0).Text)
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "grdVariables")
            Dim fila As Integer = Pantallas.Fila(grid, "IDVariable", "ACID116")
            Pantallas.Escribir(grid, fila, "FactorEscala", "25")
            Assert.AreEqual(25, CDbl(New BdgVariable().SelOnPrimaryKey("ACID116").Rows(0)("FactorEscala")))
        Finally
            Pantallas.Cerrar()
            Dim bo As New BdgVariable
            Dim dt As DataTable = bo.SelOnPrimaryKey("ACID116")
            dt.Rows(0)("FactorEscala") = 20
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>One series per vineyard, variable and year; a row per day of the period; the day's value times the scale factor, empty days empty.</summary>
    <Test()> Public Sub LaMatrizDaUnaSeriePorFincaVariableYAñoConSusValoresDiarios()
        Dim matriz As New DataTable
        matriz.Columns.Add("IDFinca", GetType(Guid))
        matriz.Columns.Add("IDVariable", GetType(String))
        matriz.Columns.Add("Vendimia", GetType(Integer))
        matriz.Columns.Add("IDFincaPadre", GetType(Guid))
        matriz.Rows.Add(Parcela, "AZUC116", 2025, Finca)
        matriz.Rows.Add(Parcela, "ACID116", 2025, Finca)
        Dim ds As DataSet = BdgFinca.MatrizDatos(New BdgFinca.StMatrizDatos(matriz, 1, 8, 31, 8), New ServiceProvider)
        Dim series As DataTable = ds.Tables(0)
        Assert.AreEqual(2, series.Rows.Count)
        Assert.AreEqual("El Alto, parcela A", series.Rows(0)("DescFinca"))
        Assert.AreEqual("Az", series.Rows(0)("Abreviatura"))
        Assert.AreEqual(20, CDbl(series.Rows(1)("FactorEscala")))
        Dim valores As DataTable = ds.Tables(1)
        Assert.AreEqual(31, valores.Rows.Count, "1 to 31 August")
        Assert.AreEqual(180, CDbl(valores.Rows(19)(0)), "20 August")
        Assert.AreEqual(204, CDbl(valores.Rows(26)(0)), "27 August")
        Assert.AreEqual(130, CDbl(valores.Rows(26)(1)), "acidity 6.5 scaled by 20")
        Assert.IsTrue(IsDBNull(valores.Rows(0)(0)), "a day without analysis")
    End Sub

    ''' <summary>
    ''' Ticking the plot ticks its vineyard; with the sugar and harvest 2025 over August, the analyses go
    ''' into the second sheet of a workbook made from the user's template: headers in rows 1-6, the days
    ''' in column A from row 7, each series in its column.
    ''' </summary>
    <Test()> Public Sub EjecutarExportaLosAnalisisALaPlantillaDeExcel()
        Dim plantilla As String = IO.Path.Combine(IO.Path.GetTempPath(), "AnalisisFinca116.xlt")
        IO.File.WriteAllText(plantilla, "<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">" &
                                        "<Worksheet ss:Name=""Grafico""><Table/></Worksheet><Worksheet ss:Name=""Datos""><Table/></Worksheet></Workbook>")
        Dim antes As String() = LibrosTemporales()
        Dim form As Form = Pantallas.Abrir("ANALISISFINCA")
        Try
            Dim arbol As TreeView = Pantallas.Control(Of TreeView)(form, "tvwFincas")
            Dim raiz As TreeNode = arbol.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "F116 - Finca El Alto")
            raiz.Nodes(0).Checked = True
            Assert.IsTrue(raiz.Checked, "the plot's vineyard is ticked with it")
            Dim variables As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "grdVariables").DataSource, DataTable)
            variables.Select("IDVariable = 'AZUC116'")(0)("Selector") = True
            Dim años As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "grdVendimias").DataSource, DataTable)
            For Each r As DataRow In años.Rows
                r("Selector") = (CStr(r("Año")) = "2025")
            Next
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboMes1").Value = 8
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboMes2").Value = 8
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.RadioButton)(form, "rdbPlantilla").Checked = True
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtXLTPath").Text = plantilla
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Execute"))

            Dim nuevos As String() = LibrosTemporales().Except(antes).ToArray()
            Assert.AreEqual(1, nuevos.Length, "the workbook shown to the user")
            Dim hoja As Object = New Excel.Application().Workbooks.Open(nuevos(0)).Worksheets(2)
            Assert.AreEqual("Finca El Alto", hoja.Cells(1, 2).Value, "the vineyard's series first")
            Assert.AreEqual("El Alto, parcela A", hoja.Cells(1, 3).Value)
            Assert.AreEqual("Az(g/l)", hoja.Cells(2, 3).Value)
            Assert.AreEqual(New Date(2007, 8, 1), CDate(hoja.Cells(7, 1).Value))
            Assert.AreEqual(180, CDbl(hoja.Cells(26, 3).Value), "20 August")
            Assert.AreEqual(204, CDbl(hoja.Cells(33, 3).Value), "27 August")
            Assert.IsNull(hoja.Cells(26, 2).Value, "the vineyard itself has no analyses")
        Finally
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                If f.Text.EndsWith(" - Excel") Then f.Close()
            Next
            Pantallas.Cerrar()
            For Each f As String In LibrosTemporales().Except(antes).Concat({plantilla})
                If IO.File.Exists(f) Then IO.File.Delete(f)
            Next
        End Try
    End Sub

    ''' <summary>
    ''' By default the analyses go into a new workbook: the data in its first sheet (here the acidity,
    ''' scaled, on 27 August) and a chart of them in its second.
    ''' </summary>
    <Test()> Public Sub EjecutarPorDefectoExportaALibroNuevoConSuGrafico()
        Dim antes As String() = LibrosTemporales()
        Dim form As Form = Pantallas.Abrir("ANALISISFINCA")
        Try
            Dim arbol As TreeView = Pantallas.Control(Of TreeView)(form, "tvwFincas")
            arbol.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "F116 - Finca El Alto").Nodes(0).Checked = True
            Dim variables As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "grdVariables").DataSource, DataTable)
            variables.Select("IDVariable = 'ACID116'")(0)("Selector") = True
            Dim años As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "grdVendimias").DataSource, DataTable)
            For Each r As DataRow In años.Rows
                r("Selector") = (CStr(r("Año")) = "2025")
            Next
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboMes1").Value = 8
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboMes2").Value = 8
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Execute"))

            Dim nuevos As String() = LibrosTemporales().Except(antes).ToArray()
            Assert.AreEqual(1, nuevos.Length, "the workbook shown to the user")
            Dim libro As Object = New Excel.Application().Workbooks.Open(nuevos(0))
            Assert.GreaterOrEqual(CInt(libro.Worksheets.Count), 2, "a data sheet and a chart sheet")
            Dim hoja As Object = libro.Worksheets(1)
            Assert.AreEqual("AT", hoja.Cells(2, 3).Value, "acidity has no unit")
            Assert.AreEqual("FE=20.0000", CStr(hoja.Cells(6, 3).Value).Replace(",", "."))
            Assert.AreEqual(130, CDbl(hoja.Cells(33, 3).Value), "27 August: 6.5 x 20")
        Finally
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                If f.Text.EndsWith(" - Excel") Then f.Close()
            Next
            Pantallas.Cerrar()
            For Each f As String In LibrosTemporales().Except(antes)
                If IO.File.Exists(f) Then IO.File.Delete(f)
            Next
        End Try
    End Sub

End Class
