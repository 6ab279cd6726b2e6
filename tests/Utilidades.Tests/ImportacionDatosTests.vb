' 074/181 ImportacionDatos (Utilidades > Importación de datos): the tables the import fills and their
' fields (MntoTablasMigracion), and the import screen (CIRecuperarDatos, as IMPORDATOS).
<TestFixture()> Public Class ImportacionDatosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub MntoTablasMigracionMuestraLaTablaConSusCamposYGuardaSuDescripcion()
        Dim form As SimpleMnto = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("MNTOTABLASMIGRACION"), SimpleMnto), DialogResult.OK)
        Dim tablas As New Cyrinex.Expertis.Business.ImportacionDatos.TablasImportacionDatos
        Try
            Assert.AreEqual(0, textos.Count, String.Join(" | ", textos))
            form.NavigateToPrimaryKey(New Object() {"tbMaestroSeccion"})
            Application.DoEvents()
            Assert.AreEqual("Secciones", form.CurrentRow("DescTabla"))
            CollectionAssert.AreEquivalent(New String() {"IDSeccion", "DescSeccion"}, Pantallas.Campo(Pantallas.Control(Of Grid)(form, "GridCampos"), "Campo"))

            form.CurrentRow("DescTabla") = "Secciones de la empresa"
            textos = Pantallas.Responder(Sub() form.UpdateData(), DialogResult.OK)
            Assert.AreEqual("Secciones de la empresa", tablas.SelOnPrimaryKey("tbMaestroSeccion").Rows(0)("DescTabla"), String.Join(" | ", textos))
        Finally
            Dim dt As DataTable = tablas.SelOnPrimaryKey("tbMaestroSeccion")
            dt.Rows(0)("DescTabla") = "Secciones"
            tablas.Update(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub CIRecuperarDatosOfreceLasTablasDeImportacion()
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("IMPORDATOS"), CIMnto), DialogResult.OK)
        Try
            Assert.AreEqual(0, textos.Count, String.Join(" | ", textos))
            Dim combo As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxTabla")
            Dim origen As Object = combo.DataSource
            Dim filas As DataTable = If(TypeOf origen Is DataView, DirectCast(origen, DataView).ToTable(), TryCast(origen, DataTable))
            Assert.IsNotNull(filas, "the combo's list: " & If(origen Is Nothing, "Nothing", origen.GetType().FullName))
            CollectionAssert.Contains((From r As DataRow In filas.Rows Select r("Tabla") & String.Empty).ToList(), "tbMaestroSeccion")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' Accepting the import folder a second time, when it already holds the template the user filled
    ''' in, saves the folder and keeps the template.
    ''' </summary>
    <Test()> Public Sub LaParametrizacionGuardaLaRutaYConservaLaPlantillaQueYaEsta()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "imp181-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        IO.File.WriteAllText(IO.Path.Combine(carpeta, "ImportacionBBDD.xls"), "datos del usuario")
        ' The blank template the program ships in its folder.
        Dim plantilla As String = IO.Path.Combine(ExpertisApp.Path, "ImportacionBBDD.xls")
        Dim nueva As Boolean = Not IO.File.Exists(plantilla)
        If nueva Then IO.File.WriteAllText(plantilla, "plantilla")
        Dim parametro As New Cyrinex.Expertis.Business.General.Parametro
        Dim anterior As Object = parametro.SelOnPrimaryKey("PATHIMPORT").Rows(0)("Valor")
        Dim form As CIMnto = Nothing
        Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("IMPORDATOS"), CIMnto), DialogResult.OK)
        Try
            Dim textos As List(Of String) = Ayudas.Accion(form, "Parametrización", Function(texto As String) DialogResult.OK,
                Sub(f As Form)
                    Ayudas.Control(Of System.Windows.Forms.Control)(f, "txtPath").Text = carpeta
                    Ayudas.Control(Of System.Windows.Forms.Button)(f, "cmbAceptar").PerformClick()
                End Sub)
            Assert.AreEqual(carpeta, parametro.SelOnPrimaryKey("PATHIMPORT").Rows(0)("Valor"), String.Join(" | ", textos))
            Assert.AreEqual("datos del usuario", IO.File.ReadAllText(IO.Path.Combine(carpeta, "ImportacionBBDD.xls")))
        Finally
            Dim dt As DataTable = parametro.SelOnPrimaryKey("PATHIMPORT")
            dt.Rows(0)("Valor") = anterior
            parametro.Update(dt)
            IO.Directory.Delete(carpeta, True)
            If nueva Then IO.File.Delete(plantilla)
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The fields of a table read from its schema: its key, in the table's order.</summary>
    <Test()> Public Sub LosCamposDeUnaTablaSeLeenDeSuEsquema()
        Dim f As New Filter(FilterUnionOperator.Or)
        f.Add(New StringFilterItem("Campo", "IDSeccion"))
        f.Add(New StringFilterItem("Campo", "DescSeccion"))
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ImportacionDatos.CamposTablasImportacionDatos.DataGetCampos, DataTable)(
            AddressOf Cyrinex.Expertis.Business.ImportacionDatos.CamposTablasImportacionDatos.GetCampos,
            New Cyrinex.Expertis.Business.ImportacionDatos.CamposTablasImportacionDatos.DataGetCampos("tbMaestroSeccion", f))
        Assert.AreEqual(2, dt.Rows.Count)
        Assert.AreEqual("IDSeccion", dt.Rows(0)("Campo"))
        Assert.IsTrue(CBool(dt.Rows(0)("EsPK")))
        Assert.IsFalse(CBool(dt.Rows(1)("EsPK")))
        Assert.AreEqual(CInt(Cyrinex.Expertis.Business.ImportacionDatos.enumTipoCampo.TipoString), CInt(dt.Rows(1)("TipoCampo")))
    End Sub

    ''' <summary>A lines' table needs at least one field relating it to its header.</summary>
    <Test()> Public Sub UnaTablaHijaSinCampoDeRelacionNoSeGuarda()
        Dim tablas As New Cyrinex.Expertis.Business.ImportacionDatos.TablasImportacionDatos
        Dim dt As DataTable = tablas.AddNewForm()
        dt.Rows(0)("Tabla") = "tbFacturaCompraCabecera"
        dt.Rows(0)("TablaHija") = "tbFacturaCompraLinea"
        Dim ex As Exception = Assert.Catch(Sub() tablas.Validate(dt))
        StringAssert.Contains("relación Cabecera - Linea", ex.Message)
    End Sub

    Private Shared Function Hoja(ByVal ParamArray filas As String()()) As DataTable
        Dim dt As New DataTable("tbMaestroSeccion")
        dt.Columns.Add("IDSeccion", GetType(String))
        dt.Columns.Add("DescSeccion", GetType(String))
        For Each f As String() In filas
            dt.Rows.Add(f(0), f(1))
        Next
        Return dt
    End Function

    Private Shared Function Comprobar(ByVal hoja As DataTable) As Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion
        Dim info As New Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion("tbMaestroSeccion", hoja, Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion.TipoImportacion.NuevosDatos)
        Return ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion, Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion)(AddressOf Cyrinex.Expertis.Business.ImportacionDatos.MigracionDatos.ValidaDatosMigracion, info)
    End Function

    ''' <summary>The rows a sheet gives pass the check of the table's fields when they are right.</summary>
    <Test()> Public Sub LasFilasCorrectasDeLaHojaPasanLaComprobacion()
        Dim info As Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion = Comprobar(Hoja({"IMP1", "Sección importada"}))
        Assert.IsFalse(info.blnErrores, CStr(info.dtDatos.Rows(0)("Errores")))
        Assert.AreEqual(0, CInt(info.dtDatos.Rows(0)("IDSeccion_1")))
    End Sub

    ''' <summary>A unique field repeated in the sheet marks the repeated row with its error.</summary>
    <Test()> Public Sub UnValorUnicoRepetidoEnLaHojaSeMarca()
        Dim info As Cyrinex.Expertis.Business.ImportacionDatos.ConfigDatosMigracion = Comprobar(Hoja({"IMP2", "Primera"}, {"IMP2", "Segunda"}))
        Assert.IsTrue(info.blnErrores)
        Assert.AreEqual(0, CInt(info.dtDatos.Rows(0)("IDSeccion_1")))
        Assert.AreEqual(1, CInt(info.dtDatos.Rows(1)("IDSeccion_1")))
        StringAssert.Contains("no es un valor único", CStr(info.dtDatos.Rows(1)("Errores")))
    End Sub

End Class
