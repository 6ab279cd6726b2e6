' 033 GDProgramas (Utilidades > Gestión documental): each screen opened from its menu item in one
' Shell session.
<TestFixture()> Public Class GDProgramasTests

    Private Dialogos As New List(Of String)
    Private Respuesta As DialogResult = DialogResult.OK
    Private Dialogo As Action(Of Form)
    Private WithEvents Contestador As System.Windows.Forms.Timer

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

    <SetUp()> Public Sub Limpiar()
        Dialogos.Clear()
    End Sub

    Private Sub Contestador_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Contestador.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f IsNot Nothing AndAlso Dialogo IsNot Nothing Then
            Dialogo(f)
        ElseIf f IsNot Nothing Then
            Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dialogos.Add(If(fi IsNot Nothing, CStr(fi.GetValue(f)), f.Text))
            f.DialogResult = Respuesta
        End If
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Campo(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(Nz(grid.GetRow(i).Cells(columna).Value, String.Empty))).ToList()
    End Function

    Private Function Abrir(ByVal [alias] As String) As Form
        Dim form As Form = ShellSession.OpenProgram([alias])
        Application.DoEvents()
        Assert.IsNotNull(form, [alias] & ": " & String.Join(" / ", Dialogos))
        Return form
    End Function

    <Test()> Public Sub MntoTipoDocumentoMuestraElTipoYGuardaSuDescripcion()
        Dim bo As New DcmTipoDocumento
        Dim form As SimpleMnto = DirectCast(Abrir("GDTIPODOC"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {1})
            Application.DoEvents()
            Assert.AreEqual("Planos", form.CurrentRow("DescTipoDocuemnto"))
            CollectionAssert.Contains(Campo(Control(Of Grid)(form, "GridEntidades"), "Entidad"), "Seccion")
            CollectionAssert.Contains(Campo(Control(Of Grid)(form, "GridPropiedades"), "DescPropiedad"), "Revisión")

            form.CurrentRow("DescTipoDocuemnto") = "Planos de planta"
            form.UpdateData()
            Assert.AreEqual("Planos de planta", bo.SelOnPrimaryKey(1).Rows(0)("DescTipoDocuemnto"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(1)
            dt.Rows(0)("DescTipoDocuemnto") = "Planos"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoPropiedadMuestraSusValoresYGuardaLaPropiedad()
        Dim bo As New DcmPropiedad
        Dim form As SimpleMnto = DirectCast(Abrir("GDPROP"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {1})
            Application.DoEvents()
            Assert.AreEqual("Revisión", form.CurrentRow("DescPropiedad"))
            CollectionAssert.AreEquivalent(New String() {"A", "B"}, Campo(Control(Of Grid)(form, "GridPropiedadValor"), "Valor"))

            form.CurrentRow("DescPropiedad") = "Revisión del plano"
            form.UpdateData()
            Assert.AreEqual("Revisión del plano", bo.SelOnPrimaryKey(1).Rows(0)("DescPropiedad"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(1)
            dt.Rows(0)("DescPropiedad") = "Revisión"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoDocumentosMuestraElDocumentoYSuRegistroYGuardaSuDescripcion()
        Dim bo As New DcmMaestroDocumento
        Dim form As SimpleMnto = DirectCast(Abrir("GDDOCU"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {1})
            Application.DoEvents()
            Assert.AreEqual("DOC1", form.CurrentRow("NDocumento"))
            CollectionAssert.Contains(Campo(Control(Of Grid)(form, "GridEntidades"), "Valor1"), "PRD")

            form.CurrentRow("DescDocumento") = "Plano de la nave"
            form.UpdateData()
            Assert.AreEqual("Plano de la nave", bo.SelOnPrimaryKey(1).Rows(0)("DescDocumento"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(1)
            dt.Rows(0)("DescDocumento") = "Plano de la nave de producción"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIDocumentosEncuentraElDocumentoDeLaSeccion()
        Dim form As CIMnto = DirectCast(Abrir("GDCIDOC"), CIMnto)
        Try
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cmbEntidades").Value = "Seccion"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cmbCampo1").Value = "IDSeccion"
            form.Execute()
            Application.DoEvents()
            Dim grid As Grid = form.Grid
            Dim fila As Integer = Campo(grid, "NDocumento").IndexOf("DOC1")
            Assert.That(fila, [Is].GreaterThanOrEqualTo(0), String.Join(" / ", Dialogos))
            Assert.AreEqual("PRD", grid.GetRow(fila).Cells("Valor1").Value)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    Private Function Accion(ByVal form As FormBase, ByVal nombre As String) As Cyrinex.Expertis.Engine.UI.Action
        Return form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
    End Function

    ''' <summary>
    ''' The job: a local file is entered as a document of the type Planos, which links it to a
    ''' section; the section's key is given, the file is sent to the repository folder ("Enviar a
    ''' Directorio"), and the documents query finds it by the section.
    ''' </summary>
    <Test()> Public Sub UnDocumentoSeAdjuntaAUnaSeccionSeEnviaAlRepositorioYSeEncuentra()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "gd_alta_" & Guid.NewGuid().ToString("N"))
        Dim local As String = IO.Path.Combine(carpeta, "local")
        Dim repositorio As String = IO.Path.Combine(carpeta, "repositorio")
        IO.Directory.CreateDirectory(local)
        Dim fichero As String = IO.Path.Combine(local, "organigrama.txt")
        IO.File.WriteAllText(fichero, "Organigrama de administración")
        Dim bo As New DcmMaestroDocumento
        Dim id As Object = Nothing
        Try
            Dim form As SimpleMnto = DirectCast(Abrir("GDDOCU"), SimpleMnto)
            form.AddNew()
            Application.DoEvents()
            form.CurrentRow("DescDocumento") = "Organigrama"
            form.CurrentRow("IDTipoDocumento") = 1
            form.CurrentRow("URL") = fichero
            form.CurrentRow("URLDestino") = repositorio
            form.UpdateData()
            Application.DoEvents()
            id = form.CurrentRow("IDDocumento")
            Assert.AreEqual(CInt(enumEstadoDoc.CreadoNoFirmado), Nz(form.CurrentRow("Estado"), -1), String.Join(" / ", Dialogos))

            ' The type's line linked the document to the entity Seccion by IDSeccion: the user gives its value.
            Dim entidades As Grid = Control(Of Grid)(form, "GridEntidades")
            Dim enlaces As DataTable = DirectCast(entidades.DataSource, DataTable)
            Assert.AreEqual(1, enlaces.Rows.Count)
            Assert.AreEqual("IDSeccion", enlaces.Rows(0)("Campo1"))
            enlaces.Rows(0)("Valor1") = "ADM"
            form.UpdateData()

            Accion(form, "Enviar a Directorio").ActionSub.Invoke()
            Application.DoEvents()
            Dim destino As String = IO.Path.Combine(repositorio, "organigrama.txt")
            Assert.AreEqual("Organigrama de administración", IO.File.ReadAllText(destino), String.Join(" / ", Dialogos))
            Dim guardado As DataRow = bo.SelOnPrimaryKey(id).Rows(0)
            Assert.AreEqual(destino, guardado("URLDestino"))
            Assert.AreEqual(CInt(enumEstadoDoc.Generado), CInt(guardado("Estado")))
            ShellSession.CloseForms()

            Dim ci As CIMnto = DirectCast(Abrir("GDCIDOC"), CIMnto)
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(ci, "cmbEntidades").Value = "Seccion"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(ci, "cmbCampo1").Value = "IDSeccion"
            ci.Execute()
            Application.DoEvents()
            Dim fila As Integer = Campo(ci.Grid, "Valor1").IndexOf("ADM")
            Assert.That(fila, [Is].GreaterThanOrEqualTo(0), String.Join(" / ", Dialogos))
            Assert.AreEqual("Organigrama", ci.Grid.GetRow(fila).Cells("DescDocumento").Value)
            Assert.AreEqual("Organigrama de administración", Text.Encoding.UTF8.GetString(ModGDProgramas.GetDocumentoServidor(destino)))
        Finally
            ShellSession.CloseForms()
            If id IsNot Nothing AndAlso Not IsDBNull(id) Then
                Dim ent As New DcmDocumentoEntidad
                ent.Delete(ent.Filter(New NumberFilterItem("IDDocumento", id)))
                Dim prop As New DcmDocumentoPropiedadValor
                prop.Delete(prop.Filter(New NumberFilterItem("IDDocumento", id)))
                bo.Delete(bo.SelOnPrimaryKey(id))
            End If
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    ''' <summary>
    ''' The automatic load: the files of a folder are listed with the default type Planos and the
    ''' entity Seccion; the one marked is filed as a signed document, linked to the section its name
    ''' gives (plano-ADM: ADM) and sent to the type's repository folder.
    ''' </summary>
    <Test()> Public Sub CIGDImpAutoDaDeAltaLosFicherosMarcadosYLosVinculaAlRegistroDeSuNombre()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "gd_auto_" & Guid.NewGuid().ToString("N"))
        Dim lectura As String = IO.Path.Combine(carpeta, "lectura")
        Dim repositorio As String = IO.Path.Combine(carpeta, "repositorio")
        IO.Directory.CreateDirectory(lectura)
        IO.File.WriteAllText(IO.Path.Combine(lectura, "plano-ADM.txt"), "Plano de oficinas")
        Dim tipos As New DcmTipoDocumento
        Dim tipo As DataTable = tipos.SelOnPrimaryKey(1)
        tipo.Rows(0)("URLDestino") = repositorio
        tipos.Update(tipo)
        Dim bo As New DcmMaestroDocumento
        Try
            Dim form As FormBase = DirectCast(Abrir("GDIMPAUTO"), FormBase)
            Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtDir").Text = lectura
            Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvIDTipoDocumento").Text = "1"
            Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbEntidad").Value = "Seccion"
            DirectCast(form, CIMntoBase).Execute()
            Application.DoEvents()
            Dim panel As UsrPanelPpalAuto = Control(Of UsrPanelPpalAuto)(form, "UsrPanelPpal1")
            Assert.AreEqual(1, panel.dtFicheros.Rows.Count, String.Join(" / ", Dialogos))
            Assert.AreEqual("plano-ADM", panel.dtFicheros.Rows(0)("NDocumento"))
            Assert.AreEqual("No", panel.dtFicheros.Rows(0)("Existe"))
            panel.dtFicheros.Rows(0)("Marca") = "True"

            Accion(form, "Importar Documentos").ActionSub.Invoke()
            Application.DoEvents()
            CollectionAssert.Contains(Dialogos, "Traspaso finalizado correctamente.")
            Dim alta As DataTable = bo.Filter(New StringFilterItem("DescDocumento", "plano-ADM"))
            Assert.AreEqual(1, alta.Rows.Count)
            Assert.AreEqual(CInt(enumEstadoDoc.CreadoFirmado), CInt(alta.Rows(0)("Estado")))
            Dim enlace As DataTable = New DcmDocumentoEntidad().Filter(New NumberFilterItem("IDDocumento", alta.Rows(0)("IDDocumento")))
            Assert.IsTrue(enlace.Rows.Cast(Of DataRow)().Any(Function(r) r("Entidad") = "Seccion" AndAlso r("Campo1") = "IDSeccion" AndAlso Nz(r("Valor1"), "") = "ADM"))
            Assert.AreEqual("Plano de oficinas", IO.File.ReadAllText(IO.Path.Combine(repositorio, "plano-ADM.txt")))
        Finally
            ShellSession.CloseForms()
            Dim altas As DataTable = bo.Filter(New StringFilterItem("DescDocumento", "plano-ADM"))
            For Each r As DataRow In altas.Rows
                Dim ent As New DcmDocumentoEntidad
                ent.Delete(ent.Filter(New NumberFilterItem("IDDocumento", r("IDDocumento"))))
                Dim prop As New DcmDocumentoPropiedadValor
                prop.Delete(prop.Filter(New NumberFilterItem("IDDocumento", r("IDDocumento"))))
            Next
            bo.Delete(altas)
            tipo = tipos.SelOnPrimaryKey(1)
            tipo.Rows(0)("URLDestino") = DBNull.Value
            tipos.Update(tipo)
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

    ''' <summary>The documents search finds the seeded plan by a word of its title.</summary>
    <Test()> Public Sub CISearchDocuEncuentraElDocumentoPorSuTitulo()
        Dim form As CIMntoBase = DirectCast(Abrir("GDSEARCH"), CIMntoBase)
        Try
            Dim panel As UsrPanelPpal = Control(Of UsrPanelPpal)(form, "UsrPanelPpal2")
            panel.txtTitulo.Text = "nave"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.Contains(Campo(panel.Grid, "NDocumento"), "DOC1", String.Join(" / ", Dialogos))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' A screen's "Vincular documentos" for the section ADM: the documents search opens for it,
    ''' finds the plan by its title and links the checked one to the section.
    ''' </summary>
    <Test()> Public Sub VincularDocumentosEnlazaLosMarcadosAlRegistro()
        Dim seccion As DataTable = New Cyrinex.Expertis.Business.Negocio.Seccion().SelOnPrimaryKey("ADM")
        Dim enlaces As New DcmDocumentoEntidad
        Try
            Dim vincular As New Cyrinex.Expertis.Application.ERP.GlobalActions.clsVinculaDocumentoGD
            vincular.VinculaDocumentos("Seccion", seccion)
            Application.DoEvents()
            Dim form As CIMntoBase = Application.OpenForms.OfType(Of CIMntoBase)().Last()
            Dim panel As UsrPanelPpal = Control(Of UsrPanelPpal)(form, "UsrPanelPpal2")
            panel.txtTitulo.Text = "nave"
            form.Execute()
            Application.DoEvents()
            Dim fila As Integer = Campo(panel.Grid, "NDocumento").IndexOf("DOC1")
            Assert.That(fila, [Is].GreaterThanOrEqualTo(0), String.Join(" / ", Dialogos))
            panel.Grid.CheckRecord(fila)

            Respuesta = DialogResult.Yes
            Accion(form, "Vincular a Origen").ActionSub.Invoke()
            Application.DoEvents()
            CollectionAssert.Contains(Dialogos, "Proceso finalizado correctamente.")
            Dim vinculos As DataTable = enlaces.Filter(New NumberFilterItem("IDDocumento", 1))
            Assert.IsTrue(vinculos.Rows.Cast(Of DataRow)().Any(Function(r) r("Entidad") = "Seccion" AndAlso r("Campo1") = "IDSeccion" AndAlso Nz(r("Valor1"), "") = "ADM"))
        Finally
            Respuesta = DialogResult.OK
            ShellSession.CloseForms()
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDDocumento", 1))
            f.Add(New StringFilterItem("Valor1", "ADM"))
            enlaces.Delete(enlaces.Filter(f))
        End Try
    End Sub

    ''' <summary>
    ''' A screen's "Alta de documentos" for the section ADM: the entry dialog proposes the entity's
    ''' default type (Planos); with a local file and a repository folder, accepting sends the file to
    ''' the repository and files the document linked to the section.
    ''' </summary>
    <Test()> Public Sub AltaDeDocumentosAdjuntaElFicheroAlRegistro()
        Dim carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "gd_altadlg_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        Dim fichero As String = IO.Path.Combine(carpeta, "normas.txt")
        IO.File.WriteAllText(fichero, "Normas internas")
        Dim repositorio As String = IO.Path.Combine(carpeta, "repositorio")
        Dim tipoPropuesto As String = Nothing
        Dim bo As New DcmMaestroDocumento
        Try
            Dialogo = Sub(f As Form)
                          If TypeOf f Is FrmAltaDocumento AndAlso tipoPropuesto Is Nothing Then
                              tipoPropuesto = Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(f, "AdvIDTipoDocumento").Text
                              Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "txtURL").Text = fichero
                              Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "txtDescDocumento").Text = "Normas internas"
                              Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "txtURLDestino").Text = repositorio
                              f.BeginInvoke(New MethodInvoker(Sub() Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "CmbAceptar").PerformClick()))
                          Else
                              Dialogos.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)))
                              f.DialogResult = DialogResult.No
                          End If
                      End Sub
            Dim seccion As DataTable = New Cyrinex.Expertis.Business.Negocio.Seccion().SelOnPrimaryKey("ADM")
            Dim alta As New Cyrinex.Expertis.Application.ERP.GlobalActions.ClsAltaDocumentosGD
            alta.AltaDocumentos("Seccion", seccion)
            Application.DoEvents()

            Assert.AreEqual("1", tipoPropuesto)
            Assert.AreEqual("Normas internas", IO.File.ReadAllText(IO.Path.Combine(repositorio, "normas.txt")), String.Join(" / ", Dialogos))
            Dim docs As DataTable = bo.Filter(New StringFilterItem("DescDocumento", "Normas internas"))
            Assert.AreEqual(1, docs.Rows.Count, String.Join(" / ", Dialogos))
            Dim vinculos As DataTable = New DcmDocumentoEntidad().Filter(New NumberFilterItem("IDDocumento", docs.Rows(0)("IDDocumento")))
            Assert.IsTrue(vinculos.Rows.Cast(Of DataRow)().Any(Function(r) r("Entidad") = "Seccion" AndAlso Nz(r("Valor1"), "") = "ADM"), String.Join(" / ", Dialogos))
        Finally
            Dialogo = Nothing
            ShellSession.CloseForms()
            Dim docs As DataTable = bo.Filter(New StringFilterItem("DescDocumento", "Normas internas"))
            For Each r As DataRow In docs.Rows
                Dim ent As New DcmDocumentoEntidad
                ent.Delete(ent.Filter(New NumberFilterItem("IDDocumento", r("IDDocumento"))))
                Dim prop As New DcmDocumentoPropiedadValor
                prop.Delete(prop.Filter(New NumberFilterItem("IDDocumento", r("IDDocumento"))))
            Next
            bo.Delete(docs)
            IO.Directory.Delete(carpeta, True)
        End Try
    End Sub

End Class
