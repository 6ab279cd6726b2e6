' 136 BodegaImportacionDatos (Bodega > Importación): wine items read from a sheet are checked and
' coded row by row by their type's coding scheme (077 Articulo.CodificarArticulo), then saved with
' their wine columns. The sheet itself is read through OleDb's Jet/ACE drivers, which can't be had
' here, so the tests lay the read rows in the grid as the reading leaves them.
<TestFixture()> Public Class BodegaImportacionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The rows as ImportarDatosExcel leaves them: Error, code and description first, then the sheet's columns.</summary>
    Private Shared Sub Leidos(ByVal form As CIMnto, ByVal ParamArray filas()() As String)
        Dim columnas As String() = {"Error", "IDArticulo", "DescArticulo", "IDTipo", "IDFamilia", "IDAnada", "IDMarcaComercial"}
        Dim dt As New DataTable
        form.Grid.Columns.Clear()
        For Each c As String In columnas
            dt.Columns.Add(c)
            form.Grid.RootTable.Columns.Add(c, ColumnType.Text, EditType.NoEdit)
        Next
        For Each f As String() In filas
            dt.Rows.Add(New Object() {"", "", ""}.Concat(f).ToArray())
        Next
        form.Grid.DataSource = dt
        Application.DoEvents()
    End Sub

    Private Shared Function Guardar(ByVal form As CIMnto) As Janus.Windows.UI.CommandBars.UICommand
        Return form.ExecuteActions.Commands("Importar datos")
    End Function

    ''' <summary>A sheet's wine item is coded family-vintage and described by them, and imported with its vintage and trade mark.</summary>
    <Test()> Public Sub ImportacionCodificaYGuardaElArticuloDeVino()
        Dim bo As New Articulo
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGIMPORTART"), CIMnto)
        Try
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.False, Guardar(form).Enabled, "nothing to save before a check")
            Leidos(form, New String() {"V136", "TIN136", "2024", "M136"})
            Pantallas.Accion(form, "Chequear datos", Function(f, t) DialogResult.OK)
            Dim fila As DataRow = DirectCast(form.Grid.DataSource, DataTable).Rows(0)
            Assert.AreEqual("", fila("Error"))
            Assert.AreEqual("TIN136-2024", fila("IDArticulo"))
            Assert.AreEqual("Tinto 2024", fila("DescArticulo"))
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.True, Guardar(form).Enabled)
            Dim textos As List(Of String) = Pantallas.Accion(form, "Importar datos", Function(f, t) DialogResult.OK)
            CollectionAssert.Contains(textos, "Proceso concluido")
            Dim art As DataTable = bo.SelOnPrimaryKey("TIN136-2024")
            Assert.AreEqual(1, art.Rows.Count)
            Assert.AreEqual("Tinto 2024", art.Rows(0)("DescArticulo"))
            Assert.AreEqual("2024", art.Rows(0)("IDAnada"))
            Assert.AreEqual("M136", art.Rows(0)("IDMarcaComercial"))
        Finally
            Pantallas.Cerrar()
            Dim art As DataTable = bo.SelOnPrimaryKey("TIN136-2024")
            If art.Rows.Count > 0 Then bo.Delete(art)
        End Try
    End Sub

    ''' <summary>A row naming an unknown trade mark shows its error and keeps the import from being saved.</summary>
    <Test()> Public Sub UnaMarcaDesconocidaImpideGuardar()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGIMPORTART"), CIMnto)
        Try
            Leidos(form, New String() {"V136", "TIN136", "2024", "M136"}, New String() {"V136", "TIN136", "2025", "NOEXISTE"})
            Pantallas.Accion(form, "Chequear datos", Function(f, t) DialogResult.OK)
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Assert.AreEqual("", dt.Rows(0)("Error"))
            Assert.AreEqual("Marca Comercial incorrecta", dt.Rows(1)("Error"))
            Assert.IsTrue(form.Grid.Columns("Error").Visible)
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.False, Guardar(form).Enabled)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' Checked again once the duplicated row is put right, the row it duplicated is not compared with
    ''' the code the later row had in the previous check.
    ''' </summary>
    <Test()> Public Sub ChequearTrasCorregirUnDuplicadoNoMarcaLaFilaAnterior()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGIMPORTART"), CIMnto)
        Try
            Leidos(form, New String() {"V136", "TIN136", "2024", "M136"}, New String() {"V136", "TIN136", "2024", "M136"})
            Pantallas.Accion(form, "Chequear datos", Function(f, t) DialogResult.OK)
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Assert.AreEqual("", dt.Rows(0)("Error"))
            Assert.AreEqual("El Código está duplicado", dt.Rows(1)("Error"))
            dt.Rows(1)("IDAnada") = "2025"
            Pantallas.Accion(form, "Chequear datos", Function(f, t) DialogResult.OK)
            Assert.AreEqual("", dt.Rows(0)("Error"))
            Assert.AreEqual("", dt.Rows(1)("Error"))
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.True, Guardar(form).Enabled)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' A scheme's counter part shows the counter's next number while checking and takes it for good
    ''' when asked to; a part without value leaves "?" in the code.
    ''' </summary>
    <Test()> Public Sub ElContadorDelCodigoSoloAvanzaAlTomarloYUnaParteVaciaDejaInterrogantes()
        Dim ficha As DataTable = New Articulo().AddNewForm()
        ficha.Rows(0)("IDAnada") = "2024"
        Dim codificar = Function(actualizar As Boolean) As Articulo.DataCodifReturn
                            Dim d As New Articulo.DataCodifArt("V136", "TIN136", "", Nothing, ficha, "C136K")
                            d.UpdateContador = actualizar
                            Return ExpertisApp.ExecuteTask(Of Articulo.DataCodifArt, Articulo.DataCodifReturn)(AddressOf Articulo.CodificarArticulo, d)
                        End Function
        Dim contador As New Cyrinex.Expertis.Business.General.Contador
        Try
            Assert.AreEqual("K0007/2024", codificar(False).IDArticulo)
            Assert.AreEqual("K0007/2024", codificar(False).IDArticulo, "only shown")
            Assert.AreEqual("K0007/2024", codificar(True).IDArticulo)
            Assert.AreEqual("K0008/2024", codificar(False).IDArticulo, "taken")
            ficha.Rows(0)("IDAnada") = DBNull.Value
            Assert.AreEqual("K0008/????", codificar(False).IDArticulo)
        Finally
            Dim dt As DataTable = contador.SelOnPrimaryKey("C136")
            dt.Rows(0)("Contador") = 7
            contador.Update(dt)
        End Try
    End Sub

End Class
