' 107 GD and 033's shared module: the rules the document jobs rest on (sending a file to the
' repository, the links to a record, the fields an entity offers).
<TestFixture()> Public Class GDReglasTests

    Private Dialogos As New List(Of String)
    Private WithEvents Contestador As System.Windows.Forms.Timer
    Private Carpeta As String

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Contestador = New System.Windows.Forms.Timer With {.Interval = 200}
        Contestador.Start()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Contestador.Stop()
        Contestador.Dispose()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub Preparar()
        Dialogos.Clear()
        Carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gd_reglas_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Carpeta)
    End Sub

    <TearDown()> Public Sub Limpiar()
        For Each f As String In IO.Directory.GetFiles(Carpeta, "*", IO.SearchOption.AllDirectories)
            IO.File.SetAttributes(f, IO.FileAttributes.Normal)
        Next
        IO.Directory.Delete(Carpeta, True)
    End Sub

    Private Sub Contestador_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Contestador.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f IsNot Nothing Then
            Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dialogos.Add(If(fi IsNot Nothing, CStr(fi.GetValue(f)), f.Text))
            f.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Function Fichero(ByVal nombre As String, ByVal texto As String) As String
        Dim ruta As String = IO.Path.Combine(Carpeta, nombre)
        IO.File.WriteAllText(ruta, texto)
        Return ruta
    End Function

    <Test()> Public Sub ConNombreComoDescripcionElDocumentoSeGuardaConLaDescripcionYLaExtension()
        Dim info As New ModGDProgramas.infoAddDocumentoServidor
        info.URL = Fichero("scan0001.pdf", "plano")
        info.URLDestino = IO.Path.Combine(Carpeta, "repositorio")
        info.DescDocumento = "Plano de cubierta"
        info.NombreComoDesc = True
        ModGDProgramas.AddDocumentoServidor(info)

        Assert.IsFalse(info.Cancel)
        Assert.AreEqual(IO.Path.Combine(Carpeta, "repositorio", "Plano de cubierta.pdf"), info.URLDestino)
        Assert.AreEqual(enumEstadoDoc.Generado, info.Estado)
        Assert.IsTrue(ModGDProgramas.ExisteFichero(enumEstadoDoc.Generado, info.URLDestino))
        Assert.IsFalse(ModGDProgramas.ExisteFichero(enumEstadoDoc.Minutas, IO.Path.Combine(Carpeta, "scan0002.pdf")))
    End Sub

    <Test()> Public Sub UnFicheroQueNoExisteNoSeEnviaAlRepositorio()
        Dim info As New ModGDProgramas.infoAddDocumentoServidor
        info.URL = IO.Path.Combine(Carpeta, "no_existe.pdf")
        info.URLDestino = IO.Path.Combine(Carpeta, "repositorio")
        ModGDProgramas.AddDocumentoServidor(info)

        Assert.IsTrue(info.Cancel)
        Assert.IsFalse(IO.Directory.Exists(info.URLDestino))
        Assert.That(Dialogos.Any(Function(d) d.Contains("no_existe.pdf")), String.Join(" / ", Dialogos))
    End Sub

    <Test()> Public Sub UnaCopiaDeSoloLecturaDelRepositorioSeReemplaza()
        Dim destino As String = IO.Path.Combine(Carpeta, "repositorio", "acta.txt")
        Dim data As New AddDocumentoServidorData With {.URLDestino = destino, .Documento = Text.Encoding.UTF8.GetBytes("versión 1"), .SoloLectura = True}
        ExpertisApp.ExecuteTask(Of AddDocumentoServidorData)(AddressOf DcmMaestroDocumento.AddDocumentoServidor, data)
        Assert.IsTrue((IO.File.GetAttributes(destino) And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly)

        data.Documento = Text.Encoding.UTF8.GetBytes("versión 2")
        ExpertisApp.ExecuteTask(Of AddDocumentoServidorData)(AddressOf DcmMaestroDocumento.AddDocumentoServidor, data)
        Assert.AreEqual("versión 2", Text.Encoding.UTF8.GetString(ModGDProgramas.GetDocumentoServidor(destino)))
    End Sub

    <Test()> Public Sub UnValorDelEnlaceNecesitaSuCampoYCambiarElCampoBorraLosSiguientes()
        Dim bo As New DcmDocumentoEntidad
        Dim b As New BusinessData
        b("Entidad") = "Seccion"
        b("Campo1") = DBNull.Value
        Assert.Throws(Of Exception)(Sub() bo.ApplyBusinessRule("Valor1", "PRD", b, New BusinessData))

        b = bo.ApplyBusinessRule("Campo1", "IDSeccion", b, New BusinessData)
        b = bo.ApplyBusinessRule("Valor1", "PRD", b, New BusinessData)
        b = bo.ApplyBusinessRule("Campo2", "DescSeccion", b, New BusinessData)
        Assert.AreEqual("PRD", b("Valor1"))
        b = bo.ApplyBusinessRule("Campo1", "IDSeccion", b, New BusinessData)
        Assert.IsTrue(IsDBNull(b("Valor1")))
        Assert.IsTrue(IsDBNull(b("Campo2")))
    End Sub

    <Test()> Public Sub LosCamposDeUnaEntidadSonLosDeSuTabla()
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.General.DatosSistema.GetCampos, "Seccion")
        Dim campos As List(Of String) = (From r As DataRow In dt.Rows Select CStr(r("Campo"))).ToList()
        CollectionAssert.IsSubsetOf(New String() {"IDSeccion", "DescSeccion"}, campos)
    End Sub

    ''' <summary>
    ''' Linking document 1 to two sections at once gives one link a section, each holding its own
    ''' section in its first field.
    ''' </summary>
    <Test()> Public Sub VincularConDosSeccionesGuardaCadaSeccionEnSuEnlace()
        Dim docs As New DataTable
        docs.Columns.Add("IDDocumento", GetType(Integer))
        docs.Rows.Add(1)
        Dim pk As New DataTable
        pk.Columns.Add("IDSeccion")
        pk.Rows.Add("PRD93")
        pk.Rows.Add("MNT93")
        ExpertisApp.ExecuteTask(Of DcmMaestroDocumento.DataVinculaDoc)(AddressOf DcmMaestroDocumento.VinculaDocumentosConEntidad, New DcmMaestroDocumento.DataVinculaDoc(docs, pk, "Seccion"))
        Dim bo As New DcmDocumentoEntidad
        Dim f As New Filter
        f.Add("IDDocumento", 1)
        f.Add("Entidad", "Seccion")
        f.Add(New NumberFilterItem("IDDocEntidad", FilterOperator.NotEqual, 1))
        Dim dt As DataTable = bo.Filter(f)
        Try
            Assert.AreEqual(2, dt.Rows.Count)
            For Each r As DataRow In dt.Rows
                Assert.AreEqual("IDSeccion", r("Campo1"))
            Next
            CollectionAssert.AreEquivalent({"PRD93", "MNT93"}, (From r As DataRow In dt.Rows Select CStr(r("Valor1") & String.Empty)).ToArray())
        Finally
            bo.Delete(dt)
        End Try
    End Sub

    ''' <summary>A new link between two documents is also saved the other way round, once.</summary>
    <Test()> Public Sub UnEnlaceNuevoEntreDocumentosSeGuardaTambienAlReves()
        Dim bo As New DcmDocumentoRelacion
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDDocumento") = 1
        dt.Rows(0)("IDDocumento2") = 107093
        Try
            bo.Update(dt)
            Dim f As New Filter
            f.Add("IDDocumento", 107093)
            f.Add("IDDocumento2", 1)
            Assert.AreEqual(1, bo.Filter(f).Rows.Count)
        Finally
            bo.Delete(bo.Filter(New NumberFilterItem("IDDocumento", 107093)))
            bo.Delete(bo.Filter(New NumberFilterItem("IDDocumento2", 107093)))
        End Try
    End Sub

    ''' <summary>
    ''' A new property of document type 1 given a place in the URL goes after the type's last one
    ''' (Revisión, at 1).
    ''' </summary>
    <Test()> Public Sub UnaPropiedadNuevaConSitioEnLaURLVaTrasLaUltimaDelTipo()
        Dim bo As New DcmPropiedad
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDPropiedad") = 10793
        dt.Rows(0)("DescPropiedad") = "Autor"
        dt.Rows(0)("IDTipoDocumento") = 1
        dt.Rows(0)("URL") = 1
        bo.Update(dt)
        Dim nueva As DataTable = bo.SelOnPrimaryKey(10793)
        Try
            Assert.AreEqual(2, CInt(nueva.Rows(0)("URL")))
        Finally
            bo.Delete(nueva)
        End Try
    End Sub

End Class
