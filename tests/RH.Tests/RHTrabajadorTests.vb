' 054 RH: the jobs of the human resources screens on the seeded employees of 082 (RH01 Ana García,
' who reports to RH02 Luis Pérez, both of company E1 with an active contract): the employee file
' opened on an employee saves its changes, a new hiring through its dialog becomes the active
' contract with the situation its state brings, and the organisation chart draws the employees of
' the company with the lines between them.
<TestFixture()> Public Class RHTrabajadorTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    Private Function AbrirEn(ByVal [alias] As String, ByVal filtro As IFilter) As Form
        Dim form As Form = Nothing
        Dim dialogos As New List(Of String)
        Responder(Sub()
                      form = ExpertisApp.OpenForm([alias], filtro)
                      Application.DoEvents()
                  End Sub, Function(f As Form)
                               dialogos.Add(Texto(f))
                               Return DialogResult.OK
                           End Function)
        Assert.IsEmpty(dialogos, String.Join(" | ", dialogos))
        Return form
    End Function

    <Test()> Public Sub LaFichaDelTrabajadorMuestraElTrabajadorYGuardaSusCambios()
        Dim form As SimpleMnto = DirectCast(AbrirEn("RHOPER", New StringFilterItem("IDOperario", "RH01")), SimpleMnto)
        Try
            Assert.AreEqual("Ana García", form.CurrentRow("DescOperario"))
            Assert.AreEqual("Alta", form.CurrentRow("InfoTrabajador"))
            form.CurrentRow("Telefono") = "944000111"
            Dim dialogos As New List(Of String)
            Responder(Sub() form.UpdateData(), Function(f As Form)
                                                   dialogos.Add(Texto(f))
                                                   Return DialogResult.OK
                                               End Function)
            Assert.IsEmpty(dialogos, String.Join(" | ", dialogos))
            Assert.AreEqual("944000111", New RHOperario().SelOnPrimaryKey("RH01").Rows(0)("Telefono"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaNuevaContratacionEsElContratoActivoConLaSituacionDeSuEstado()
        Dim frm As New Cyrinex.Expertis.Application.ERP.RH.frmNuevoContrato
        Try
            Responder(Sub() frm.NuevaContratacion("RH01", "Ana García", "12345678Z"),
                      Function(f As Form)
                          If f IsNot frm Then Return DialogResult.OK
                          Control(Of AdvSearch)(f, "advIDEmpresa").Text = "E1"
                          Control(Of AdvSearch)(f, "advIDSeccion").Text = "PRD"
                          Control(Of AdvSearch)(f, "advIDContratoSS").Text = "401"
                          Control(Of CalendarBox)(f, "cbxFechaInicio").Value = #1/2/2025#
                          Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "CmbAceptar").PerformClick()
                          Return DialogResult.None
                      End Function)
            Assert.AreEqual(DialogResult.OK, frm.DialogResult)
            Assert.AreEqual("ACT", frm.IDSituacion)
            Dim contratos As DataTable = New RHOperarioContrato().Filter(New StringFilterItem("IDOperario", "RH01"), "IDOpContrato")
            Dim activos As DataRow() = contratos.Select("Activo = true")
            Assert.AreEqual(1, activos.Length)
            Assert.AreEqual("401", activos(0)("IDContratoSS"))
            Assert.AreEqual(#1/2/2025#, activos(0)("FechaIngreso"))
        Finally
            Dim bo As New RHOperarioContrato
            Dim nuevos As DataTable = bo.Filter(New StringFilterItem("IDOperario", "RH01"))
            For Each r As DataRow In nuevos.Select("IDOpContrato <> 900001")
                Dim uno As DataTable = nuevos.Clone()
                uno.ImportRow(r)
                bo.Delete(uno)
            Next
            Dim anterior As DataTable = bo.SelOnPrimaryKey(900001)
            anterior.Rows(0)("Activo") = True
            bo.Update(anterior)
            frm.Dispose()
        End Try
    End Sub

    <Test()> Public Sub ElOrganigramaDibujaLosTrabajadoresDeLaEmpresaYSusLineas()
        Dim form As Form = AbrirEn("RHGRAFORGANI", New StringFilterItem("IDEmpresa", "E1"))
        Try
            Dim etiquetas As System.Windows.Forms.Label() = DirectCast(form.GetType().GetField("aLabels", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), System.Windows.Forms.Label())
            Dim textos As List(Of String) = etiquetas.Select(Function(l) l.Text).ToList()
            Assert.IsTrue(textos.Any(Function(t) t.Contains("Luis Pérez")), String.Join(" | ", textos))
            Assert.IsTrue(textos.Any(Function(t) t.Contains("Ana García")), String.Join(" | ", textos))
            Dim lineas As ICollection = DirectCast(form.GetType().GetField("aLines", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), ICollection)
            Assert.Greater(lineas.Count, 0)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
