' 223 Tools.PresentationTasks: the presentation program (FrmMain, PRESENTACIONES under Empresa >
' Herramientas) and its actions, kept in PresentationTasks.Config in the working folder: each test
' works in a folder of its own.
<TestFixture()> Public Class PresentacionesTests

    Private mCarpeta As String
    Private mCarpetaAnterior As String

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub CrearCarpeta()
        mCarpetaAnterior = Environment.CurrentDirectory
        mCarpeta = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(mCarpeta)
        Environment.CurrentDirectory = mCarpeta
        Cyrinex.Expertis.Tools.PresentationTasks.General.MyDirectory = IO.Path.Combine(mCarpeta, "PresentationTasks.Config")
    End Sub

    <TearDown()> Public Sub BorrarCarpeta()
        ShellSession.CloseForms()
        Environment.CurrentDirectory = mCarpetaAnterior
        IO.Directory.Delete(mCarpeta, True)
    End Sub

    Private Shared Function Accion(ByVal tipo As Integer, ByVal path As String, ByVal secs As Integer) As Cyrinex.Expertis.Tools.PresentationTasks.StActions
        Return New Cyrinex.Expertis.Tools.PresentationTasks.StActions With {.Type = tipo, .Path = path, .Secs = secs, .Activated = False}
    End Function

    ' With every action switched off the program says so at its start and stays stopped: the
    ' timer that shows the reset window on hover is off too.
    <Test()> Public Sub SinAccionesActivasElProgramaQuedaDetenido()
        Cyrinex.Expertis.Tools.PresentationTasks.General.SaveActions({Accion(0, "imagen.jpg", 5)})
        Dim form As Form = Nothing
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = ShellSession.OpenProgram("PRESENTACIONES"), DialogResult.OK)

        CollectionAssert.Contains(textos, "Revise el listado de acciones, no hay ninguna activa para ejecutar")
        Assert.AreEqual("EJECUTAR ACCIONES", Ayudas.Control(Of Control)(form, "BtnExecActions").Text)
        Assert.IsFalse(Ayudas.Campo(Of System.Windows.Forms.Timer)(form, "_TimerCheckCenter").Enabled)
    End Sub

    ' A Task action saved with no font for its appointments (an empty element) loads again.
    <Test()> Public Sub UnaAccionDeCitasSinFuenteDeCitasSeVuelveACargar()
        Dim citas As Cyrinex.Expertis.Tools.PresentationTasks.StActions = Accion(4, Nothing, 30)
        citas.FontMeetingName = ""
        Cyrinex.Expertis.Tools.PresentationTasks.General.SaveActions({citas})

        Dim acciones As Cyrinex.Expertis.Tools.PresentationTasks.StActions() = Cyrinex.Expertis.Tools.PresentationTasks.General.LoadActions()
        Assert.AreEqual(1, acciones.Length)
        Assert.AreEqual(4, acciones(0).Type)
        Assert.AreEqual(30, acciones(0).Secs)
    End Sub

    ' The actions editor opened from the program shows the saved action and adds another step.
    <Test()> Public Sub ElEditorDeAccionesAnadeUnPaso()
        Cyrinex.Expertis.Tools.PresentationTasks.General.SaveActions({Accion(0, "imagen.jpg", 5)})
        Dim form As Form = Nothing
        Ayudas.Responder(Sub() form = ShellSession.OpenProgram("PRESENTACIONES"), DialogResult.OK)
        Dim pasos As Integer = -1
        Dim textos As List(Of String) = Ayudas.Responder(Sub() Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnEditActions").PerformClick(), Function(t As String) DialogResult.OK,
                                                         Sub(dialogo As Form)
                                                             Try
                                                                 Ayudas.Campo(Of Janus.Windows.UI.CommandBars.UICommand)(dialogo, "_CmdAdd").PerformClick()
                                                                 pasos = Ayudas.Campo(Of FlowLayoutPanel)(dialogo, "_FlowActions").Controls.Count
                                                             Finally
                                                                 dialogo.DialogResult = DialogResult.Cancel
                                                             End Try
                                                         End Sub)

        CollectionAssert.IsEmpty(textos)
        Assert.AreEqual(2, pasos)
    End Sub

    ' The content image's preview button (the options of a Task action, opened as CtrlAction.ConfigCita
    ' opens them) shows the content image in its own mode, not the no-meetings one.
    <Test()> Public Sub LaVistaPreviaDeLaImagenDeContenidoMuestraEsaImagen()
        Dim citas As Cyrinex.Expertis.Tools.PresentationTasks.StActions = Accion(4, Nothing, 30)
        citas.ImgSrcCont = IO.Path.Combine(mCarpeta, "contenido.bmp")
        citas.ImgSrcContMode = ImageLayout.Stretch
        citas.ImgNoTask = IO.Path.Combine(mCarpeta, "sincitas.bmp")
        citas.ImgNoTaskMode = ImageLayout.Tile
        Using contenido As New System.Drawing.Bitmap(3, 3), sinCitas As New System.Drawing.Bitmap(5, 5)
            contenido.Save(citas.ImgSrcCont, System.Drawing.Imaging.ImageFormat.Bmp)
            sinCitas.Save(citas.ImgNoTask, System.Drawing.Imaging.ImageFormat.Bmp)
        End Using
        Dim ancho As Integer = -1
        Dim modo As ImageLayout = ImageLayout.None
        Using form As New Cyrinex.Expertis.Tools.PresentationTasks.FrmOptions()
            form.Options = citas
            form.Show()
            Ayudas.Control(Of Janus.Windows.UI.Tab.UITab)(form, "TbcOptions").SelectedTab = Ayudas.Control(Of Janus.Windows.UI.Tab.UITabPage)(form, "UITbPageCita")
            Ayudas.Responder(Sub() Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnImgContPreview").PerformClick(), Function(t As String) DialogResult.Cancel,
                             Sub(dialogo As Form)
                                 Dim panel As System.Windows.Forms.Panel = Ayudas.Control(Of System.Windows.Forms.Panel)(dialogo, "PnlImage")
                                 ancho = panel.BackgroundImage.Width
                                 modo = panel.BackgroundImageLayout
                                 dialogo.Close()
                             End Sub)
        End Using

        Assert.AreEqual(3, ancho)
        Assert.AreEqual(ImageLayout.Stretch, modo)
    End Sub

    ' A font asked for bold and italic is both.
    <Test()> Public Sub UnaFuenteNegritaYCursivaLlevaAmbosEstilos()
        Using fuente As System.Drawing.Font = Cyrinex.Expertis.Tools.PresentationTasks.General.GetFont(True, True, False, False, "Verdana", 12)
            Assert.AreEqual(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, fuente.Style)
        End Using
    End Sub

End Class
