' 019 ControlCaja: the till's control (TPVCONTROL) finds an items' family typed in its family filter
' (entity FamiliaArticulo).
<TestFixture()> Public Class Registro019Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    <Test()> Public Sub ElControlDeCajaEncuentraLaFamiliaTecleada()
        Dim form As System.Windows.Forms.Form = Nothing
        Pantallas.Responder(Sub() form = ShellSession.OpenProgram("TPVCONTROL"))
        Dim familia As Cyrinex.Expertis.Engine.UI.AdvSearch = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvFamiliaArticulo")
        familia.Text = "TF2"
        Pantallas.SinMensajes(Sub() Pantallas.Salir(familia))
        Assert.AreEqual("Familia dos", familia.SelectedRow()("DescFamilia"))
    End Sub

End Class
