' 043 ObraPromo: the promotions screen's first record, a work of 2024 (078's rental A-EJ-01), shows with
' the default fiscal year of its start date, in which its accounts are read.
<TestFixture()> Public Class Registro043Tests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    <Test()> Public Sub LaPrimeraObraSeMuestraConElEjercicioDeSuFecha()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Expertis.ScreenSupport.Ayudas.Abrir("MOBPROMO"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
            Expertis.ScreenSupport.Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {97800200}))
            Assert.AreEqual("A-EJ-01", form.CurrentRow("NObra"))
            Assert.AreEqual("OBR24", form.GetType().Assembly.GetType("Cyrinex.Expertis.Application.ERP.ObraPromo.ObraPromoGeneral").GetField("mEjercicioActual").GetValue(Nothing))
        Finally
            Expertis.ScreenSupport.ShellSession.CloseForms()
        End Try
    End Sub

End Class
