' 005 Bodega, its first screens: the winery's masters (Bodega > Maestros) and the harvests
' (Bodega > Vendimia), each opened from its menu item; the harvest's creation and its payment terms.
<TestFixture()> Public Class BodegaMaestrosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>
    ''' Opens the grid program from its menu item, checks that the seeded row shows, adds a row
    ''' through the grid's data and saves it with the form; the row as its business object reads it.
    ''' </summary>
    Private Function GuardarFila(ByVal [alias] As String, ByVal clave As String, ByVal sembrado As Object, ByVal valores As Dictionary(Of String, Object), ByVal entidad As BusinessHelper) As DataRow
        Dim form As GridMnto = DirectCast(Pantallas.Abrir([alias]), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, clave), CStr(sembrado))
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            For Each kv As KeyValuePair(Of String, Object) In valores
                r(kv.Key) = kv.Value
            Next
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim saved As DataTable = entidad.SelOnPrimaryKey(valores(clave))
            Assert.AreEqual(1, saved.Rows.Count, [alias] & ": " & CStr(valores(clave)))
            Return saved.Rows(0)
        Finally
            Pantallas.Cerrar()
        End Try
    End Function

    Private Shared Sub Borrar(ByVal entidad As BusinessHelper, ByVal clave As Object)
        Dim dt As DataTable = entidad.SelOnPrimaryKey(clave)
        If dt.Rows.Count > 0 Then entidad.Delete(dt)
    End Sub

    <Test()> Public Sub VariedadesMuestraLasVariedadesConSuTipoYEspecieYGuardaUna()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGVARIEDAD"), GridMnto)
        Try
            Dim grid As Janus.Windows.GridEX.GridEX = form.Grid
            CollectionAssert.Contains(Pantallas.Columna(grid, "IDVariedad"), "B005TEM")
            ' Its Load lists the grape types and the species the varieties belong to.
            Dim tipos As Janus.Windows.GridEX.GridEXValueListItemCollection = grid.RootTable.Columns("TipoVariedad").ValueList
            Assert.AreEqual("Blanca", (From i As Janus.Windows.GridEX.GridEXValueListItem In tipos Where CInt(i.Value) = BdgTipoVariedad.Blanca Select i.Text).Single())
            Dim especies As DataTable = DirectCast(grid.DropDowns("DropDownEspecie").DataSource, DataTable)
            CollectionAssert.Contains((From r As DataRow In especies.Rows Select CStr(r("IDEspecie"))).ToList(), "B005VID")
        Finally
            Pantallas.Cerrar()
        End Try
        Try
            Dim r As DataRow = GuardarFila("BDGVARIEDAD", "IDVariedad", "B005VIU",
                New Dictionary(Of String, Object) From {{"IDVariedad", "B005GAR"}, {"DescVariedad", "Garnacha"}, {"TipoVariedad", BdgTipoVariedad.Tinta}, {"IDEspecie", "B005VID"}}, New BdgVariedad)
            Assert.AreEqual("Garnacha", r("DescVariedad"))
            Assert.AreEqual(CInt(BdgTipoVariedad.Tinta), CInt(r("TipoVariedad")))
        Finally
            Borrar(New BdgVariedad, "B005GAR")
        End Try
    End Sub

    <Test()> Public Sub TiposDeVinedoMuestraLosTiposYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGTIPOVINEDO", "IDTipoViñedo", "B005ESP",
                New Dictionary(Of String, Object) From {{"IDTipoViñedo", "B005PAR"}, {"DescTipoViñedo", "Parral"}}, New BdgTipoVinedo)
            Assert.AreEqual("Parral", r("DescTipoViñedo"))
        Finally
            Borrar(New BdgTipoVinedo, "B005PAR")
        End Try
    End Sub

    <Test()> Public Sub MarcosMuestraLosMarcosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGMARCO", "IDMarco", "B005M3",
                New Dictionary(Of String, Object) From {{"IDMarco", "B005M2"}, {"DescMarco", "2,5 x 1 m"}}, New BdgMarco)
            Assert.AreEqual("2,5 x 1 m", r("DescMarco"))
        Finally
            Borrar(New BdgMarco, "B005M2")
        End Try
    End Sub

    <Test()> Public Sub MaderasMuestraLasMaderasYGuardaUna()
        Try
            Dim r As DataRow = GuardarFila("BDGMADERA", "IDMadera", "B005FR",
                New Dictionary(Of String, Object) From {{"IDMadera", "B005CAS"}, {"DescMadera", "Castaño"}}, New BdgMadera)
            Assert.AreEqual("Castaño", r("DescMadera"))
        Finally
            Borrar(New BdgMadera, "B005CAS")
        End Try
    End Sub

    <Test()> Public Sub TostadosMuestraLosTostadosYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGTOSTADO", "IDTostado", "B005MED",
                New Dictionary(Of String, Object) From {{"IDTostado", "B005ALT"}, {"DescTostado", "Tostado alto"}}, New BdgTostado)
            Assert.AreEqual("Tostado alto", r("DescTostado"))
        Finally
            Borrar(New BdgTostado, "B005ALT")
        End Try
    End Sub

    <Test()> Public Sub ColoresDeVinoMuestraLosColoresYGuardaUno()
        Try
            Dim r As DataRow = GuardarFila("BDGCOLORVINO", "IDColorVino", "B005TIN",
                New Dictionary(Of String, Object) From {{"IDColorVino", "B005ROS"}, {"DescColorVino", "Rosado"}, {"TipoVariedad", BdgTipoVariedad.Tinta}}, New BdgColorVino)
            Assert.AreEqual("Rosado", r("DescColorVino"))
        Finally
            Borrar(New BdgColorVino, "B005ROS")
        End Try
    End Sub

    <Test()> Public Sub CategoriasDeVinoMuestraLasCategoriasYGuardaUna()
        Try
            Dim r As DataRow = GuardarFila("BDGCATEGORIAVINO", "IDCategoriaVino", "B005CRI",
                New Dictionary(Of String, Object) From {{"IDCategoriaVino", "B005RES"}, {"DescCategoriaVino", "Reserva"}}, New BdgCategoriaVino)
            Assert.AreEqual("Reserva", r("DescCategoriaVino"))
        Finally
            Borrar(New BdgCategoriaVino, "B005RES")
        End Try
    End Sub

    <Test()> Public Sub GruposMuestraLosGruposYGuardaUnoConSusTarifas()
        Try
            Dim r As DataRow = GuardarFila("BDGGRUPO", "IDGrupo", "B005G1",
                New Dictionary(Of String, Object) From {{"IDGrupo", "B005G2"}, {"DescGrupo", "Socios"}, {"IDTarifaT", "B005T"}, {"IDTarifaB", "B005B"}}, New BdgGrupo)
            Assert.AreEqual("B005T", r("IDTarifaT"))
        Finally
            Borrar(New BdgGrupo, "B005G2")
        End Try
    End Sub

    <Test()> Public Sub VendimiasMuestraLasVendimiasYGuardaUna()
        Try
            Dim r As DataRow = GuardarFila("BDGVENDIMIA", "Vendimia", 2024,
                New Dictionary(Of String, Object) From {{"Vendimia", 2019}, {"RdtoxHaT", 6000}, {"RdtoxHaB", 8000}, {"RdtoT", 100}, {"RdtoB", 100}}, New Cyrinex.Expertis.Business.Bodega.BdgVendimia)
            Assert.AreEqual(6000, CDbl(r("RdtoxHaT")))
        Finally
            Borrar(New Cyrinex.Expertis.Business.Bodega.BdgVendimia, 2019)
        End Try
    End Sub

    ''' <summary>
    ''' The action "Crear Vendimia": its dialog starts from the latest harvest; the next harvest created
    ''' from it copies its articles and tariffs with the yields typed and becomes the latest. A second
    ''' creation of the same harvest is refused.
    ''' </summary>
    <Test()> Public Sub CrearVendimiaCopiaLaUltimaConLosRendimientosNuevos()
        Dim bo As New Cyrinex.Expertis.Business.Bodega.BdgVendimia
        Dim ultima As Integer = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVendimia.UltimaVendimia, New Object)
        Dim nueva As Integer = ultima + 1
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGVENDIMIA"), GridMnto)
        Try
            Dim origen As String = Nothing
            Dim crear As Func(Of Form, String, DialogResult) =
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmVendimiaCrear Then
                        origen = Pantallas.Campo(Of Control)(f, "fwiVendimiaOrigen").Text
                        Pantallas.Campo(Of Control)(f, "fwiVendimia").Text = CStr(nueva)
                        Pantallas.Campo(Of Control)(f, "fwiRdtoxHaT").Text = "7000"
                        Pantallas.Campo(Of Control)(f, "fwiRdtoxHaB").Text = "9500"
                        Pantallas.Campo(Of Control)(f, "fwiRdtoT").Text = "90"
                        Pantallas.Campo(Of Control)(f, "fwiRdtoB").Text = "80"
                        Pantallas.Campo(Of System.Windows.Forms.Button)(f, "cmdAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function
            Dim textos As List(Of String) = Pantallas.Accion(form, "Crear Vendimia", crear)
            Assert.AreEqual(CStr(ultima), origen)
            Dim desde As DataRow = bo.SelOnPrimaryKey(ultima).Rows(0)
            Dim creada As DataTable = bo.SelOnPrimaryKey(nueva)
            Assert.AreEqual(1, creada.Rows.Count, String.Join(" | ", textos))
            Assert.AreEqual(7000, CDbl(creada.Rows(0)("RdtoxHaT")))
            Assert.AreEqual(80, CDbl(creada.Rows(0)("RdtoB")))
            Assert.AreEqual(desde("IDTarifaT"), creada.Rows(0)("IDTarifaT"))
            Assert.AreEqual(desde("IDArticuloB"), creada.Rows(0)("IDArticuloB"))
            Assert.AreEqual(nueva, ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVendimia.UltimaVendimia, New Object))

            ' The harvest exists now: its creation fails and the dialog's error reaches the screen.
            Dim ex As Exception = Assert.Catch(Sub() Pantallas.Accion(form, "Crear Vendimia", crear))
            StringAssert.Contains("La Vendimia " & nueva & " ya existe", ex.Message)
        Finally
            Pantallas.Cerrar()
            Borrar(bo, nueva)
        End Try
    End Sub

    ''' <summary>The harvest's button column opens its payment terms; a term added there is saved with its number.</summary>
    <Test()> Public Sub VencimientosDeLaVendimiaSeGuardanConSuNumero()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGVENDIMIA"), GridMnto)
        Dim vto As New BdgVendimiaVto
        Try
            form.Grid.Row = Pantallas.Fila(form.Grid, "Vendimia", "2024")
            Dim vistos As Integer = -1
            Dim abrirVtos As System.Action = Sub() GetType(Janus.Windows.GridEX.GridEX).GetMethod("OnColumnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Grid, New Object() {New Janus.Windows.GridEX.ColumnActionEventArgs(form.Grid.RootTable.Columns("Vtos"))})
            Dim responder As Func(Of Form, String, DialogResult) =
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmVendimiaVtos Then
                        Dim g As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "Grid1")
                        Dim data As DataTable = DirectCast(g.DataSource, DataTable)
                        vistos = data.Rows.Count
                        Dim r As DataRow = data.NewRow()
                        r("Vendimia") = 2024
                        r("Fecha") = New Date(2025, 6, 1)
                        r("DescVto") = "Liquidación final"
                        r("TipoVto") = BdgTipoVto.Uva
                        r("Facturado") = False
                        data.Rows.Add(r)
                        Pantallas.Campo(Of System.Windows.Forms.Button)(f, "cmdAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function
            Pantallas.Responder(abrirVtos, responder)
            Assert.AreEqual(2, vistos)
            Dim f2 As New Filter
            f2.Add(New StringFilterItem("DescVto", "Liquidación final"))
            Dim saved As DataTable = vto.Filter(f2)
            Assert.AreEqual(1, saved.Rows.Count)
            Assert.Greater(CInt(saved.Rows(0)("IDVendimiaVto")), 0)
            Assert.AreEqual(2024, CInt(saved.Rows(0)("Vendimia")))
        Finally
            Pantallas.Cerrar()
            Dim f3 As New Filter
            f3.Add(New StringFilterItem("DescVto", "Liquidación final"))
            Dim dt As DataTable = vto.Filter(f3)
            If dt.Rows.Count > 0 Then vto.Delete(dt)
        End Try
    End Sub

End Class
