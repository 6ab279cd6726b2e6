' 029 FactElecCorreo, GAIA Net Exchange: the platform's documents query (CICTRLGAIA) opened from its
' menu item, logging in to the platform's stand-in (stubs/Gaia: a temporary folder, GAIA_FOLDER)
' as the company (A00000000, the GAIAPASS password the login offers). A supplier sends the company
' an invoice there; the query lists it, downloads it to the folder of its kind (GAIADirectorios) and
' accepts it. The platform's root and the signing certificate are one test certificate made at run
' time and put in the user's stores.
<TestFixture()> Public Class GaiaTests

    Private Shared Carpeta As String
    Private Shared Descargas As String
    Private Shared Certificado As X509Certificate2

    Private Shared Sub Sql(ByVal texto As String)
        Using TestSession.EnterCall()
            AdminData.Execute(texto, ExecuteCommand.ExecuteNonQuery, False)
        End Using
    End Sub

    ''' <summary>The supplier B11111111 sends the company a PDF through the platform; its id there.</summary>
    Private Shared Function FacturaDelProveedor() As String
        Dim proveedor As New ElvanorInterface2
        Assert.IsTrue(proveedor.login("B11111111", "prov").Successful)
        proveedor.setThumbprint(Certificado.Thumbprint)
        Dim fichero As String = Path.Combine(Carpeta, "factura.pdf")
        Using s As Stream = GetType(GaiaTests).Assembly.GetManifestResourceStream("factura.pdf"), f As FileStream = File.Create(fichero)
            s.CopyTo(f)
        End Using
        Dim r As StringResponse = proveedor.Send(fichero, "B11111111", "A00000000", "PDF_EMAIL", "Invoice")
        Assert.IsTrue(r.Successful, r.Text)
        Return r.Text
    End Function

    ''' <summary>Answers as the user does: the login as it is offered (or with this password), Yes and OK to the rest; the progress window closes itself.</summary>
    Private Shared Function Usuario(ByVal password As String) As Func(Of Form, String, DialogResult)
        Return Function(f As Form, texto As String)
                   If TypeOf f Is FrmProgressGAIA Then Return DialogResult.None
                   If TypeOf f Is frmLoginGAIA AndAlso password IsNot Nothing Then Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "TxtPassword").Text = password
                   Return If(texto IsNot Nothing AndAlso texto.Contains("¿"), DialogResult.Yes, DialogResult.OK)
               End Function
    End Function

    ''' <summary>The documents query, opened from its menu item and logged in as the user answers; the texts it showed.</summary>
    Private Shared Function Abrir(ByVal password As String, ByRef textos As List(Of String)) As CIMntoBase
        Dim form As Form = Nothing
        textos = Pantallas.Responder(Sub() form = ShellSession.OpenProgram("CICTRLGAIA"), Usuario(password))
        Return DirectCast(form, CIMntoBase)
    End Function

    Private Shared Function Consultar(ByVal form As CIMntoBase) As Grid
        Pantallas.Responder(Sub() form.Execute(), Usuario(Nothing))
        Return Pantallas.Campo(Of Grid)(form, "GrdDatosGAIA")
    End Function

    ''' <summary>Runs on the user's personal store ("My") and on the trusted roots.</summary>
    Private Shared Sub Almacenes(ByVal accion As Action(Of X509Store))
        For Each nombre As String In {"My", "Root"}
            Dim s As New X509Store(nombre, StoreLocation.CurrentUser)
            s.Open(OpenFlags.ReadWrite)
            accion(s)
            s.Close()
        Next
    End Sub

    <OneTimeSetUp()> Public Sub Preparar()
        ShellSession.Open()
        Carpeta = Path.Combine(Path.GetTempPath(), "gaia_" & Guid.NewGuid().ToString("N"))
        Descargas = Path.Combine(Carpeta, "descargas")
        Directory.CreateDirectory(Path.Combine(Carpeta, "plataforma"))
        Directory.CreateDirectory(Descargas)
        File.WriteAllText(Path.Combine(Carpeta, "plataforma", "users.txt"), "A00000000=gaia" & vbLf & "B11111111=prov" & vbLf)
        Environment.SetEnvironmentVariable("GAIA_FOLDER", Path.Combine(Carpeta, "plataforma"))
        Certificado = CertificadoPrueba.Crear("B75012195", "Gaia Net Exchange S.L.")
        Almacenes(Sub(s) s.Add(Certificado))
        Sql("UPDATE tbParametro SET Valor = 'gaia' WHERE IDParametro = 'GAIAPASS'")
        Sql("INSERT INTO tbGAIADirectorios (IDDirectorio, FormatoFichero, ModoFichero, RutaDirectorio) VALUES (29901, 0, 0, '" & Descargas & "')")
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Try
            Sql("UPDATE tbParametro SET Valor = '' WHERE IDParametro = 'GAIAPASS'")
            Sql("DELETE FROM tbGAIADirectorios WHERE IDDirectorio = 29901")
            Almacenes(Sub(s) s.Remove(Certificado))
            Environment.SetEnvironmentVariable("GAIA_FOLDER", Nothing)
            If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
        Finally
            ShellSession.Close()
        End Try
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>Logged in as the company, the query lists the invoice the supplier sent, new and ready to download.</summary>
    <Test()> Public Sub DocumentosGAIA_ListaLoRecibido()
        Dim id As String = FacturaDelProveedor()
        Dim textos As List(Of String) = Nothing
        Dim form As CIMntoBase = Abrir(Nothing, textos)
        Assert.AreEqual("Conectado como: A00000000", Pantallas.Campo(Of Janus.Windows.UI.StatusBar.UIStatusBar)(form, "UIStatus").Panels("PnlConectado").Text, String.Join(" | ", textos))

        Dim grid As Grid = Consultar(form)
        Dim fila As Integer = Pantallas.Fila(grid, "IDDocumento", id)
        Assert.AreEqual("B11111111", CStr(grid.GetRow(fila).Cells("PartySender").Value))
        Assert.AreEqual("Nuevo / Disponible para Descarga", CStr(grid.GetRow(fila).Cells("EstadoDoc").Value))
    End Sub

    ''' <summary>
    ''' Downloading the checked invoice leaves it in the folder of its kind (EMAIL, a PDF) and
    ''' downloaded on the platform; accepting it then closes it as accepted, with both changes in its history.
    ''' </summary>
    <Test()> Public Sub DocumentosGAIA_DescargaYAceptaUnaFactura()
        Dim id As String = FacturaDelProveedor()
        Dim textos As List(Of String) = Nothing
        Dim form As CIMntoBase = Abrir(Nothing, textos)
        Dim grid As Grid = Consultar(form)
        grid.CheckRecord(Pantallas.Fila(grid, "IDDocumento", id))

        textos = Pantallas.Accion(form, "Descargar Documento/s de GAIA", Usuario(Nothing))
        Assert.IsTrue(File.Exists(Path.Combine(Descargas, id & ".pdf")), String.Join(" | ", textos))
        Dim fila As Integer = Pantallas.Fila(grid, "IDDocumento", id)
        Assert.AreEqual("DOWNLOADED", CStr(grid.GetRow(fila).Cells("StatusInner").Value))

        grid.CheckRecord(fila)
        textos = Pantallas.Accion(form, "Aceptar Documento/s", Usuario(Nothing))
        fila = Pantallas.Fila(grid, "IDDocumento", id)
        Assert.AreEqual("Documento Aceptado", CStr(grid.GetRow(fila).Cells("EstadoDoc").Value), String.Join(" | ", textos))
        Dim historia As DataTable = GaiaNetExchange.GetDocumentGAIAHistory(New GaiaDataDocumentInfo With {.IntDoc = CInt(id)}, CStr(grid.GetRow(fila).Cells("History").Value))
        CollectionAssert.AreEqual({"Nuevo / Disponible para Descarga", "Descargado / Pendiente de Conf.-Rechazo", "Documento Aceptado"},
                                  historia.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("DescEstadoActual"))).ToArray())
    End Sub

    ''' <summary>The download folders (GAIADIREC, which the query's folders action opens) list the configured one and save a new one through GAIADirectorios, its key numbered on saving.</summary>
    <Test()> Public Sub DirectoriosGAIA_GuardaUnDirectorio()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("GAIADIREC"), GridMnto)
        CollectionAssert.Contains(Pantallas.Columna(form.Grid, "RutaDirectorio"), Descargas)
        Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        Dim nueva As DataRow = data.NewRow()
        nueva("FormatoFichero") = 3
        nueva("ModoFichero") = 0
        nueva("RutaDirectorio") = Path.Combine(Carpeta, "q43")
        data.Rows.Add(nueva)
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Dim guardado As DataTable = New GAIADirectorios().Filter(New StringFilterItem("RutaDirectorio", Path.Combine(Carpeta, "q43")))
        Assert.AreEqual(1, guardado.Rows.Count)
        Assert.AreEqual(3, guardado.Rows(0)("FormatoFichero"))
        Sql("DELETE FROM tbGAIADirectorios WHERE IDDirectorio = " & CInt(guardado.Rows(0)("IDDirectorio")))
    End Sub

    ''' <summary>
    ''' "Descargar Ficheros Q43" (clsDescargarQ43), the action of the CSB43 files' bulk reading
    ''' (MLECCSB43): a bank statement the bank (B11111111) sends the company lands in the folder of the
    ''' CSB43 format and is downloaded on the platform.
    ''' </summary>
    <Test()> Public Sub DescargarQ43_DejaElExtractoEnSuCarpeta()
        Dim banco As New ElvanorInterface2
        Assert.IsTrue(banco.login("B11111111", "prov").Successful)
        banco.setThumbprint(Certificado.Thumbprint)
        Dim extracto As String = Path.Combine(Carpeta, "extracto.q43")
        File.WriteAllText(extracto, "1100810001123456789020120120201201" & vbCrLf)
        Dim id As String = banco.Send(extracto, "B11111111", "A00000000", "Q43", " ").Text
        Dim q43 As String = Directory.CreateDirectory(Path.Combine(Carpeta, "q43")).FullName
        Sql("INSERT INTO tbGAIADirectorios (IDDirectorio, FormatoFichero, ModoFichero, RutaDirectorio) VALUES (29902, 3, 0, '" & q43 & "')")
        Try
            Dim form As FormBase = DirectCast(Pantallas.Abrir("MLECCSB43"), FormBase)
            Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".clsDescargarQ43"))
            Dim textos As List(Of String) = Pantallas.Responder(Sub() accion.Execute(form.EntityName, Guid.Empty, Nothing), Usuario(Nothing))
            CollectionAssert.Contains(textos, "Ficheros Q43 descargados de la plataforma GAIA.")
            Assert.AreEqual(File.ReadAllText(extracto), File.ReadAllText(Path.Combine(q43, id & ".q43")))
            banco.login("A00000000", "gaia")
            Assert.AreEqual("DOWNLOADED", banco.getDocuments(New FilterList With {.DocumentId = CInt(id)}).Documents.Single().InnerStatus)
        Finally
            Sql("DELETE FROM tbGAIADirectorios WHERE IDDirectorio = 29902")
        End Try
    End Sub

    ''' <summary>A password the platform refuses leaves the query not connected, saying why, and its query only asks to log in.</summary>
    <Test()> Public Sub DocumentosGAIA_ContrasenaErroneaNoConecta()
        Dim textos As List(Of String) = Nothing
        Dim form As CIMntoBase = Abrir("mala", textos)
        Assert.IsTrue(textos.Any(Function(t) t IsNot Nothing AndAlso t.Contains("Usuario o contraseña incorrectos")), String.Join(" | ", textos))
        Assert.AreEqual("NO Conectado", Pantallas.Campo(Of Janus.Windows.UI.StatusBar.UIStatusBar)(form, "UIStatus").Panels("PnlConectado").Text)
        textos = Pantallas.Responder(Sub() form.Execute(), Usuario(Nothing))
        CollectionAssert.Contains(textos, "Debe estar logeado contra GAIA para poder obtener los datos de documentos.")
    End Sub

End Class
