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

    ' "Leer Fichero Solid" (the equivalences' action): a Solid file made here is read and its items
    ' created, with the component's quantity, a characteristic's value and a document; the root
    ' item's Solid file (GenerarFicheroXML, what "Exportar Fichero Solid" writes) gives them back.
    <Test()> Public Sub LeerFicheroSolidCreaElConjuntoYSeExportaDeVuelta()
        Dim fichero As String = IO.Path.Combine(IO.Path.GetTempPath(), "sld_" & Guid.NewGuid().ToString("N") & ".xml")
        IO.File.WriteAllText(fichero, "<Assembly><Part PartNumber=""SLD-A"" Description=""Conjunto Solid"">" &
            "<Property Name=""SLDC"" Description=""Color Solid"" Value=""Rojo""/><Document File=""sld-a.pdf"" Title=""Plano SLD-A""/>" &
            "<Part><PartNumber>SLD-B</PartNumber><Description>Pieza Solid</Description><Quantity>2.5</Quantity></Part></Part></Assembly>")
        Dim form As FormBase = DirectCast(ShellSession.OpenProgram("SLDEQUIVALENCIAS"), FormBase)
        Try
            Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".LeerFicheroSolid"))
            Dim textos As New List(Of String)
            Dim fallo As Exception = Nothing
            Pantallas.Responder(Sub()
                                    Try
                                        accion.Execute(form.EntityName, Guid.Empty, Nothing)
                                    Catch ex As Exception
                                        fallo = ex
                                    End Try
                                End Sub, Function(f As Form) Elegir(f, fichero, textos))
            Assert.AreEqual("Proceso Completado", textos.First(), String.Join(" | ", textos))
            ' It ends opening the items' screen on the root item: no part of the program holds that screen.
            StringAssert.Contains("MARTICULO", fallo.Message)

            Assert.AreEqual("Pieza Solid", New Cyrinex.Expertis.Business.Negocio.Articulo().SelOnPrimaryKey("SLD-B").Rows(0)("DescArticulo"))
            Dim xml As String = ExpertisApp.ExecuteTask(Of String, Cyrinex.Expertis.Business.Solid.Integracion.DataResultGenerarFicheroXML)(AddressOf Cyrinex.Expertis.Business.Solid.Integracion.GenerarFicheroXML, "SLD-A").xml
            Dim doc As Xml.XmlDocument = DirectCast(New Xml.Serialization.XmlSerializer(GetType(Xml.XmlDocument)).Deserialize(New IO.StringReader(xml)), Xml.XmlDocument)
            Dim raiz As Xml.XmlElement = doc.DocumentElement
            Assert.AreEqual("Conjunto Solid", raiz.GetAttribute("Description"))
            Assert.AreEqual("2.5", raiz.SelectSingleNode("*[@PartNumber='SLD-B']/@Quantity").Value)
            Assert.AreEqual("Rojo", raiz.SelectSingleNode("Property[@Name='SLDC']/@Value").Value)
            Assert.AreEqual("sld-a.pdf", raiz.SelectSingleNode("Document[@Title='Plano SLD-A']/@File").Value)
        Finally
            IO.File.Delete(fichero)
            For Each sql As String In {"DELETE FROM tbArticuloEstructura WHERE IDArticulo = 'SLD-A'", "DELETE FROM tbArticuloCaracteristica WHERE IDArticulo = 'SLD-A'",
                                       "DELETE FROM tbMaestroCaracteristica WHERE IDCaracteristica = 'SLDC'", "DELETE FROM tbMaestroArticulo WHERE IDArticulo IN ('SLD-A', 'SLD-B')",
                                       "DELETE FROM tbDcmMaestroDocumento WHERE IDDocumento IN (SELECT IDDocumento FROM tbDcmDocumentoEntidad WHERE Valor1 = 'SLD-A')",
                                       "DELETE FROM tbDcmDocumentoEntidad WHERE Valor1 = 'SLD-A'"}
                Using Expertis.TestSupport.TestSession.EnterCall()
                    Cyrinex.Expertis.Engine.DAL.AdminData.Execute(sql, Cyrinex.Expertis.Engine.DAL.ExecuteCommand.ExecuteNonQuery, False)
                End Using
            Next
            Pantallas.Cerrar()
        End Try
    End Sub

    ' "Incorporar en Obra" (the items' state query's action) on a ticked item: a project of the item,
    ' its components the works, opened in the projects' screen (MGEO).
    <Test()> Public Sub IncorporarEnObraAbreElProyectoDelArticulo()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIESTADOARTICULOS"), CIMnto)
        Dim obras As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
        Try
            form.Execute()
            form.CheckRecord(Pantallas.Campo(form.Grid, "IDArticulo").IndexOf("A4-MESA"))
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "Incorporar en Obra").PerformClick(), DialogResult.OK)
            CollectionAssert.AreEqual({"Proceso Completado"}, textos)

            Dim obra As DataTable = obras.Filter(New StringFilterItem("NObra", "A4-MESA"))
            Assert.AreEqual(1, obra.Rows.Count)
            Assert.AreEqual(2, BusinessHelper.CreateBusinessObject("ObraTrabajo").Filter(New NumberFilterItem("IDObra", obra.Rows(0)("IDObra"))).Rows.Count)
            Dim mgeo As Form = ShellSession.Shell.MdiChildren.Single(Function(f) f.GetType().Name = "MntoObras")
            Assert.AreEqual("A4-MESA", Pantallas.Control(Of Control)(mgeo, "txtNObra").Text)
        Finally
            Pantallas.Cerrar()
            Using Expertis.TestSupport.TestSession.EnterCall()
                Cyrinex.Expertis.Engine.DAL.AdminData.Execute("DELETE FROM tbObraTrabajo WHERE IDObra IN (SELECT IDObra FROM tbObraCabecera WHERE NObra = 'A4-MESA')", Cyrinex.Expertis.Engine.DAL.ExecuteCommand.ExecuteNonQuery, False)
                Cyrinex.Expertis.Engine.DAL.AdminData.Execute("DELETE FROM tbObraCabecera WHERE NObra = 'A4-MESA'", Cyrinex.Expertis.Engine.DAL.ExecuteCommand.ExecuteNonQuery, False)
            End Using
        End Try
    End Sub

    ''' <summary>The open file dialog gets the file and its Open button; any other dialog is answered OK and its text kept.</summary>
    Private Shared Function Elegir(ByVal f As Form, ByVal fichero As String, ByVal textos As List(Of String)) As DialogResult
        Dim nombre As System.Windows.Forms.ComboBox = Controles(f).OfType(Of System.Windows.Forms.ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        If nombre IsNot Nothing AndAlso f.AcceptButton IsNot Nothing Then
            nombre.Text = fichero
            f.AcceptButton.PerformClick()
            Return DialogResult.None
        End If
        Dim campo As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        textos.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
        Return DialogResult.OK
    End Function

    Private Shared Function Controles(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(h) {h}.Concat(Controles(h)))
    End Function

    ''' <summary>
    ''' A file's errors are met on reading (an element of an item outside any, an item with no code),
    ''' and an item the program refuses (no description) is logged, not created.
    ''' </summary>
    <Test()> Public Sub LosErroresDelFicheroSeRecogenEnSuLog()
        Dim leido As Cyrinex.Expertis.Business.Solid.Integracion.DataFicheroSolid = ExpertisApp.ExecuteTask(Of String, Cyrinex.Expertis.Business.Solid.Integracion.DataFicheroSolid)(AddressOf Cyrinex.Expertis.Business.Solid.Integracion.CrearArticulosEstructurasXML,
            "<Assembly><Document File=""x.pdf"" Title=""x""/><Part PartNumber=""""/></Assembly>")
        Assert.AreEqual(2, leido.Log.Errors.Length)

        leido = ExpertisApp.ExecuteTask(Of String, Cyrinex.Expertis.Business.Solid.Integracion.DataFicheroSolid)(AddressOf Cyrinex.Expertis.Business.Solid.Integracion.CrearArticulosEstructurasXML, "<Part PartNumber=""SLD-C""/>")
        Assert.AreEqual(0, leido.Log.Errors.Length)
        Dim datos As New Cyrinex.Expertis.Business.Solid.Integracion.DataCrearArticulos(leido.Articulos, leido.ArticuloEstructura, leido.Caracteristicas, leido.ArticuloCaracteristicaValor, leido.ArticuloDocumento)
        Dim log As Cyrinex.Expertis.Business.General.LogProcess = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Solid.Integracion.DataCrearArticulos, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf Cyrinex.Expertis.Business.Solid.Integracion.CrearArticulosEstructuras, datos)
        Assert.AreEqual("SLD-C", log.Errors.Single().Elements)
        Assert.AreEqual(0, New Cyrinex.Expertis.Business.Negocio.Articulo().SelOnPrimaryKey("SLD-C").Rows.Count)
    End Sub

End Class
