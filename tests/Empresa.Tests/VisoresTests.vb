' 106 Visores: the Excel viewers and the report viewer opened from their menu items (Empresa >
' Herramientas). The Excel viewers' address is '|DIRINFORM|/Resumen |userid|.xlsx'
' (db/system/seed/50_programs_106_Visores.sql): the test points parameter DIRINFORM at a folder of
' its own holding the user's workbook, and registers Excel's document classes in the registry, as
' an Excel installation does (the viewers set their BrowserFlags).
<TestFixture()> Public Class VisoresTests

    Private Shared ReadOnly ClasesExcel As String() = {"Excel.Sheet.8", "Excel.Sheet.12", "Excel.SheetMacroEnabled.12", "Excel.SheetBinaryMacroEnabled.12"}
    Private mCarpeta As String
    Private mCarpetaSembrada As String
    Private mClasesCreadas As New List(Of String)

    <OneTimeSetUp()> Public Sub Abrir()
        For Each clase As String In ClasesExcel
            If Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\" & clase) Is Nothing Then
                Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\" & clase).Close()
                mClasesCreadas.Add(clase)
            End If
        Next
        ShellSession.Open()
        mCarpeta = IO.Path.Combine(IO.Path.GetTempPath(), "Empresa.Tests." & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(mCarpeta)
        EscribirLibro(IO.Path.Combine(mCarpeta, "Resumen " & ExpertisApp.Token.UserName & ".xlsx"))
        mCarpetaSembrada = CambiarCarpeta(mCarpeta)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Try
            If mCarpetaSembrada IsNot Nothing Then CambiarCarpeta(mCarpetaSembrada)
            ShellSession.Close()
        Finally
            IO.Directory.Delete(mCarpeta, True)
            For Each clase As String In mClasesCreadas
                Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Classes\" & clase)
            Next
        End Try
    End Sub

    ''' <summary>Sets parameter DIRINFORM; its value before.</summary>
    Private Shared Function CambiarCarpeta(ByVal carpeta As String) As String
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey("DIRINFORM")
        Dim antes As String = CStr(dt.Rows(0)("Valor"))
        dt.Rows(0)("Valor") = carpeta
        p.Update(dt)
        Return antes
    End Function

    ''' <summary>A workbook with one sheet "Ventas": a header row and two rows of figures.</summary>
    Private Shared Sub EscribirLibro(ByVal fichero As String)
        Dim partes As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<?xml version=""1.0"" encoding=""UTF-8""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Ventas"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<?xml version=""1.0"" encoding=""UTF-8""?><worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" &
                "<row r=""1""><c r=""A1"" t=""inlineStr""><is><t>Mes</t></is></c><c r=""B1"" t=""inlineStr""><is><t>Importe</t></is></c></row>" &
                "<row r=""2""><c r=""A2"" t=""inlineStr""><is><t>Enero</t></is></c><c r=""B2""><v>1250.5</v></c></row>" &
                "<row r=""3""><c r=""A3"" t=""inlineStr""><is><t>Febrero</t></is></c><c r=""B3""><v>980</v></c></row>" &
                "</sheetData></worksheet>"}}
        Using zip As New IO.Compression.ZipArchive(IO.File.Create(fichero), IO.Compression.ZipArchiveMode.Create)
            For Each parte As KeyValuePair(Of String, String) In partes
                Using w As New IO.StreamWriter(zip.CreateEntry(parte.Key).Open())
                    w.Write(parte.Value)
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Navegador(ByVal form As Form) As AxSHDocVw.AxWebBrowser
        ' The designer gives the viewer's browser (MainExcel) no name: it is the form's only one.
        Return form.Controls.OfType(Of AxSHDocVw.AxWebBrowser)().Single()
    End Function

    <Test()> Public Sub ExcelViewerMuestraElLibroDelUsuario()
        Dim form As Form = ShellSession.OpenProgram("VISOREXCEL")
        Try
            Dim browser As AxSHDocVw.AxWebBrowser = Navegador(form)
            Assert.AreEqual(IO.Path.Combine(mCarpeta, "Resumen admin.xlsx").Replace("\", "/"), browser.LocationURL.Replace("\", "/"))
            Dim ventas As DataTable = browser.Document.Tables("Ventas")
            Assert.AreEqual("Enero", ventas.Rows(1)(0))
            Assert.AreEqual(1250.5, ventas.Rows(1)(1))
            Assert.IsTrue(browser.ToolbarVisible)
            For Each clase As String In ClasesExcel
                Assert.AreEqual("dword:80000A00", Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\" & clase, "BrowserFlags", ""))
            Next
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ExcelViewerAdminMuestraElLibroSinBarras()
        Dim form As Form = ShellSession.OpenProgram("VISOREXCELADM")
        Try
            Dim browser As AxSHDocVw.AxWebBrowser = Navegador(form)
            Assert.AreEqual(980.0, browser.Document.Tables("Ventas").Rows(2)(1))
            Assert.IsFalse(browser.ToolbarVisible)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The report viewer hands its address to the WebBrowser control, which under Mono has no
    ' browser engine to show it: only its opening is checked.
    <Test()> Public Sub ReportViewerSeAbreConSuNavegador()
        Dim form As Form = ShellSession.OpenProgram("VISORINFORMES")
        Try
            Assert.IsNotNull(form)
            Assert.AreEqual(1, form.Controls.OfType(Of System.Windows.Forms.WebBrowser)().Count())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' |databaseid| and |userid| become the data base and the user; any other |name| the value of
    ' that general parameter, and a name that is no parameter stays as it is.
    <Test()> Public Sub LaDireccionSustituyeUsuarioBaseDeDatosYParametros()
        Dim url As String = Cyrinex.Expertis.Application.ERP.Visores.ExcelViewerGeneral.CheckURL("|databaseid|/|USERID|/|DIRINFORM|/|NOEXISTE|.xlsx")
        Assert.AreEqual(ExpertisApp.DataBaseName & "/admin/" & mCarpeta & "/|NOEXISTE|.xlsx", url)
    End Sub

End Class
