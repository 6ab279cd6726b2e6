' 016 Clientes: the customers' maintenance (MntoClientes) opened from its menu item (Maestros >
' Clientes > MCLIENTE) over the seeded customers C016CLI (an address, article C016ART with its
' quantity scale, an observation, holidays), C016BLQ (blocked) and 16001 (numbered by figures);
' the jobs its events carry: the accounts made from the customer's code and their descriptions, the
' towns' search, the block and group options, and the articles' scales with their editable cells.
' The client types' screen (MntoTiposCliente, MTIPOCLIENTE) with the reasons of no insurance its grid offers.
<TestFixture()> Public Class ClientesEventosTests

    <OneTimeSetUp()> Public Sub AbrirSesion()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    Private Shared Function Abrir(ByVal id As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Global.Expertis.ScreenSupport.Pantallas.Abrir("MCLIENTE"), SimpleMnto)
        form.GotoRecord(id, New StringFilterItem("IDCliente", id))
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Campo(Of T)(ByVal form As Form, ByVal nombre As String) As T
        Return Global.Expertis.ScreenSupport.Pantallas.Campo(Of T)(form, nombre)
    End Function

    ''' <summary>Raises a control's event as the user's action does (OnDoubleClick, OnClick, OnGotFocus...).</summary>
    Private Shared Sub Evento(ByVal control As Object, ByVal metodo As String, ByVal e As Object)
        Dim t As Type = control.GetType()
        Dim m As Reflection.MethodInfo = Nothing
        Do While m Is Nothing AndAlso t IsNot Nothing
            m = t.GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            t = t.BaseType
        Loop
        m.Invoke(control, New Object() {e})
        Application.DoEvents()
    End Sub

    Private Shared Function Parametro(ByVal id As String, ByVal valor As String) As String
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        Dim antes As String = Nothing
        If dt.Rows.Count = 0 Then
            dt = p.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = id
        Else
            antes = CStr(dt.Rows(0)("Valor") & String.Empty)
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
        Return antes
    End Function

    Private Shared Sub Restaurar(ByVal id As String, ByVal antes As String)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        If antes Is Nothing Then
            p.Delete(p.SelOnPrimaryKey(id))
        Else
            Parametro(id, antes)
        End If
    End Sub

    ' The customer with its address and article; a change of its telephone is saved through the form.
    <Test()> Public Sub MntoClientesMuestraUnClienteYGuardaUnCambio()
        Dim form As SimpleMnto = Abrir("C016CLI")
        Dim c As New Cliente
        Try
            Assert.AreEqual("Suministros Norte", form.CurrentRow("DescCliente"))
            CollectionAssert.AreEqual({"Polígono Norte 4"}, Global.Expertis.ScreenSupport.Pantallas.Columna(Campo(Of Grid)(form, "jngDirecciones"), "Direccion"))
            CollectionAssert.AreEqual({"C016ART"}, Global.Expertis.ScreenSupport.Pantallas.Columna(Campo(Of Grid)(form, "jngArticulos"), "IDArticulo"))

            form.CurrentRow("Telefono") = "944000999"
            Global.Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())

            Assert.AreEqual("944000999", c.SelOnPrimaryKey("C016CLI").Rows(0)("Telefono"))
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim dt As DataTable = c.SelOnPrimaryKey("C016CLI")
            dt.Rows(0)("Telefono") = "944000016"
            c.Update(dt)
        End Try
    End Sub

    ' With accounting on, a double click on the empty customer account makes it from the prefix and
    ' the customer's code (430 + 0016001 in ten digits), and its description shows beside it; a
    ' code cleared clears it.
    <Test()> Public Sub LaCuentaDelClienteSeHaceDeSuCodigoYMuestraSuDescripcion()
        Dim contabil As String = Parametro("CONTABIL", "1")
        Dim prefijo As String = Parametro("CCCLIENTE", "430")
        Try
            Dim form As SimpleMnto = Abrir("16001")
            Dim cuenta As AdvSearch = Campo(Of AdvSearch)(form, "AdvCCCliente")
            Dim descripcion As Control = Campo(Of Control)(form, "ulCCCliente")
            Assert.AreEqual(String.Empty, cuenta.Text)

            Global.Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Evento(cuenta, "OnDoubleClick", EventArgs.Empty))

            Assert.AreEqual("4300016001", cuenta.Text)
            Assert.AreEqual("Mecanizados Ebro S.L.", descripcion.Text)

            cuenta.Text = String.Empty
            Application.DoEvents()
            Assert.AreEqual(String.Empty, descripcion.Text)
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            Restaurar("CCCLIENTE", prefijo)
            Restaurar("CONTABIL", contabil)
        End Try
    End Sub

    ' The towns' search offers those of the customer's country; the town chosen brings its postal
    ' code and province into the customer, which is saved with them.
    <Test()> Public Sub LaPoblacionElegidaTraeSuCodigoPostalYProvincia()
        Dim form As SimpleMnto = Abrir("16001")
        Dim c As New Cliente
        Try
            Dim busqueda As Object = Campo(Of Object)(form, "AdvPoblacion")
            Dim filtro As New AdvSearchFilterEventArgs(New Filter)
            Evento(busqueda, "OnSetPredefinedFilter", filtro)
            Assert.AreEqual(1, filtro.Filter.Count)
            StringAssert.Contains("IDPais", filtro.Filter.Compose(New AdoFilterComposer))
            StringAssert.Contains("'ES'", filtro.Filter.Compose(New AdoFilterComposer))

            Dim pueblo As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbMaestroPoblacion", New StringFilterItem("CodPostal", "48001"))
            Evento(busqueda, "OnSelectionChanged", New AdvSearchSelectionChangedEventArgs(pueblo))

            Assert.AreEqual("Bilbao", Campo(Of Control)(form, "TxtPoblacion").Text)
            Assert.AreEqual("48001", Campo(Of Control)(form, "FwiCodigoPostal").Text)
            Assert.AreEqual("Bizkaia", Campo(Of Control)(form, "fwiProvincia").Text)
            Global.Expertis.ScreenSupport.Pantallas.Responder(Sub() form.UpdateData(), DialogResult.No)
            Dim guardado As DataRow = c.SelOnPrimaryKey("16001").Rows(0)
            Assert.AreEqual("Bilbao", guardado("Poblacion"))
            Assert.AreEqual("48001", guardado("CodPostal"))
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim dt As DataTable = c.SelOnPrimaryKey("16001")
            dt.Rows(0)("Poblacion") = DBNull.Value
            dt.Rows(0)("CodPostal") = DBNull.Value
            dt.Rows(0)("Provincia") = DBNull.Value
            c.Update(dt)
        End Try
    End Sub

    ' Unblocking a customer clears its block's reason and operator, and disables them; the group's
    ' options show only while a customer group is given.
    <Test()> Public Sub ElBloqueoYElGrupoGobiernanSusOpciones()
        Dim form As SimpleMnto = Abrir("C016BLQ")
        Try
            Dim motivo As Control = Campo(Of Control)(form, "fwiTexto2")
            Assert.AreEqual("Facturas impagadas", motivo.Text)
            Campo(Of System.Windows.Forms.CheckBox)(form, "fwiBloqueado").Checked = False
            Application.DoEvents()
            Assert.AreEqual(String.Empty, motivo.Text)
            Assert.IsFalse(motivo.Enabled)

            Dim grupo As AdvSearch = Campo(Of AdvSearch)(form, "fwiIdGrupoCliente")
            Dim opcion As Control = Campo(Of Control)(form, "fwiGrupoTarifa")
            Dim pagina As Control = opcion.Parent
            Do Until TypeOf pagina Is Janus.Windows.UI.Tab.UITabPage
                pagina = pagina.Parent
            Loop
            Campo(Of Janus.Windows.UI.Tab.UITab)(form, "TabClientes").SelectedTab = DirectCast(pagina, Janus.Windows.UI.Tab.UITabPage)
            Application.DoEvents()
            grupo.Text = "C016CLI"
            Application.DoEvents()
            Assert.IsTrue(opcion.Visible)
            grupo.Text = String.Empty
            Application.DoEvents()
            Assert.IsFalse(opcion.Visible)
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    ' A click on a customer's article shows its quantity scales; a new scale is of that article;
    ' a saved article's code and its description may not be edited, its customer reference may.
    <Test()> Public Sub LasEscalasSiguenAlArticuloElegido()
        Dim form As SimpleMnto = Abrir("C016CLI")
        Try
            Dim articulos As Grid = Campo(Of Grid)(form, "jngArticulos")
            Dim escalas As Grid = Campo(Of Grid)(form, "jngArtLinea")
            articulos.Row = 0
            Evento(articulos, "OnClick", EventArgs.Empty)
            CollectionAssert.AreEqual({"100"}, Global.Expertis.ScreenSupport.Pantallas.Columna(escalas, "QDesde"))

            Evento(escalas, "OnGotFocus", EventArgs.Empty)
            Assert.AreEqual("C016ART", escalas.Columns("IDArticulo").DefaultValue)
            Assert.AreEqual("C016CLI", escalas.Columns("IDCliente").DefaultValue)

            For Each columna As String In {"IDArticulo", "DescArticulo"}
                articulos.Row = 0
                articulos.CurrentColumn = articulos.RootTable.Columns(columna)
                articulos.EditMode = Janus.Windows.GridEX.EditMode.EditOn
                Application.DoEvents()
                Assert.IsNull(articulos.EditTextBox, columna)
            Next
            Global.Expertis.ScreenSupport.Pantallas.Escribir(articulos, 0, "RefCliente", "RB-17")
            Assert.AreEqual("RB-17", articulos.GetValue("RefCliente"))
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    ' A new address defaults to the customer's name and tax number and, the customer having one
    ' already, is not the default one; a new observation typed in its grid is saved as the customer's.
    <Test()> Public Sub LasLineasNuevasSonDelCliente()
        Dim form As SimpleMnto = Abrir("C016CLI")
        Dim o As New ClienteObservacion
        Try
            Dim direcciones As Grid = Campo(Of Grid)(form, "jngDirecciones")
            Evento(direcciones, "OnGotFocus", EventArgs.Empty)
            Assert.AreEqual("Suministros Norte S.L.", direcciones.Columns("RazonSocial").DefaultValue)
            Assert.AreEqual("B01600001", direcciones.Columns("CifCliente").DefaultValue)
            Assert.AreEqual(False, direcciones.Columns("PredeterminadaEnvio").DefaultValue)

            Dim observaciones As Grid = Campo(Of Grid)(form, "jngObservaciones")
            Evento(observaciones, "OnGotFocus", EventArgs.Empty)
            Global.Expertis.ScreenSupport.Pantallas.Escribir(observaciones, -1, "Entidad", "PedidoVentaCabecera")
            Global.Expertis.ScreenSupport.Pantallas.Escribir(observaciones, observaciones.Row, "Observacion", "Llamar antes de servir.")
            Global.Expertis.ScreenSupport.Pantallas.Responder(Sub() form.UpdateData(), DialogResult.No)

            Dim dt As DataTable = o.Filter(New StringFilterItem("Observacion", "Llamar antes de servir."))
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual("C016CLI", dt.Rows(0)("IDCliente"))
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim dt As DataTable = o.Filter(New StringFilterItem("Observacion", "Llamar antes de servir."))
            If dt.Rows.Count > 0 Then o.Delete(dt)
        End Try
    End Sub

    ' With the winery's management on (BODEGAS), the EMCS data typed in an address's "Datos EMCS" dialog
    ' are saved with the address and shown again when the dialog is next opened.
    <Test()> Public Sub LosDatosEMCSDeLaDireccionSeGuardanConElla()
        Dim bodegas As String = Parametro("BODEGAS", "1")
        Dim d As New ClienteDireccion
        Dim vistos As New List(Of Object)
        Dim datosEMCS = Sub(rellenar As Boolean)
                            Dim direcciones As Grid = Campo(Of Grid)(Abrir("C016CLI"), "jngDirecciones")
                            direcciones.Row = 0
                            Dim accion As Cyrinex.Expertis.Engine.UI.Action = direcciones.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Datos EMCS")
                            Global.Expertis.ScreenSupport.Pantallas.Responder(Sub() accion.ActionSub.Invoke(),
                                Function(f As Form, texto As String) As DialogResult
                                    vistos.Add(Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "txtDuracionTrans").Text)
                                    vistos.Add(Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "chkDestinatario").Checked)
                                    vistos.Add(Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cbxTipoDestino").Value)
                                    If Not rellenar Then Return DialogResult.Cancel
                                    Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "txtDuracionTrans").Text = "2 días"
                                    Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "chkDestinatario").Checked = True
                                    Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cbxTipoDestino").Value = 2
                                    Campo(Of Cyrinex.Expertis.Engine.UI.Button)(f, "OKButton").PerformClick()
                                    Return DialogResult.OK
                                End Function)
                        End Sub
        Try
            datosEMCS(True)
            Global.Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() DirectCast(Global.Expertis.ScreenSupport.ShellSession.Shell.ActiveMdiChild, SimpleMnto).UpdateData())
            Dim r As DataRow = d.SelOnPrimaryKey(160001).Rows(0)
            Assert.AreEqual({"2 días", True, False, 2}, {r("DuracionTransporte"), r("EMCSDestinatario"), r("EMCSLugarEntrega"), r("CodigoTipoDestino")})
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            datosEMCS(False)
            Assert.AreEqual({"", False, Nothing, "2 días", True, 2}, vistos.ToArray())
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            Restaurar("BODEGAS", bodegas)
            Dim dt As DataTable = d.SelOnPrimaryKey(160001)
            dt.Rows(0)("DuracionTransporte") = DBNull.Value
            dt.Rows(0)("EMCSDestinatario") = False
            dt.Rows(0)("CodigoTipoDestino") = DBNull.Value
            d.Update(dt)
        End Try
    End Sub

    ' An address whose EMCS delivery place tick is empty (null, as on an address just added) opens its
    ' "Datos EMCS" dialog with the tick cleared.
    <Test()> Public Sub LosDatosEMCSSeAbrenConLaMarcaVacia()
        Dim bodegas As String = Parametro("BODEGAS", "1")
        Dim d As New ClienteDireccion
        Dim dt As DataTable = d.SelOnPrimaryKey(160001)
        dt.Rows(0)("EMCSLugarEntrega") = DBNull.Value
        d.Update(dt)
        Try
            Dim direcciones As Grid = Campo(Of Grid)(Abrir("C016CLI"), "jngDirecciones")
            direcciones.Row = 0
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = direcciones.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Datos EMCS")
            Dim marcas As New List(Of Boolean)
            Dim textos As List(Of String) = Global.Expertis.ScreenSupport.Pantallas.Responder(Sub() accion.ActionSub.Invoke(),
                Function(f As Form, texto As String) As DialogResult
                    If f.Name = "frmDatosEMCS" Then marcas.Add(Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "chkLugarEntrega").Checked)
                    Return DialogResult.Cancel
                End Function)
            Assert.AreEqual({False}, marcas.ToArray(), String.Join(" | ", textos))
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            Restaurar("BODEGAS", bodegas)
            dt = d.SelOnPrimaryKey(160001)
            dt.Rows(0)("EMCSLugarEntrega") = False
            d.Update(dt)
        End Try
    End Sub

    ' The client types' screen (MTIPOCLIENTE) offers the reasons of no insurance in its grid's
    ' drop-down and saves a new type with the one chosen.
    <Test()> Public Sub MntoTiposClienteGuardaElMotivoNoAsegurado()
        Dim form As GridMnto = DirectCast(Global.Expertis.ScreenSupport.Pantallas.Abrir("MTIPOCLIENTE"), GridMnto)
        Dim tc As New TipoCliente
        Try
            Dim motivos As DataTable = DirectCast(form.Grid.RootTable.Columns("IDMotivoNoAsegurado").DropDown.DataSource, DataTable)
            CollectionAssert.Contains((From r As DataRow In motivos.Rows Select CStr(r("IDMotivo"))).ToList(), "DENEG")
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim row As DataRow = data.NewRow()
            row("IDTipoCliente") = "T016"
            row("DescTipoCliente") = "Prueba"
            row("IDMotivoNoAsegurado") = "DENEG"
            data.Rows.Add(row)
            form.UpdateData()
            Assert.AreEqual("DENEG", tc.SelOnPrimaryKey("T016").Rows(0)("IDMotivoNoAsegurado"))
        Finally
            Global.Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim dt As DataTable = tc.SelOnPrimaryKey("T016")
            If dt.Rows.Count > 0 Then tc.Delete(dt)
        End Try
    End Sub

End Class
