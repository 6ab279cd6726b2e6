' 113 ImpresionAlbaranVenta: MntoPrintAV (Ventas > Albaranes > Impresión de Albaranes de Venta), the
' delivery notes of a counter; the checked ones printed, priced (AV) or unpriced (AVNOVAL) as their
' customer says, with its copies, and mailed only when every checked note has an address.
<TestFixture()> Public Class ImpresionAlbaranVentaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Buscar() As CIMnto
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("IMPALBV"), CIMnto)
        Pantallas.Control(Of AdvSearch)(form, "FwiContador").Text = "AV113"
        Pantallas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    ''' <summary>
    ''' The notes each report shown in the Shell's report viewers prints, by report alias: the rows its
    ''' run wrote to the printing auxiliary table (one per copy), by the note's key.
    ''' </summary>
    Private Shared Function Informes() As Dictionary(Of String, List(Of Integer))
        Dim r As New Dictionary(Of String, List(Of Integer))
        For Each visor As Form In ShellSession.Shell.MdiChildren.Where(Function(f) f.GetType().FullName = "Cyrinex.Expertis.Engine.UI.ReportViewer")
            Dim gestor As Object = Pantallas.Campo(Of Object)(visor, "mReportManager")
            Dim informe As Cyrinex.Expertis.Engine.UI.Report = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Report)(gestor, "mReport")
            Dim filas As DataTable = New DataEngine().Filter("xPrintingAuxiliarTable", New GuidFilterItem("IdProcess", informe.ProcessID))
            r(informe.Alias) = (From f As DataRow In filas.Rows Select CInt(f("NumericLink"))).OrderBy(Function(x) x).ToList()
        Next
        Return r
    End Function

    <Test()> Public Sub MntoPrintAVImprimeValoradosYSinValorarPorSeparado()
        Dim form As CIMnto = Buscar()
        CollectionAssert.AreEquivalent({"AV113-1", "AV113-2"}, Pantallas.Columna(form.Grid, "NAlbaran"))
        Assert.AreEqual("Ferretería Central S.L.", form.Grid.GetRow(Pantallas.Fila(form.Grid, "NAlbaran", "AV113-1")).Cells("RazonSocial").Value)

        Pantallas.Marcar(form, "NAlbaran", "AV113-1")
        Pantallas.Marcar(form, "NAlbaran", "AV113-2")
        Dim textos As List(Of String) = Pantallas.Accion(form, "Imprimir Albarán", Function(f As Form, t As String) DialogResult.OK)
        CollectionAssert.IsEmpty(textos)
        ' The priced note's customer asks for two copies, the unpriced one's for one.
        Dim impresos As Dictionary(Of String, List(Of Integer)) = Informes()
        CollectionAssert.AreEqual({1130001, 1130001}, impresos("AV"))
        CollectionAssert.AreEqual({1130002}, impresos("AVNOVAL"))
        Assert.AreEqual(0, form.Grid.CheckedRecordsCount)
    End Sub

    <Test()> Public Sub SinCorreoEnAlgunaLineaNoSeEnviaNinguno()
        Dim form As CIMnto = Buscar()
        Pantallas.Marcar(form, "NAlbaran", "AV113-1")
        Pantallas.Marcar(form, "NAlbaran", "AV113-2")
        Dim textos As List(Of String) = Pantallas.Accion(form, "Enviar Mail", Function(f As Form, t As String) DialogResult.Yes)
        Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
        StringAssert.Contains("no tienen un mail asociado", textos(1))
    End Sub

    ' A mail run removes the notes' PDFs it wrote, and no other PDF of the program's folder.
    <Test()> Public Sub EnviarMailNoBorraOtrosPdfDeLaCarpeta()
        ' The notes' mail account, at a local port nothing listens on: the mail is not sent.
        Dim cuentas As New Correos
        Dim cuenta As DataTable = cuentas.AddNewForm()
        cuenta.Rows(0)("Entidad") = "AlbaranVentaCabecera" : cuenta.Rows(0)("SmtpServer") = "localhost" : cuenta.Rows(0)("PortServer") = 9
        cuenta.Rows(0)("Correo") = "albaranes@empresa.local"
        cuentas.Update(cuenta)
        Dim otro As String = IO.Path.Combine(ExpertisApp.Path, "Catalogo.pdf")
        IO.File.WriteAllText(otro, "%PDF-1.4")
        Try
            Dim form As CIMnto = Buscar()
            Pantallas.Marcar(form, "NAlbaran", "AV113-1")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Enviar Mail", Function(f As Form, t As String) If(t IsNot Nothing AndAlso t.StartsWith("Se procederá"), DialogResult.Yes, DialogResult.OK))
            Assert.IsTrue(textos.Contains("Introduzca Contraseña/Usuario"), String.Join(" | ", textos))
            Assert.IsTrue(IO.File.Exists(otro), String.Join(" | ", textos))
        Finally
            IO.File.Delete(otro)
            cuentas.Delete(cuentas.Filter(New StringFilterItem("Correo", "albaranes@empresa.local")))
        End Try
    End Sub

End Class
