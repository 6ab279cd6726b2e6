' 110 Help: the help page (frmHelp) and the online support questions (CIIncidencias) opened from their
' menu items (Empresa > Herramientas), the aliases the Shell's Ayuda menu opens.
<TestFixture()> Public Class HelpTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ' The help page is the address the program's row gives (xProgram.Url), shown in the form's browser.
    <Test()> Public Sub LaAyudaAbreLaDireccionDeSuPrograma()
        Dim form As FormBase = DirectCast(ShellSession.OpenProgram("CIHELP"), FormBase)
        Try
            Assert.AreEqual("frmHelp", form.GetType().Name)
            Assert.AreEqual("http://localhost/Expertis/Ayuda/index.htm", form.ProgramInfo.Url)
            Assert.IsNotNull(DatosEmpresaTests.Campo(Of System.Windows.Forms.WebBrowser)(form, "wbsHelp"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The questions come from the support service (121 HelpOnline, an outside database named by the
    ' CRMSAAS_ConnectionString setting): with none set up the query brings no questions, and the
    ' states box lists the questions' states.
    <Test()> Public Sub ElSoporteOnlineConsultaLasPreguntasDelServicio()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIONLINEHELP"), CIMnto)
        Try
            Dim estados As DataView = DirectCast(DatosEmpresaTests.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxEstado").DataSource, DataView)
            CollectionAssert.Contains((From r As DataRowView In estados Select CStr(r("Text"))).ToList(), "Registrado")

            form.Execute()
            Application.DoEvents()
            Assert.AreEqual(0, form.Grid.RowCount)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
