' 059 Tarifa: MntoTarifa (Maestros > Comercial > Tarifas, alias MTAR) with its actions, the states
' of a tariff, the tariffs in course and the tariffs of customers; the jobs that change tariffs.
' Seeded (db/app/seed/50_059_Tarifa.sql): articles TAR-A1 (family TF1, standard price 10), TAR-A2
' (TF2, 20) and TAR-A3 (TF1, 5, not active), all of VAT 21%; tariff TGEN (A1 at 12 with Dto1 5 and
' a scale from 100 at 11, A2 at 25), TMAX of maximum priority for 2025; the counter of tariffs
' T100; customers TC01 (with TGEN) and TC02.
<TestFixture()> Public Class TarifaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

#Region " Auxiliares "

    Private Shared Function Articulo(ByVal IDTarifa As String, ByVal IDArticulo As String) As DataRow
        Dim dt As DataTable = New TarifaArticulo().SelOnPrimaryKey(IDTarifa, IDArticulo)
        Return If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
    End Function

    Private Shared Function Escalas(ByVal IDTarifa As String) As DataTable
        Return New TarifaArticuloLinea().Filter(New StringFilterItem("IDTarifa", IDTarifa))
    End Function

    ''' <summary>A tariff in euros with the articles and prices given (IDArticulo, Precio, ...).</summary>
    Private Shared Sub CrearTarifa(ByVal IDTarifa As String, ByVal ParamArray precios() As Object)
        Dim t As New Tarifa
        Dim cab As DataTable = t.AddNew()
        cab.Rows.Add(cab.NewRow())
        cab.Rows(0)("IDTarifa") = IDTarifa
        cab.Rows(0)("DescTarifa") = "Tarifa de prueba"
        cab.Rows(0)("IDMoneda") = "EUR"
        t.Update(cab)
        Dim ta As New TarifaArticulo
        Dim dt As DataTable = ta.AddNew()
        For i As Integer = 0 To precios.Length - 1 Step 2
            Dim dr As DataRow = dt.NewRow()
            dr("IDTarifa") = IDTarifa
            dr("IDArticulo") = precios(i)
            dr("Precio") = precios(i + 1)
            dt.Rows.Add(dr)
        Next
        If dt.Rows.Count > 0 Then ta.Update(dt)
    End Sub

    ''' <summary>Deletes a tariff with its articles and scales.</summary>
    Private Shared Sub Borrar(ByVal IDTarifa As String)
        Dim l As New TarifaArticuloLinea
        l.Delete(Escalas(IDTarifa))
        Dim ta As New TarifaArticulo
        ta.Delete(ta.Filter(New StringFilterItem("IDTarifa", IDTarifa)))
        Dim t As New Tarifa
        t.Delete(t.SelOnPrimaryKey(IDTarifa))
    End Sub

    Private Shared Function Datos(ByVal IDTarifaNew As String, ByVal IDTarifaOrigen As String) As DatosActualizacionTarifa
        Dim d As New DatosActualizacionTarifa
        d.IDTarifaNew = IDTarifaNew
        d.IDTarifaOrigen = IDTarifaOrigen
        d.DescTarifaNew = "Tarifa de prueba"
        Return d
    End Function

