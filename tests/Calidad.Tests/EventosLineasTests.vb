' The events of the work order's line grids (041 MntoOT) and of the supplier incident (011
' MntoIncidenciaProveedor: a new incident, its actions grid), each screen opened from its menu item in
' the fixture's Shell session.
<TestFixture()> Public Class EventosLineasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Orden(ByVal idot As Integer) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOOT"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {idot})
        Application.DoEvents()
        Return form
    End Function

    Private Shared Sub Invocar(ByVal form As Object, ByVal metodo As String, ByVal ParamArray args As Object())
        Try
            form.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, args)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>
    ''' A planned labour line without its trade is refused with the program's message; with it, it is
    ''' saved as labour (Tipo 0) of the order.
    ''' </summary>
    <Test()> Public Sub UnaLineaSinSuReferenciaSeRechazaYConEllaEsDeLaOrdenYDeSuTipo()
        Dim lineas As New MntoOTPrevLinea
        Dim form As SimpleMnto = Orden(410001)
        Try
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridManoObra")
            Dim antes As Integer = grid.RowCount
            ' The grid gets the focus, as when the user clicks it.
            grid.GetType().GetMethod("OnGotFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {EventArgs.Empty})
            Dim textos As List(Of String) = Pantallas.Responder(Sub()
                                                                     Pantallas.Escribir(grid, -1, "QPrev", "1")
                                                                     Pantallas.Escribir(grid, -1, "TiempoOperario", "7")
                                                                     grid.UpdateData()
                                                                 End Sub)
            CollectionAssert.Contains(textos, "El Oficio es un dato obligatorio.")
            Assert.AreEqual(antes, DirectCast(grid.DataSource, DataTable).Select(Nothing, Nothing, DataViewRowState.CurrentRows).Length)

            Pantallas.SinMensajes(Sub()
                                      Pantallas.Escribir(grid, -1, "IDOficio", "MEC")
                                      grid.UpdateData()
                                  End Sub)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim guardada As DataRow() = lineas.Filter(New NumberFilterItem("IDOT", 410001)).Select("TiempoOperario = 7")
            Assert.AreEqual(1, guardada.Length)
            Assert.AreEqual(CInt(enumOTTipoLineasPrev.ManoObra), CInt(guardada(0)("Tipo")))
        Finally
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDOT", 410001))
            f.Add(New NumberFilterItem("TiempoOperario", 7))
            lineas.Delete(lineas.Filter(f))
        End Try
    End Sub

    ''' <summary>An invoiced actual line takes no edits; the same line not invoiced does.</summary>
    <Test()> Public Sub UnaLineaRealFacturadaNoSeEdita()
        Dim form As SimpleMnto = Orden(410001)
        Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridManoObraCtrl")
        Dim fila As Integer = Pantallas.Fila(grid, "IDMntoOTControl", "410001")
        Dim editor As Func(Of Boolean) = Function()
                                             grid.Row = fila
                                             grid.CurrentColumn = grid.RootTable.Columns("TiempoOperario")
                                             grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
                                             Application.DoEvents()
                                             Dim abierto As Boolean = grid.EditTextBox IsNot Nothing
                                             grid.EditMode = Janus.Windows.GridEX.EditMode.EditOff
                                             Application.DoEvents()
                                             Return abierto
                                         End Function
        Assert.IsTrue(editor())
        DirectCast(grid.DataSource, DataTable).Rows(fila)("Facturado") = True
        Assert.IsFalse(editor())
    End Sub

    ''' <summary>
    ''' An actual material of an article the order plans takes its planned price and discount, and
    ''' its amount follows: 2 at 12 less 10% = 21.6.
    ''' </summary>
    <Test()> Public Sub UnMaterialRealTomaElPrecioYElDescuentoPrevistosDeSuArticulo()
        Dim prev As New MntoOTPrevLinea
        Dim dt As DataTable = prev.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDMntoOTPrev") = 410091 : r("IDOT") = 410001 : r("Tipo") = enumOTTipoLineasPrev.Material
        r("IDArticulo") = "MNT-JUNTA" : r("QPrev") = 2 : r("TasaPrevMatA") = 12 : r("Dto1") = 10 : r("UDValoracion") = 1 : r("ImporteA") = 21.6
        dt.Rows.Add(r)
        prev.Update(dt)
        Try
            Dim form As SimpleMnto = Orden(410001)
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridMaterialesCtrl")
            Invocar(form, "GridMaterialesCtrl_GotFocus", grid, EventArgs.Empty)
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, -1, "IDArticulo", "MNT-JUNTA"))
            ' The grid tells of the article's cell updated (the Janus stand-in doesn't raise it for a
            ' cell with a search, whose lookup rewrites the cell).
            Invocar(form, "GridMaterialesCtrl_CellUpdated", grid, New ColumnActionEventArgs(grid.RootTable.Columns("IDArticulo")))
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, grid.Row, "QConsumida", "2"))
            Assert.AreEqual(12.0, CDbl(grid.GetValue("PrecioMatA")))
            Assert.AreEqual(10.0, CDbl(grid.GetValue("Dto1")))
            Assert.AreEqual(21.6, CDbl(grid.GetValue("ImporteA")), 0.001)
        Finally
            prev.Delete(prev.SelOnPrimaryKey(410091))
        End Try
    End Sub

    ''' <summary>
    ''' The contractors offered are the suppliers of the contractors' type (TPROVCONTR); an actual
    ''' contract's operators, the external ones of its contractor.
    ''' </summary>
    <Test()> Public Sub LasContratasYSusOperariosOfrecidosSonLosDeLasContratas()
        Dim form As SimpleMnto = Orden(410001)
        Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridContratasCtrl")
        Dim e As New GridAdvSearchFilterEventArgs("IDContrata")
        Invocar(form, "GridContratas_AdvSearchSetPredefinedFilter", grid, e)
        StringAssert.Contains("IDTipoProveedor", e.Filter.Compose(New AdoFilterComposer))
        StringAssert.Contains("CON", e.Filter.Compose(New AdoFilterComposer))

        grid.MoveToNewRecord()
        grid.SetValue("IDContrata", "MNTPROV")
        e = New GridAdvSearchFilterEventArgs("IDOperario")
        Invocar(form, "GridContratas_AdvSearchSetPredefinedFilter", grid, e)
        Dim compuesto As String = e.Filter.Compose(New AdoFilterComposer)
        StringAssert.Contains("Externo", compuesto)
        StringAssert.Contains("MNTPROV", compuesto)
    End Sub

    ''' <summary>
    ''' A new incident added while the actions page is shown starts on its detail page, with no costs.
    ''' </summary>
    <Test()> Public Sub UnaIncidenciaNuevaEmpiezaEnSuDetalleSinCostes()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MCINCEXT"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"INC000900"})
        Application.DoEvents()
        Dim paginas As Tab = Pantallas.Control(Of Tab)(form, "TbcIncidencia")
        paginas.SelectedIndex = 4
        Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "NewRow"))
        Assert.AreEqual("TabPagepicDetalle", paginas.SelectedTab.Name)
        Assert.AreEqual(0.0, CDbl(Pantallas.Control(Of NumericTextBox)(form, "NtbTotalGasto").Value))
    End Sub

    ''' <summary>
    ''' A new corrective action of the seeded incident is numbered from the actions' counter (ACC),
    ''' its text is written in the text editor, and the action is saved with both.
    ''' </summary>
    <Test()> Public Sub UnaAccionNuevaTomaElContadorDeLasAccionesYSuTextoDelEditor()
        Dim acciones As New Cyrinex.Expertis.Business.Calidad.IncidenciaProveedorAccion
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MCINCEXT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"INC000900"})
            Application.DoEvents()
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridAccion")
            Assert.AreEqual("ACC", grid.Columns("IDContador").DefaultValue)

            grid.MoveToNewRecord()
            grid.SetValue("IDTipoAccion", "CORR")
            grid.SetValue("DescAccion", "Cambiar de embalaje")
            Ayudas.Responder(Sub() Invocar(form, "TextoDeAccion"), Function(t As String) DialogResult.OK,
                             Sub(f As Form)
                                 f.GetType().GetProperty("Texto").SetValue(f, "Embalaje con separadores", Nothing)
                                 f.DialogResult = DialogResult.OK
                                 f.Close()
                             End Sub)
            Pantallas.SinMensajes(Sub() grid.UpdateData())
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim guardada As DataRow() = acciones.Filter(New StringFilterItem("IDIncidencia", "INC000900")).Select("DescAccion = 'Cambiar de embalaje'")
            Assert.AreEqual(1, guardada.Length)
            Assert.AreEqual("ACC", guardada(0)("IDContador"))
            Assert.AreEqual("Embalaje con separadores", guardada(0)("Texto"))
            StringAssert.StartsWith("AC", CStr(guardada(0)("IDAccionCorrectora")))
        Finally
            Dim f As New Filter
            f.Add(New StringFilterItem("IDIncidencia", "INC000900"))
            f.Add(New StringFilterItem("DescAccion", "Cambiar de embalaje"))
            acciones.Delete(acciones.Filter(f))
        End Try
    End Sub

    ''' <summary>
    ''' An action's text changed in the text editor only in its letter case goes back to the action.
    ''' </summary>
    <Test()> Public Sub UnTextoDeAccionCambiadoSoloEnMayusculasVuelveALaAccion()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MCINCEXT"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"INC000900"})
        Application.DoEvents()
        Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridAccion")
        grid.MoveToNewRecord()
        grid.SetValue("IDTipoAccion", "CORR")
        grid.SetValue("DescAccion", "Cambiar de embalaje")
        grid.SetValue("Texto", "embalaje con separadores")
        Ayudas.Responder(Sub() Invocar(form, "TextoDeAccion"), Function(t As String) DialogResult.OK,
                         Sub(f As Form)
                             f.GetType().GetProperty("Texto").SetValue(f, "Embalaje con separadores", Nothing)
                             f.DialogResult = DialogResult.OK
                             f.Close()
                         End Sub)
        Assert.AreEqual("Embalaje con separadores", grid.GetValue("Texto"))
    End Sub

End Class
