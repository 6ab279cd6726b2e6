' 003 Alquiler: the service order (LODS) printed from the rental's print command: the screen binds the
' rows of its chosen work.
<TestFixture()> Public Class Informes003Tests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.Ayudas.Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    <Test()> Public Sub LaOrdenDeServicioTomaElTrabajoDelAlquiler()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Expertis.ScreenSupport.Ayudas.Abrir("OBALQUILER"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Expertis.ScreenSupport.Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {300301}))
        Expertis.ScreenSupport.Ayudas.Imprimir(form, "LODS")
        Dim orden As DataTable = Expertis.ScreenSupport.Ayudas.Informe()
        Assert.AreEqual({"300311"}, (From r As DataRow In orden.Rows Select CStr(r("IDTrabajo"))).ToArray())
        Assert.AreEqual("Alquiler de andamios (Valle)", orden.Rows(0)("DescObra"))
    End Sub

End Class
