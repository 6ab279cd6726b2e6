' Export to Excel (095 Util, which every grid's "Exportar a Excel" calls): Excel is made with
' CreateObject("Excel.Application"), which reaches the stand-in in stubs/Excel by its ProgId. The
' exported workbook is shown to the user, saved in the temp folder; these tests read its cells back
' from that file with ExcelDataReader, and open a grid's XML export through Util.OpenExcelFile.
<TestFixture()> Public Class ExcelTests

    Private antes As String()
    Private ficheros As New List(Of String)
    Private form As FormBase

    <SetUp()> Public Sub Abrir()
        antes = LibrosTemporales()
    End Sub

    <TearDown()> Public Sub Cerrar()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.Text.EndsWith(" - Excel") Then f.Close()
        Next
        If form IsNot Nothing Then form.Close() : form.Dispose() : form = Nothing
        Application.DoEvents()
        For Each f As String In ficheros.Concat(LibrosTemporales().Except(antes))
            If System.IO.File.Exists(f) Then System.IO.File.Delete(f)
        Next
        ficheros.Clear()
    End Sub

    Private Shared Function LibrosTemporales() As String()
        Return System.IO.Directory.GetFiles(System.IO.Path.GetTempPath(), "Libro*.xlsx")
    End Function

    ''' <summary>The one workbook the export left in the temp folder.</summary>
    Private Function LibroExportado() As String
        Dim nuevos As String() = LibrosTemporales().Except(antes).ToArray()
        Assert.AreEqual(1, nuevos.Length, "the export should leave one workbook in the temp folder")
        Return nuevos(0)
    End Function

    ''' <summary>The first sheet of a workbook file: each row's cell values, and each cell's number format.</summary>
    Private Shared Function LeerHoja(ByVal fichero As String, ByRef formatos As List(Of String())) As List(Of Object())
        Dim filas As New List(Of Object())
        formatos = New List(Of String())
        Using s As System.IO.Stream = System.IO.File.OpenRead(fichero)
            Using r As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(s)
                While r.Read()
                    Dim valores(r.FieldCount - 1) As Object
                    Dim fmt(r.FieldCount - 1) As String
                    For c As Integer = 0 To r.FieldCount - 1
                        valores(c) = r.GetValue(c)
                        fmt(c) = r.GetNumberFormatString(c)
                    Next
                    filas.Add(valores)
                    formatos.Add(fmt)
                End While
            End Using
        End Using
        Return filas
    End Function

    Private Shared Function VentanaDe(ByVal fichero As String) As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Text = System.IO.Path.GetFileName(fichero) & " - Excel")
    End Function

    <Test()> Public Sub DataTableToExcelGuardaLasCeldasYLosFormatosDelLibroQueMuestra()
        Dim data As New DataTable("Articulos")
        data.Columns.Add("IDArticulo", GetType(Guid))
        data.Columns.Add("Codigo", GetType(String))
        data.Columns.Add("Precio", GetType(Decimal))
        data.Columns.Add("Alta", GetType(Date))
        data.Rows.Add(Guid.NewGuid(), "007", 10.5D, New Date(2024, 1, 2))
        data.Rows.Add(Guid.NewGuid(), "ABC", 20D, DBNull.Value)

        Util.DataTableToExcel(data)

        Dim fichero As String = LibroExportado()
        Dim formatos As List(Of String()) = Nothing
        Dim filas As List(Of Object()) = LeerHoja(fichero, formatos)
        ' The Guid column is left out; titles first, then the rows.
        Assert.AreEqual(3, filas.Count)
        Assert.AreEqual(New Object() {"Codigo", "Precio", "Alta"}, filas(0))
        Assert.AreEqual("007", filas(1)(0), "a string column is text (@), so 007 stays 007")
        Assert.AreEqual("@", formatos(1)(0))
        Assert.AreEqual(10.5, filas(1)(1))
        Assert.AreEqual(New Date(2024, 1, 2), filas(1)(2))
        Assert.AreEqual(New Object() {"ABC", 20.0, Nothing}, filas(2))
        Assert.IsNotNull(VentanaDe(fichero), "the workbook is shown to the user")
    End Sub

    <Test()> Public Sub LaRejillaExportaSusColumnasVisiblesConSusTitulos()
        Dim data As New DataTable("Lineas")
        data.Columns.Add("IDLinea", GetType(Integer))
        data.Columns.Add("Descripcion", GetType(String))
        data.Columns.Add("Importe", GetType(Decimal))
        data.Rows.Add(1, "Uno", 10.5D)
        data.Rows.Add(2, "Dos", 20D)
        form = New FormBase()
        Dim grid As New GridPantalla()
        grid.Dock = DockStyle.Fill
        form.Controls.Add(grid)
        grid.DataSource = data
        form.Show()
        Application.DoEvents()
        grid.Columns("IDLinea").Visible = False
        grid.Columns("Descripcion").Caption = "Descripción"

        grid.ExportToExcel()

        Dim formatos As List(Of String()) = Nothing
        Dim filas As List(Of Object()) = LeerHoja(LibroExportado(), formatos)
        Assert.AreEqual(New Object() {"Descripción", "Importe"}, filas(0))
        Assert.AreEqual(New Object() {"Uno", 10.5}, filas(1))
        Assert.AreEqual(New Object() {"Dos", 20.0}, filas(2))
    End Sub

    <Test()> Public Sub OpenExcelFileMuestraElLibroDeLaExportacionXmlDeUnaRejilla()
        Dim data As New DataTable("Lineas")
        data.Columns.Add("Descripcion", GetType(String))
        data.Columns.Add("Importe", GetType(Decimal))
        data.Rows.Add("Uno", 10.5D)
        form = New FormBase()
        Dim grid As New GridPantalla()
        form.Controls.Add(grid)
        grid.DataSource = data
        form.Show()
        Application.DoEvents()
        Dim fichero As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "ExcelTests" & Guid.NewGuid().ToString("N") & ".xml")
        ficheros.Add(fichero)
        Using exporter As New Janus.Windows.GridEX.Export.GridEXExporter()
            exporter.GridEX = grid
            Using sw As New System.IO.FileStream(fichero, System.IO.FileMode.Create)
                exporter.Export(sw)
            End Using
        End Using

        Util.OpenExcelFile(fichero)

        Dim ventana As Form = VentanaDe(fichero)
        Assert.IsNotNull(ventana, "the opened workbook is shown to the user")
        Dim hoja As DataGridView = CType(ventana.Controls.OfType(Of TabControl)().Single().TabPages(0).Controls(0), DataGridView)
        Assert.AreEqual("Descripcion", hoja.Rows(0).Cells(0).Value)
        Assert.AreEqual("Importe", hoja.Rows(0).Cells(1).Value)
        Assert.AreEqual("Uno", hoja.Rows(1).Cells(0).Value)
        Assert.AreEqual((10.5).ToString(), hoja.Rows(1).Cells(1).Value)
        Assert.AreEqual(0, LibrosTemporales().Except(antes).Count(), "a workbook opened from a file is shown from that file")
    End Sub

End Class