#End Region

    <Test()> Public Sub MntoTarifaMuestraLaTarifaConSusArticulosYGuardaUnPrecio()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTAR"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"TGEN"})
            Application.DoEvents()
            Assert.AreEqual("Tarifa general", Pantallas.Control(Of System.Windows.Forms.Control)(form, "fwiDescTarifa").Text)
            Dim articulos As Grid = Pantallas.Control(Of Grid)(form, "jngTArticulo")
            CollectionAssert.AreEquivalent(New String() {"TAR-A1", "TAR-A2"}, Pantallas.Campo(articulos, "IDArticulo"))

            articulos.Row = Pantallas.Campo(articulos, "IDArticulo").IndexOf("TAR-A1")
            Application.DoEvents()
            Assert.AreEqual(New String() {"100"}, Pantallas.Campo(Pantallas.Control(Of Grid)(form, "jngTArticuloLinea"), "QDesde").ToArray())

            Dim data As DataTable = DirectCast(articulos.DataSource, DataTable)
            data.Select("IDArticulo = 'TAR-A2'")(0)("Precio") = 26
            form.UpdateData()
            Assert.AreEqual(26, CDbl(Articulo("TGEN", "TAR-A2")("Precio")))
        Finally
            Dim ta As New TarifaArticulo
            Dim dt As DataTable = ta.SelOnPrimaryKey("TGEN", "TAR-A2")
            dt.Rows(0)("Precio") = 25
            ta.Update(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    ' The action "Nueva Tarifa a partir de una existente": its dialog proposes the counter's code;
    ' the new tariff copies the articles and scales of the one shown, 10% cheaper, with Dto1 2.
    <Test()> Public Sub NuevaTarifaAPartirDeUnaExistenteCopiaSusPreciosCambiados()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTAR"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"TGEN"})
            Application.DoEvents()
            Dim propuesta As String = Nothing
            Dim mensajes As New List(Of String)
            Pantallas.Responder(Sub() Pantallas.Comando(form, "Nueva Tarifa a partir de una existente.").PerformClick(),
                                Function(dialogo As Form)
                                    If dialogo.GetType().Name = "FrmNuevaTarifa" Then
                                        propuesta = Pantallas.Control(Of System.Windows.Forms.Control)(dialogo, "TxtTarifaNew").Text
                                        Pantallas.Control(Of System.Windows.Forms.Control)(dialogo, "TxtDescripcionNew").Text = "Tarifa rebajada"
                                        Pantallas.Control(Of NumericTextBox)(dialogo, "NtbPrecio").Value = -10
                                        Pantallas.Control(Of NumericTextBox)(dialogo, "NtbDto1").Value = 2
                                        dialogo.BeginInvoke(New System.Action(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(dialogo, "BtnAceptar").PerformClick()))
                                        Return DialogResult.None
                                    End If
                                    mensajes.Add(dialogo.Text)
                                    Return DialogResult.Yes
                                End Function)

            Assert.AreEqual("T100", propuesta)
            Dim cab As DataRow = New Tarifa().SelOnPrimaryKey("T100").Rows(0)
            Assert.AreEqual("Tarifa rebajada", cab("DescTarifa"))
            Assert.AreEqual("TGEN", cab("IDTarifaOrigen"))
            Assert.AreEqual("EUR", cab("IDMoneda"))
            Assert.AreEqual(10.8, CDbl(Articulo("T100", "TAR-A1")("Precio")), 0.00001)
            Assert.AreEqual(2, CDbl(Articulo("T100", "TAR-A1")("Dto1")))
            Assert.AreEqual(22.5, CDbl(Articulo("T100", "TAR-A2")("Precio")), 0.00001)
            Assert.AreEqual(9.9, CDbl(Escalas("T100").Rows(0)("Precio")), 0.00001)
            Assert.AreEqual(101, CInt(New Cyrinex.Expertis.Business.General.Contador().SelOnPrimaryKey("TAR").Rows(0)("Contador")))
        Finally
            Borrar("T100")
            Dim c As New Cyrinex.Expertis.Business.General.Contador
            Dim dt As DataTable = c.SelOnPrimaryKey("TAR")
            dt.Rows(0)("Contador") = 100
            c.Update(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    ' A change of a tariff's prices touches the articles of the family given: Precio plus 10%, its
    ' VAT price, the discount given (the others kept) and the article's scales.
    <Test()> Public Sub ModificaTarifaCambiaLosPreciosDeLosArticulosDeLaFamilia()
        CrearTarifa("TTST", "TAR-A1", 12, "TAR-A2", 25)
        Try
            Dim l As New TarifaArticuloLinea
            Dim esc As DataTable = l.AddNew()
            esc.Rows.Add(esc.NewRow())
            esc.Rows(0)("IDTarifa") = "TTST" : esc.Rows(0)("IDArticulo") = "TAR-A1" : esc.Rows(0)("QDesde") = 50 : esc.Rows(0)("Precio") = 11
            l.Update(esc)
            Dim d As DatosActualizacionTarifa = Datos(Nothing, "TTST")
            d.DescTarifaNew = "Tarifa subida"
            d.IDFamilia = "TF1"
            d.IncPrecio = 10
            d.Dto2 = 3

            ExpertisApp.ExecuteTask(Of DatosActualizacionTarifa)(AddressOf Tarifa.ModificaTarifa, d)

            Dim a1 As DataRow = Articulo("TTST", "TAR-A1")
            Assert.AreEqual(13.2, CDbl(a1("Precio")), 0.00001)
            Assert.AreEqual(15.97, CDbl(a1("PVP")), 0.00001)
            Assert.AreEqual(3, CDbl(a1("Dto2")))
            Assert.AreEqual(12.1, CDbl(Escalas("TTST").Rows(0)("Precio")), 0.00001)
            Assert.AreEqual(25, CDbl(Articulo("TTST", "TAR-A2")("Precio")))
            Assert.AreEqual("Tarifa subida", New Tarifa().SelOnPrimaryKey("TTST").Rows(0)("DescTarifa"))
        Finally
            Borrar("TTST")
        End Try
    End Sub

    ' From another tariff: adding only puts the articles the tariff lacks; overwriting replaces its
    ' own too, with their scales.
    <Test()> Public Sub AñadirDesdeOtraTarifaSoloPoneLosQueFaltanYSobreescribirLosReemplaza()
        CrearTarifa("TTST", "TAR-A1", 99)
        Try
            Dim d As DatosActualizacionTarifa = Datos("TTST", "TGEN")
            d.AñadirRegATarifa = True
            ExpertisApp.ExecuteTask(Of DatosActualizacionTarifa)(AddressOf Tarifa.ModificaTarifaArticulo, d)
            Assert.AreEqual(99, CDbl(Articulo("TTST", "TAR-A1")("Precio")))
            Assert.AreEqual(25, CDbl(Articulo("TTST", "TAR-A2")("Precio")))
            Assert.AreEqual(30.25, CDbl(Articulo("TTST", "TAR-A2")("PVP")), 0.00001)
            Assert.AreEqual(0, Escalas("TTST").Rows.Count)

            ExpertisApp.ExecuteTask(Of DatosActualizacionTarifa)(AddressOf Tarifa.SobreescribirTarifas, Datos("TTST", "TGEN"))
            Assert.AreEqual(12, CDbl(Articulo("TTST", "TAR-A1")("Precio")))
            Assert.AreEqual(5, CDbl(Articulo("TTST", "TAR-A1")("Dto1")))
            Assert.AreEqual(11, CDbl(Escalas("TTST").Rows(0)("Precio")))
        Finally
            Borrar("TTST")
        End Try
    End Sub

    ' From the article master: the active articles of the type at their standard price (and its
    ' VAT price); adding the family's articles later puts the inactive one too.
    <Test()> Public Sub TarifaDelMaestroDeArticulosYArticulosAñadidosDespues()
        Try
            Dim d As DatosActualizacionTarifa = Datos("TNEW", Nothing)
            d.IDTipo = "TT"
            d.Activo = True
            Dim cab As DataTable = New Tarifa().AddNewForm()
            cab.Rows(0)("IDMoneda") = "EUR"
            d.DtNewTarifa = cab
            Dim id As String = ExpertisApp.ExecuteTask(Of DatosActualizacionTarifa, String)(AddressOf Tarifa.SobreescribirTarifasArticulo, d)

            Assert.AreEqual("TNEW", id)
            Assert.AreEqual(10, CDbl(Articulo("TNEW", "TAR-A1")("Precio")))
            Assert.AreEqual(12.1, CDbl(Articulo("TNEW", "TAR-A1")("PVP")), 0.00001)
            Assert.AreEqual(20, CDbl(Articulo("TNEW", "TAR-A2")("Precio")))
            Assert.IsNull(Articulo("TNEW", "TAR-A3"))

            ExpertisApp.ExecuteTask(Of Tarifa.DataInsertArtTar)(AddressOf Tarifa.InsertarArticulosenTarifa, New Tarifa.DataInsertArtTar("TNEW", "TT", "TF1", Nothing, False))
            Assert.AreEqual(5, CDbl(Articulo("TNEW", "TAR-A3")("Precio")))
        Finally
            Borrar("TNEW")
        End Try
    End Sub

    ' A tariff of maximum priority in force on both ends of the period, but the tariff itself.
    <Test()> Public Sub TarifasDeMaximaPrioridadDelPeriodo()
        Dim dentro As DataTable = ExpertisApp.ExecuteTask(Of Tarifa.DataGetTarifasMaximaPrioridad, DataTable)(AddressOf Tarifa.GetTarifasMaximaPrioridad,
                                      New Tarifa.DataGetTarifasMaximaPrioridad(String.Empty, New Date(2025, 3, 1), New Date(2025, 6, 30)))
        Assert.AreEqual(New String() {"TMAX"}, (From r As DataRow In dentro.Rows Select CStr(r("IDTarifa"))).ToArray())
        Dim aCaballo As DataTable = ExpertisApp.ExecuteTask(Of Tarifa.DataGetTarifasMaximaPrioridad, DataTable)(AddressOf Tarifa.GetTarifasMaximaPrioridad,
                                        New Tarifa.DataGetTarifasMaximaPrioridad(String.Empty, New Date(2024, 6, 1), New Date(2025, 3, 1)))
        Assert.AreEqual(0, aCaballo.Rows.Count)
        Dim ellaMisma As DataTable = ExpertisApp.ExecuteTask(Of Tarifa.DataGetTarifasMaximaPrioridad, DataTable)(AddressOf Tarifa.GetTarifasMaximaPrioridad,
                                         New Tarifa.DataGetTarifasMaximaPrioridad("TMAX", New Date(2025, 3, 1), New Date(2025, 6, 30)))
        Assert.AreEqual(0, ellaMisma.Rows.Count)
    End Sub

    ' Saving a tariff of maximum priority whose period another one covers asks first: No cancels.
    <Test()> Public Sub GuardarUnaTarifaDeMaximaPrioridadSolapadaPideConfirmacion()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTAR"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"TGEN"})
            Application.DoEvents()
            form.CurrentRow("MaxPrioridad") = True
            ' The dates are typed in their boxes (the boxes write them to the record).
            Pantallas.Control(Of CalendarBox)(form, "fwiFechaDesde").Value = New Date(2025, 2, 1)
            Pantallas.Control(Of CalendarBox)(form, "fwiFechaHasta").Value = New Date(2025, 3, 1)
            form.RecordsState = RecordsState.DataEditing

            Dim mensajes As List(Of String) = Pantallas.Responder(Sub() form.Ok.PerformClick(), DialogResult.No)
            Assert.AreEqual(1, mensajes.Count)
            StringAssert.StartsWith("Existen tarifas de Máxima Prioridad", mensajes(0))
            Assert.AreEqual(False, New Tarifa().SelOnPrimaryKey("TGEN").Rows(0)("MaxPrioridad"))
        Finally
            form.CancelData()
            Pantallas.Cerrar()
        End Try
    End Sub

    ' A tariff given to customers goes after theirs; a replaced one keeps its place; removed.
    <Test()> Public Sub TarifasDeClientesAsignadasSustituidasYEliminadas()
        Dim ct As New ClienteTarifa
        Try
            ExpertisApp.ExecuteTask(Of Tarifa.DatosClienteTarifa)(AddressOf Tarifa.AsignarTarifaCliente, New Tarifa.DatosClienteTarifa(New List(Of String) From {"TC01", "TC02"}, "TMAX"))
            Assert.AreEqual(1, CInt(ct.SelOnPrimaryKey("TC01", "TMAX").Rows(0)("Orden")))
            Assert.AreEqual(0, CInt(ct.SelOnPrimaryKey("TC02", "TMAX").Rows(0)("Orden")))

            ExpertisApp.ExecuteTask(Of Tarifa.DatosClienteTarifa)(AddressOf Tarifa.SustituirTarifaCliente, New Tarifa.DatosClienteTarifa(New List(Of String) From {"TC02"}, "TGEN", New List(Of String) From {"TMAX"}))
            Assert.AreEqual(0, ct.SelOnPrimaryKey("TC02", "TMAX").Rows.Count)
            Assert.AreEqual(0, CInt(ct.SelOnPrimaryKey("TC02", "TGEN").Rows(0)("Orden")))

            ExpertisApp.ExecuteTask(Of Tarifa.DatosClienteTarifa)(AddressOf Tarifa.EliminarTarifaCliente, New Tarifa.DatosClienteTarifa(New List(Of String) From {"TC01", "TC02"}, "TMAX"))
            Assert.AreEqual(0, ct.SelOnPrimaryKey("TC01", "TMAX").Rows.Count)
            Assert.AreEqual(1, ct.SelOnPrimaryKey("TC01", "TGEN").Rows.Count)
        Finally
            For Each k As String() In New String()() {New String() {"TC01", "TMAX"}, New String() {"TC02", "TMAX"}, New String() {"TC02", "TGEN"}}
                Dim dt As DataTable = ct.SelOnPrimaryKey(k(0), k(1))
                If dt.Rows.Count > 0 Then ct.Delete(dt)
            Next
        End Try
    End Sub

    <Test()> Public Sub FrmTarifasClienteMuestraLosClientesYSusTarifas()
        Dim form As CIMntoBase = DirectCast(ShellSession.OpenProgram("MTARCLIENTE"), CIMntoBase)
        Try
            form.Execute()
            Application.DoEvents()
            CollectionAssert.IsSupersetOf(Pantallas.Campo(Pantallas.Control(Of Grid)(form, "GridClientes"), "IDCliente"), New String() {"TC01", "TC02"})
            Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "Tab1")
            tab.SelectedTab = tab.TabPages("Secundario")
            Application.DoEvents()
            form.Execute()
            Application.DoEvents()
            ' The grid shows the customer and the tariff (ID, its key, is no column of it).
            Dim tarifas As Grid = Pantallas.Control(Of Grid)(form, "GridClienteTarifa")
            CollectionAssert.Contains(Pantallas.Campo(tarifas, "IDCliente").Zip(Pantallas.Campo(tarifas, "IDTarifa"), Function(c, t) c & "|" & t), "TC01|TGEN")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub MntoEstadoTarifaMuestraLosEstadosYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MTARESTADO"), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "IDEstado"), "ACT")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDEstado") = "TST"
            fila("DescEstado") = "Estado de prueba"
            data.Rows.Add(fila)
            form.UpdateData()
            Assert.AreEqual("Estado de prueba", New TarifaEstado().SelOnPrimaryKey("TST").Rows(0)("DescEstado"))
        Finally
            Dim e As New TarifaEstado
            e.Delete(e.SelOnPrimaryKey("TST"))
            Pantallas.Cerrar()
        End Try
    End Sub

    ' A tariff put in course without an order goes after the last one.
    <Test()> Public Sub MntoTarifaCursoPoneLaTarifaNuevaLaUltima()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MTARCURSO"), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Campo(form.Grid, "IDTarifa"), "TGEN")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDTarifa") = "TMAX"
            data.Rows.Add(fila)
            form.UpdateData()
            Assert.AreEqual(2, CInt(New TarifaOrden().SelOnPrimaryKey("TMAX").Rows(0)("Orden")))
        Finally
            Dim o As New TarifaOrden
            o.Delete(o.SelOnPrimaryKey("TMAX"))
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
