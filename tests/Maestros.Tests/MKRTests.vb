' 163 MKR: the tree of publishing categories (MntoCategorias) opened from its menu item (Maestros >
' Comercial): the tree and the articles of the category chosen in it, a new subcategory from the
' tree's menu (its level, parent and place), and the deletion of a branch.
<TestFixture()> Public Class MKRTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Dialogos.Vigilar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Dialogos.DejarDeVigilar()
        ShellSession.Close()
    End Sub

    Private Shared Function Nodo(ByVal arbol As TreeView, ByVal texto As String) As TreeNode
        Dim pendientes As New Queue(Of TreeNode)(arbol.Nodes.Cast(Of TreeNode)())
        While pendientes.Count > 0
            Dim n As TreeNode = pendientes.Dequeue()
            If n.Text = texto Then Return n
            For Each h As TreeNode In n.Nodes
                pendientes.Enqueue(h)
            Next
        End While
        Return Nothing
    End Function

    Private Shared Sub Menu(ByVal form As Form, ByVal nombre As String)
        Dim p As Reflection.PropertyInfo = form.GetType().GetProperty(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        DirectCast(p.GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand).PerformClick()
        Application.DoEvents()
    End Sub

    ' The tree of categories; choosing one shows it with its articles; a subcategory made from the
    ' tree's menu takes the level below its parent and the next place among its siblings.
    <Test()> Public Sub MntoCategoriasMuestraElArbolYGuardaUnaSubcategoria()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MKRCATEGORIAS"), SimpleMnto)
        Try
            Dim arbol As TreeView = Dialogos.Control(Of TreeView)(form, "treeCategorias")
            Dim raiz As TreeNode = Nodo(arbol, "K163 - Iluminación")
            Assert.IsNotNull(raiz)
            Assert.IsNotNull(Nodo(arbol, "K163-1 - Lámparas"))
            Assert.AreSame(raiz, Nodo(arbol, "K163-1 - Lámparas").Parent)

            arbol.SelectedNode = Nodo(arbol, "K163-1 - Lámparas")
            Application.DoEvents()
            Assert.AreEqual("K163-1", form.CurrentRow("IDCategoria"))
            Dim articulos As Grid = Dialogos.Control(Of Grid)(form, "GridArticulos")
            Assert.AreEqual("C163ART", articulos.GetRow(0).Cells("IDArticulo").Value)

            arbol.SelectedNode = raiz
            Application.DoEvents()
            Menu(form, "mnuNuevaCategoria1")
            Dialogos.Escribir(form, "txtIDCategoria", "K163-2")
            Dialogos.Escribir(form, "txtDescCategoria", "Apliques")
            form.UpdateData()

            Dim saved As DataRow = New MKRCategoria().SelOnPrimaryKey("K163-2").Rows(0)
            Assert.AreEqual("K163", saved("IDPadre"))
            Assert.AreEqual(1, CInt(saved("Nivel")))
            Assert.AreEqual(20, CInt(saved("Secuencia")))
            Assert.IsNotNull(Nodo(arbol, "K163-2 - Apliques"))
        Finally
            Dim c As New MKRCategoria
            Dim dt As DataTable = c.SelOnPrimaryKey("K163-2")
            If dt.Rows.Count > 0 Then c.Delete(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' "Borrar Categoría", confirmed, deletes the category chosen with its branch and their articles.
    <Test()> Public Sub BorrarUnaCategoriaBorraSuRama()
        Dim c As New MKRCategoria
        Dim dt As DataTable = c.AddNewForm()
        dt.Rows(0)("IDCategoria") = "K163-X" : dt.Rows(0)("DescCategoria") = "Rama" : dt.Rows(0)("Nivel") = 0 : dt.Rows(0)("Secuencia") = 20
        c.Update(dt)
        dt = c.AddNewForm()
        dt.Rows(0)("IDCategoria") = "K163-X1" : dt.Rows(0)("DescCategoria") = "Hoja" : dt.Rows(0)("IDPadre") = "K163-X" : dt.Rows(0)("Nivel") = 1 : dt.Rows(0)("Secuencia") = 10
        c.Update(dt)
        Dim a As New MKRArticuloCategoria
        dt = a.AddNewForm()
        dt.Rows(0)("IDCategoria") = "K163-X1" : dt.Rows(0)("IDArticulo") = "C163ART"
        a.Update(dt)

        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MKRCATEGORIAS"), SimpleMnto)
        Try
            Dim arbol As TreeView = Dialogos.Control(Of TreeView)(form, "treeCategorias")
            arbol.SelectedNode = Nodo(arbol, "K163-X - Rama")
            Application.DoEvents()
            Dim mensajes As List(Of String) = Dialogos.Responder(Sub() Menu(form, "mnuBorrarCategoria1"), DialogResult.Yes)

            CollectionAssert.AreEqual({"Se borrará la Categoría seleccionada. ¿Desea continuar?"}, mensajes)
            Assert.AreEqual(0, c.SelOnPrimaryKey("K163-X").Rows.Count)
            Assert.AreEqual(0, c.SelOnPrimaryKey("K163-X1").Rows.Count)
            Assert.AreEqual(0, a.Filter(New StringFilterItem("IDCategoria", "K163-X1")).Rows.Count)
            Assert.IsNull(Nodo(arbol, "K163-X - Rama"))
            Assert.AreEqual(1, New MKRArticuloCategoria().Filter(New StringFilterItem("IDArticulo", "C163ART")).Rows.Count)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
