' 139 VisorInmuebles: frmVisual opened from its menu item (Obras > Inmuebles > Visor de inmuebles):
' the assets' tree from vfrmVisual (an asset under its subfamily, else under its family), a plan saved as
' Save writes it and opened as Open reads it, a right click selecting the area under the pointer (the
' zoom undone), and the shape menu's Lock, Transparency and Delete.
<TestFixture()> Public Class VisorInmueblesTests

    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    Private Shared Function Campo(ByVal form As Object, ByVal nombre As String) As Object
        Return form.GetType().GetField(nombre, Flags).GetValue(form)
    End Function

    Private Shared Function Comando(ByVal form As Object, ByVal nombre As String) As Janus.Windows.UI.CommandBars.UICommand
        Return DirectCast(Campo(form, "_" & nombre), Janus.Windows.UI.CommandBars.UICommand)
    End Function

    ''' <summary>A user's right click on the plan (its OnMouseDown, as the window gets it).</summary>
    Private Shared Sub ClicDerecho(ByVal panel As System.Windows.Forms.Control, ByVal x As Integer, ByVal y As Integer)
        GetType(System.Windows.Forms.Control).GetMethod("OnMouseDown", Flags).Invoke(panel, _
            New Object() {New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Right, 1, x, y, 0)})
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Shared Function Nodos(ByVal nodes As System.Windows.Forms.TreeNodeCollection) As List(Of System.Windows.Forms.TreeNode)
        Dim todos As New List(Of System.Windows.Forms.TreeNode)
        For Each n As System.Windows.Forms.TreeNode In nodes
            todos.Add(n)
            todos.AddRange(Nodos(n.Nodes))
        Next
        Return todos
    End Function

    Private Shared Function NodoActivo(ByVal tree As System.Windows.Forms.TreeView, ByVal id As String) As System.Windows.Forms.TreeNode
        Return Nodos(tree.Nodes).First(Function(n) n.Tag IsNot Nothing AndAlso CStr(n.Tag.IdActivo) = id)
    End Function

    ''' <summary>A plan as Save writes it: an image and one area keyed by an asset.</summary>
    Private Shared Function GuardarPlano() As String
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "visor139")
        IO.Directory.CreateDirectory(dir)
        Dim imagen As String = IO.Path.Combine(dir, "planta.bmp")
        Using bmp As New System.Drawing.Bitmap(200, 150)
            bmp.Save(imagen, System.Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Dim grf As New Cyrinex.Expertis.Application.ERP.VisorInmuebles.Grafo
        grf.ImageFile = imagen
        Dim sh As New Cyrinex.Expertis.Application.ERP.VisorInmuebles.Shape(New System.Drawing.Drawing2D.GraphicsPath)
        sh.GraphicsPath.AddRectangle(New System.Drawing.Rectangle(20, 10, 100, 50))
        sh.Key = "V139-A1"
        sh.Text = "Grúa torre 1"
        sh.Type = Cyrinex.Expertis.Application.ERP.VisorInmuebles.frmVisual.Type.Activo
        sh.BackColor = System.Drawing.Color.Red.ToArgb()
        grf.Shapes.Add(sh)
        Dim plano As String = IO.Path.Combine(dir, "planta.xml")
        Using fs As New IO.FileStream(plano, IO.FileMode.Create)
            Dim ser As New System.Xml.Serialization.XmlSerializer(grf.GetType)
            ser.Serialize(fs, grf)
        End Using
        Return plano
    End Function

    <Test()> Public Sub VisorMuestraLosActivosPorTipoFamiliaYSubfamilia()
        Dim form As System.Windows.Forms.Form = Expertis.ScreenSupport.ShellSession.OpenProgram("VISORINMUEBLES")
        Try
            Assert.IsInstanceOf(Of Cyrinex.Expertis.Application.ERP.VisorInmuebles.frmVisual)(form)
            Dim tree As System.Windows.Forms.TreeView = DirectCast(form.Controls.Find("tvwActivos", True)(0), System.Windows.Forms.TreeView)

            Dim grua As System.Windows.Forms.TreeNode = NodoActivo(tree, "V139-A1")
            Assert.AreEqual("GT-001 - Grúa torre 1", grua.Text)
            Assert.AreEqual("V139S -> Grúas", grua.Parent.Text)
            Assert.AreEqual("V139F -> Elevación", grua.Parent.Parent.Text)
            Assert.AreEqual("V139T -> Maquinaria de obra", grua.Parent.Parent.Parent.Text)
            ' The platform has no subfamily: it hangs from the family, the same node as the crane's.
            Dim plataforma As System.Windows.Forms.TreeNode = NodoActivo(tree, "V139-A2")
            Assert.AreSame(grua.Parent.Parent, plataforma.Parent)
            Assert.AreEqual("Plataforma 1", plataforma.Tag.DescActivo)
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnPlanoGuardadoSeAbreConSusAreasYUnClicDerechoSeleccionaLaDelPuntero()
        Dim plano As String = GuardarPlano()
        Dim form As Cyrinex.Expertis.Application.ERP.VisorInmuebles.frmVisual = _
            DirectCast(Expertis.ScreenSupport.ShellSession.OpenProgram("VISORINMUEBLES"), Cyrinex.Expertis.Application.ERP.VisorInmuebles.frmVisual)
        Try
            ' What Open does with the file the user picks.
            form.GetType().GetMethod("OpenGrafo", Flags).Invoke(form, New Object() {plano, True})
            Dim grf As Cyrinex.Expertis.Application.ERP.VisorInmuebles.Grafo = DirectCast(Campo(form, "grf"), Cyrinex.Expertis.Application.ERP.VisorInmuebles.Grafo)
            Assert.AreEqual(1, grf.Shapes.Count)
            Dim sh As Cyrinex.Expertis.Application.ERP.VisorInmuebles.Shape = grf.Shapes(0)
            Assert.AreEqual("V139-A1", sh.Key)
            Assert.AreEqual(System.Drawing.Color.Red.ToArgb(), sh.BackColor)
            Assert.AreEqual(New System.Drawing.RectangleF(20, 10, 100, 50), sh.GraphicsPath.GetBounds())
            Assert.AreEqual(200, grf.GetImage().Width)

            ' A right click inside the area (the view not moved nor zoomed) selects it and opens its
            ' menu with Gestión on (the area has a key) and Open off (it links no other plan).
            Dim panel As System.Windows.Forms.Control = form.Controls.Find("Panel2", True)(0)
            ClicDerecho(panel, 50, 30)
            Assert.AreSame(sh, Campo(form, "SelectedShape"))
            Dim gestion As Janus.Windows.UI.CommandBars.UICommand = Comando(form, "mnuGestion")
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.True, gestion.Enabled)
            Dim abrir As Janus.Windows.UI.CommandBars.UICommand = Comando(form, "mnuOpen")
            Assert.AreEqual(Janus.Windows.UI.InheritableBoolean.False, abrir.Enabled)

            ' A right click outside every area selects none; with the plan zoomed to twice its size
            ' (the track bar at 10) a point inside the area on screen at zoom 1 falls outside it, and
            ' Reset brings the zoom back.
            ClicDerecho(panel, 300, 200)
            Assert.IsNull(Campo(form, "SelectedShape"))
            Dim zoom As System.Windows.Forms.TrackBar = DirectCast(form.Controls.Find("TrackBar1", True)(0), System.Windows.Forms.TrackBar)
            zoom.Value = 10
            ClicDerecho(panel, 30, 20)
            Assert.IsNull(Campo(form, "SelectedShape"))
            Comando(form, "ResetCmd").PerformClick()
            ClicDerecho(panel, 30, 20)
            Assert.AreSame(sh, Campo(form, "SelectedShape"))

            ' The shape menu: Lock locks the area (and clears the selection), Transparency empties its
            ' colour, Delete takes it off the plan.
            Comando(form, "mnuLock").PerformClick()
            Assert.IsTrue(sh.Locked)
            Assert.IsNull(Campo(form, "SelectedShape"))
            ClicDerecho(panel, 50, 30)
            Comando(form, "mnuTransparency").PerformClick()
            Assert.AreEqual(System.Drawing.Color.Empty.ToArgb(), sh.BackColor)
            Comando(form, "mnuDelete").PerformClick()
            Assert.AreEqual(0, grf.Shapes.Count)
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

    ' An area left transparent (colour 0) is outlined thin; an area painted after it keeps its outline 2
    ' wide, so the outline reaches the pixel outside its edge.
    <Test()> Public Sub UnAreaTransparenteNoAdelgazaElContornoDeLasSiguientes()
        Dim grf As New Cyrinex.Expertis.Application.ERP.VisorInmuebles.Grafo
        For Each r As System.Drawing.Rectangle In {New System.Drawing.Rectangle(10, 10, 40, 40), New System.Drawing.Rectangle(100, 10, 40, 40)}
            Dim sh As New Cyrinex.Expertis.Application.ERP.VisorInmuebles.Shape(New System.Drawing.Drawing2D.GraphicsPath)
            sh.GraphicsPath.AddRectangle(r)
            sh.Text = String.Empty
            grf.Shapes.Add(sh)
        Next
        grf.Shapes(0).BackColor = System.Drawing.Color.Empty.ToArgb()
        grf.Shapes(1).BackColor = System.Drawing.Color.Red.ToArgb()
        Using bmp As New System.Drawing.Bitmap(200, 100)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                g.Clear(System.Drawing.Color.White)
                grf.Paint(g)
            End Using
            Assert.AreEqual(System.Drawing.Color.Red.ToArgb(), bmp.GetPixel(99, 30).ToArgb())
        End Using
    End Sub

End Class
