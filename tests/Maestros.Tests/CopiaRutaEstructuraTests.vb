' 004 MntoCopiaRutaEstructura (Maestros > Artículos), on the rows of
' db/app/seed/53_004_CopiaRutaEstructura.sql: the screen opened from its menu item copies a
' structure of another item by dropping it on the item's structures, shows where a component is
' used, and replaces a component by its substitute in the structures of the parents marked; a
' substitute a structure already holds is refused. A button of its route grid opens the operation's
' trades (read-only on a route type's operations), and a new route saves.
<TestFixture()> Public Class CopiaRutaEstructuraTests

    Private form As SimpleMnto

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Mensajes.Iniciar()
        form = DirectCast(ShellSession.OpenProgram("COPIARUTESTRUC"), SimpleMnto)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.CloseForms()
        Mensajes.Parar()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub Preparar()
        Mensajes.Textos.Clear()
        Mensajes.Respuesta = DialogResult.OK
    End Sub

    <Test()> Public Sub CopiarEstructuraSoltandolaEnElArticuloLaCopiaEntera()
        Try
            form.NavigateToPrimaryKey(New Object() {"C4-MESA2"})
            Pestaña("CopiaEstructuras")
            Pantallas.Control(Of AdvSearch)(form, "AdvArticuloOrigenEstructura").Value = "C4-MESA"
            Dim origen As TreeNode = Pantallas.Control(Of TreeView)(form, "tvwCopiarEstructura").Nodes(0)
            Dim destino As TreeView = Pantallas.Control(Of TreeView)(form, "tvwEstructuras")
            Dim punto As Drawing.Point = destino.PointToScreen(New Drawing.Point(5, 5))
            Dim args As New DragEventArgs(New DataObject(origen.Tag), 0, punto.X, punto.Y, DragDropEffects.All, DragDropEffects.Copy)
            GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(destino, New Object() {args})
            Application.DoEvents()

            Assert.AreEqual(1, destino.Nodes.Count)
            StringAssert.StartsWith("E1 -> Estructura principal", destino.Nodes(0).Text)
            Assert.AreEqual(2, destino.Nodes(0).Nodes.Count)
            Assert.AreEqual(New String() {"C4-PATA", "C4-TABLERO"}, Componentes(New Estructura(), "C4-MESA2"))
            Assert.AreEqual(New String() {"C4-PATA", "C4-TABLERO"}, Componentes(New ArticuloEstructura(), "C4-MESA2"))
        Finally
            For Each bo As BusinessHelper In New BusinessHelper() {New Estructura(), New ArticuloEstructura()}
                Dim dt As DataTable = bo.Filter(New StringFilterItem("IDArticulo", "C4-MESA2"))
                If dt.Rows.Count > 0 Then bo.Delete(dt)
            Next
        End Try
    End Sub

    <Test()> Public Sub CopiarSobreUnaEstructuraExistenteLaGuardaComoNuevaEstructura()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", "C4-MESA"))
        f.Add(New StringFilterItem("IDEstructura", "E2"))
        Try
            form.NavigateToPrimaryKey(New Object() {"C4-MESA"})
            Pestaña("CopiaEstructuras")
            Pantallas.Control(Of AdvSearch)(form, "AdvArticuloOrigenEstructura").Value = "C4-MESA"
            Dim origen As TreeNode = Pantallas.Control(Of TreeView)(form, "tvwCopiarEstructura").Nodes(0)
            Dim destino As TreeView = Pantallas.Control(Of TreeView)(form, "tvwEstructuras")
            Dim punto As Drawing.Point = destino.PointToScreen(New Drawing.Point(5, destino.ClientSize.Height - 3))
            Mensajes.Respuesta = DialogResult.Yes
            Mensajes.Dialogos("frmAddEstructura") = Sub(d As Form)
                                                        Dialogos.Escribir(d, "txtIDEstructura", "E2")
                                                        Dialogos.Escribir(d, "txtDescEstructura", "Estructura copiada")
                                                        d.BeginInvoke(New MethodInvoker(AddressOf Pantallas.Control(Of System.Windows.Forms.Button)(d, "CmbAceptar").PerformClick))
                                                    End Sub
            Dim args As New DragEventArgs(New DataObject(origen.Tag), 0, punto.X, punto.Y, DragDropEffects.All, DragDropEffects.Copy)
            GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(destino, New Object() {args})
            Application.DoEvents()

            StringAssert.Contains("ya existe", Mensajes.Textos(0))
            Assert.IsFalse(Mensajes.Textos.Any(Function(t) t.Contains("cerrar")), String.Join(" | ", Mensajes.Textos))
            Assert.AreEqual("Estructura copiada", New ArticuloEstructura().Filter(f).Select("IDComponente = ''")(0)("DescEstructura"))
            Assert.AreEqual(New String() {"C4-PATA", "C4-TABLERO"}, New Estructura().Filter(f, "IDComponente").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDComponente"))).ToArray())
        Finally
            Mensajes.Dialogos.Clear()
            For Each bo As BusinessHelper In New BusinessHelper() {New Estructura(), New ArticuloEstructura()}
                Dim dt As DataTable = bo.Filter(f)
                If dt.Rows.Count > 0 Then bo.Delete(dt)
            Next
        End Try
    End Sub

    <Test()> Public Sub CopiarUnaRutaQueElComponenteYaTieneCreaLaNuevaRutaEnElComponente()
        Dim rutas As New ArticuloRuta
        Dim dt As DataTable = rutas.AddNew()
        For Each r As String() In New String()() {New String() {"C4-MESA", "Ruta de la mesa"}, New String() {"C4-PATA", "Ruta de la pata"}}
            Dim dr As DataRow = dt.NewRow()
            dr("IDArticulo") = r(0) : dr("IDRuta") = "01" : dr("DescRuta") = r(1) : dr("Principal") = True
            dt.Rows.Add(dr)
        Next
        rutas.Update(dt)
        Try
            form.NavigateToPrimaryKey(New Object() {"C4-MESA"})
            Dim estructuras As TreeView = Pantallas.Control(Of TreeView)(form, "tvwEstructuras")
            estructuras.SelectedNode = estructuras.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text.StartsWith("C4-PATA"))
            Application.DoEvents()
            Pestaña("CopiarRutas")
            Pantallas.Control(Of AdvSearch)(form, "AdvArticuloOrigenRuta").Value = "C4-MESA"
            Dim origen As TreeNode = Pantallas.Control(Of TreeView)(form, "tvwCopiarRuta").Nodes(0)
            Dim destino As TreeView = Pantallas.Control(Of TreeView)(form, "tvwRutas")
            StringAssert.StartsWith("01 -> Ruta de la pata", destino.Nodes(0).Text)
            Dim punto As Drawing.Point = destino.PointToScreen(New Drawing.Point(destino.Nodes(0).Bounds.X + 2, destino.Nodes(0).Bounds.Y + 2))
            Mensajes.Respuesta = DialogResult.Yes
            Mensajes.Dialogos("frmAddRuta") = Sub(d As Form)
                                                  Dialogos.Escribir(d, "txtIDRuta", "02")
                                                  Dialogos.Escribir(d, "txtDescRuta", "Ruta copiada")
                                                  d.BeginInvoke(New MethodInvoker(AddressOf Pantallas.Control(Of System.Windows.Forms.Button)(d, "CmbAceptar").PerformClick))
                                              End Sub
            Dim args As New DragEventArgs(New DataObject(origen.Tag), 0, punto.X, punto.Y, DragDropEffects.All, DragDropEffects.Copy)
            GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(destino, New Object() {args})
            Application.DoEvents()

            StringAssert.Contains("ya existe", Mensajes.Textos(0))
            Assert.AreEqual("Ruta copiada", rutas.SelOnPrimaryKey("C4-PATA", "02").Rows(0)("DescRuta"))
            Assert.AreEqual(0, rutas.SelOnPrimaryKey("C4-MESA", "02").Rows.Count)
        Finally
            Mensajes.Dialogos.Clear()
            For Each id As String In New String() {"C4-MESA", "C4-PATA"}
                Dim borrar As DataTable = rutas.Filter(New StringFilterItem("IDArticulo", id))
                If borrar.Rows.Count > 0 Then rutas.Delete(borrar)
            Next
        End Try
    End Sub

    <Test()> Public Sub LaImplosionMuestraDondeSeUsaElComponente()
        form.NavigateToPrimaryKey(New Object() {"C4-MESA"})
        Pestaña("Implosion")
        Pantallas.Control(Of AdvSearch)(form, "AdvArticuloOrigenImplosion").Value = "C4-PATA"
        Dim raiz As TreeNode = Pantallas.Control(Of TreeView)(form, "trwImplosion").Nodes(0)
        StringAssert.StartsWith("C4-PATA", raiz.Text)
        Assert.AreEqual(1, raiz.Nodes.Count)
        StringAssert.StartsWith("C4-MESA -> Mesa de comedor", raiz.Nodes(0).Text)
    End Sub

    <Test()> Public Sub SustituirUnComponenteLoCambiaEnLasEstructurasMarcadas()
        Try
            form.NavigateToPrimaryKey(New Object() {"C4-MESA"})
            Pestaña("SustituirComponente")
            Pantallas.Control(Of AdvSearch)(form, "advComponenteAnterior").Value = "C4-TABLERO"
            Pantallas.Control(Of AdvSearch)(form, "advComponenteNuevo").Value = "C4-TABLERO2"
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridSustitucionComp")
            Assert.AreEqual(1, DirectCast(grid.DataSource, DataTable).Select("IDArticulo = 'C4-MESA'").Length)
            grid.CheckAllRecords()
            form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Sustituir Componente").ActionSub.Invoke()
            Application.DoEvents()

            Assert.AreEqual(New String() {"C4-PATA", "C4-TABLERO2"}, Componentes(New Estructura(), "C4-MESA"))
            Assert.AreEqual(New String() {"C4-PATA", "C4-TABLERO2"}, Componentes(New ArticuloEstructura(), "C4-MESA"))
        Finally
            For Each bo As BusinessHelper In New BusinessHelper() {New Estructura(), New ArticuloEstructura()}
                Dim dt As DataTable = bo.Filter(New StringFilterItem("IDComponente", "C4-TABLERO2"))
                For Each dr As DataRow In dt.Rows
                    dr("IDComponente") = "C4-TABLERO"
                Next
                bo.Update(dt)
            Next
        End Try
    End Sub

    <Test()> Public Sub LaSustitucionNoPoneElSustitutoDondeYaEsta()
        Dim args As New Estructura.DatosSustComp
        args.IDComponenteAnterior = "C4-TABLERO"
        args.IDComponenteNuevo = "C4-PATA"
        args.DtMarcados = New BE.DataEngine().Filter("vFrmMntoSustituirComponente", New StringFilterItem("IDComponente", "C4-TABLERO"))
        Dim res As DataTable = Estructura.SustituirComponente(args, Nothing)
        Assert.IsFalse(CBool(res.Rows(0)("Sustituido")))
        StringAssert.Contains("ya contiene", CStr(res.Rows(0)("MensajeError")))
        Assert.AreEqual(New String() {"C4-PATA", "C4-TABLERO"}, Componentes(New Estructura(), "C4-MESA"))
    End Sub

    <Test()> Public Sub ElBotonOficiosDeLaRutaAbreSusOficiosYLosGuarda()
        Try
            form.NavigateToPrimaryKey(New Object() {"R004ART"})
            Pestaña("Detalles")
            Dim arbol As TreeView = Pantallas.Control(Of TreeView)(form, "tvwRutas")
            arbol.SelectedNode = arbol.Nodes(0)
            Application.DoEvents()
            Dim mostrado As String = Nothing
            Mensajes.Dialogos("frmRutaOficio") = Sub(d As Form)
                                                     mostrado = Pantallas.Control(Of System.Windows.Forms.Control)(d, "lblIdOperacion").Text
                                                     Dim data As DataTable = DirectCast(Pantallas.Control(Of Grid)(d, "jsRutaOficio").DataSource, DataTable)
                                                     Dim dr As DataRow = data.NewRow()
                                                     dr("IDRutaOp") = 400403 : dr("IDOficio") = "OPE"
                                                     data.Rows.Add(dr)
                                                     d.BeginInvoke(New MethodInvoker(AddressOf Pantallas.Control(Of System.Windows.Forms.Button)(d, "CmOK").PerformClick))
                                                 End Sub
            ClicEnBoton(Pantallas.Control(Of Grid)(form, "GridRutas"), "Oficios")

            Assert.AreEqual("R004TRT", mostrado)
            Assert.AreEqual(1, BusinessHelper.CreateBusinessObject("RutaOficio").Filter(New NumberFilterItem("IDRutaOp", 400403)).Select("IDOficio = 'OPE'").Length)
        Finally
            Mensajes.Dialogos.Clear()
            Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject("RutaOficio")
            Dim dt As DataTable = bo.Filter(New NumberFilterItem("IDRutaOp", 400403))
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End Try
    End Sub

    <Test()> Public Sub LasOperacionesDelTipoDeRutaSeVenYSusDialogosSonDeSoloLectura()
        form.NavigateToPrimaryKey(New Object() {"C4-EJE"})
        Pestaña("Detalles")
        Dim arbol As TreeView = Pantallas.Control(Of TreeView)(form, "tvwRutas")
        arbol.SelectedNode = arbol.Nodes(0)
        Application.DoEvents()
        Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridRutas")
        Assert.AreEqual(New String() {"R004TOR", "R004TRT"}, Pantallas.Campo(grid, "IDOperacion").ToArray())
        Dim permitido As Janus.Windows.GridEX.InheritableBoolean = Nothing
        Mensajes.Dialogos("frmRutaOficio") = Sub(d As Form)
                                                 permitido = Pantallas.Control(Of Grid)(d, "jsRutaOficio").AllowAddNew
                                                 d.BeginInvoke(New MethodInvoker(AddressOf Pantallas.Control(Of System.Windows.Forms.Button)(d, "CmbCancel").PerformClick))
                                             End Sub
        Try
            ClicEnBoton(grid, "Oficios")
        Finally
            Mensajes.Dialogos.Clear()
        End Try
        Assert.AreEqual(Janus.Windows.GridEX.InheritableBoolean.False, permitido)
    End Sub

    <Test()> Public Sub NuevaRutaLaGuardaSinPreguntarSiCerrar()
        Try
            form.NavigateToPrimaryKey(New Object() {"C4-MESA2"})
            Mensajes.Dialogos("frmAddRuta") = Sub(d As Form)
                                                  Dialogos.Escribir(d, "txtIDRuta", "R1")
                                                  Dialogos.Escribir(d, "txtDescRuta", "Ruta nueva")
                                                  d.BeginInvoke(New MethodInvoker(AddressOf Pantallas.Control(Of System.Windows.Forms.Button)(d, "CmbAceptar").PerformClick))
                                              End Sub
            DirectCast(form.GetType().GetProperty("mnuAddRuta", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand).PerformClick()
            Application.DoEvents()

            Assert.AreEqual(0, Mensajes.Textos.Count, String.Join(" | ", Mensajes.Textos))
            StringAssert.StartsWith("R1 -> Ruta nueva", Pantallas.Control(Of TreeView)(form, "tvwRutas").Nodes(0).Text)
        Finally
            Mensajes.Dialogos.Clear()
            Dim bo As New ArticuloRuta
            Dim dt As DataTable = bo.Filter(New StringFilterItem("IDArticulo", "C4-MESA2"))
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End Try
    End Sub

    ''' <summary>A click on the button cell of the column in the grid's first row, the pointer on it.</summary>
    Private Shared Sub ClicEnBoton(ByVal grid As Grid, ByVal columna As String)
        grid.Row = 0
        grid.CurrentColumn = grid.RootTable.Columns(columna)
        Application.DoEvents()
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim dgv As DataGridView = DirectCast(GetType(GridEX).GetField("dgv", flags).GetValue(grid), DataGridView)
        Dim celda As Drawing.Rectangle = dgv.GetCellDisplayRectangle(dgv.CurrentCell.ColumnIndex, dgv.CurrentCell.RowIndex, False)
        Cursor.Position = dgv.PointToScreen(New Drawing.Point(celda.X + celda.Width \ 2, celda.Y + celda.Height \ 2))
        GetType(Control).GetMethod("OnClick", flags).Invoke(dgv, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Sub Pestaña(ByVal clave As String)
        Dim tab As Cyrinex.Expertis.Engine.UI.Tab = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Tab)(form, "Tab1")
        tab.SelectedTab = tab.TabPages(clave)
        Application.DoEvents()
    End Sub

    Private Shared Function Componentes(ByVal bo As BusinessHelper, ByVal articulo As String) As String()
        Return bo.Filter(New StringFilterItem("IDArticulo", articulo), "IDComponente").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDComponente"))).ToArray()
    End Function

End Class
