' The Shell behind the licence check (tests/ScreenSupport ShellSession), and the seeded program
' (db/system/seed/50_programs_094_shell.sql) through ExpertisApp.OpenForm.
<TestFixture()> Public Class ShellTests

    Private Shared ReadOnly ProgramaSembrado As New Guid("f0940000-0000-0000-0000-000000000001")

    Private mShell As Shell

    <SetUp()> Public Sub Abrir()
        ShellSession.Open()
        mShell = ShellSession.Shell
    End Sub

    <TearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>A Friend member of the Shell (its designer's controls).</summary>
    Private Function Miembro(Of T)(ByVal name As String) As T
        Return DirectCast(GetType(Shell).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mShell, Nothing), T)
    End Function

    <Test()> Public Sub ElShellMuestraLasAreasDelUsuarioYAbreElProgramaSembrado()
        Assert.IsTrue(mShell.Visible)

        ' One panel for the area, a button bar group for its group, an item for its program.
        Dim areas As Janus.Windows.UI.Dock.UIPanelGroup = Miembro(Of Janus.Windows.UI.Dock.UIPanelGroup)("MenuGroupPanel")
        Dim sistema As Janus.Windows.UI.Dock.UIPanelBase = (From p As Janus.Windows.UI.Dock.UIPanelBase In areas.Panels Where p.Text = "Sistema").Single()
        Assert.AreSame(areas.Panels(0), areas.SelectedPanel)
        Dim bar As Janus.Windows.ButtonBar.ButtonBar = DirectCast(sistema.Controls(0).Controls(0), Janus.Windows.ButtonBar.ButtonBar)
        Assert.AreEqual(1, bar.Groups.Count)
        Assert.AreEqual("Mantenimientos", DirectCast(bar.Groups(0).Tag, UserMenu).Description)
        Assert.AreEqual(1, bar.Groups(0).Items.Count)
        Dim item As Janus.Windows.ButtonBar.ButtonBarItem = bar.Groups(0).Items(0)
        Assert.AreEqual("Consulta interactiva", item.Text)
        Dim program As Program = DirectCast(item.Tag, Program)
        Assert.AreEqual(ProgramaSembrado, program.ProgramID)

        ' The user's enterprise database under File > Enterprise, checked.
        Dim empresas As Janus.Windows.UI.CommandBars.UICommand = mShell.UiCommandManager1.Commands("mnuFile").Commands("mnuEnterprise")
        Assert.AreEqual((From d In ExpertisApp.SessionDescriptor.UserDatabases Select d.DataBaseDescription).ToArray(),
                        (From c As Janus.Windows.UI.CommandBars.UICommand In empresas.Commands Select c.Text).ToArray())
        Assert.That(empresas.Commands.Count, Iz.GreaterThan(0))
        Assert.IsTrue(empresas.Commands(ExpertisApp.Token.DataBase.DataBaseID.ToString()).IsChecked)

        Dim form As Form = ExpertisApp.OpenForm(program)
        Application.DoEvents()
        Assert.IsNotNull(form)
        Assert.AreEqual(GetType(CIMnto), form.GetType())
        Assert.AreSame(mShell, form.MdiParent)
        Assert.IsTrue(form.Visible)
        Assert.AreEqual(New Form() {form}, mShell.MdiChildren)
        Assert.AreSame(program, DirectCast(form, FormBase).ProgramInfo)
        Assert.AreEqual("Consulta interactiva", form.Text)
        Assert.IsTrue(ExpertisApp.IsFormOpen(ProgramaSembrado))

        ' Opened again, the program's window is brought forward: no second window.
        Assert.AreSame(form, ExpertisApp.OpenForm(program))
        Assert.AreEqual(1, mShell.MdiChildren.Length)
    End Sub

    <Test()> Public Sub UnProgramaQueElUsuarioNoTieneNoSeAbreYLoDiceConSuMensaje()
        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() ExpertisApp.OpenForm("NOEXISTE"))
        Assert.AreEqual("No se encontró el programa 'NOEXISTE'. Es posible que no tenga permiso para ejecutarlo.", ex.Message)
        Assert.AreEqual(0, mShell.MdiChildren.Length)
    End Sub

    <Test()> Public Sub UnElementoDeUnaEmpresaQueNoEsDelUsuarioNoSeAbreYSeSigueEnLaSuya()
        Dim actual As Guid = ExpertisApp.Token.DataBase.DataBaseID
        ' An item file saved in another company's database, opened from Main (as a double-click on it does).
        Main.OpenItem(New ExpertisItem With {.DatabaseID = Guid.NewGuid(), .ProgramID = ProgramaSembrado})
        Application.DoEvents()

        Assert.AreEqual(actual, ExpertisApp.Token.DataBase.DataBaseID)
        Dim empresas As Janus.Windows.UI.CommandBars.UICommand = mShell.UiCommandManager1.Commands("mnuFile").Commands("mnuEnterprise")
        Assert.IsTrue(empresas.Commands(actual.ToString()).IsChecked)
        Assert.AreEqual(0, mShell.MdiChildren.Length)
    End Sub

End Class
