' 026 Empresa: the company and campaign screens moved to their first record with the navigator, as a
' user does: the company's card button gets the company shown, a campaign without a picture shows the
' program's icon in its place.
<TestFixture()> Public Class Registro026Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Primero(ByVal [alias] As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir([alias]), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.GoFirst))
        Return form
    End Function

    <Test()> Public Sub LaFichaDeLaEmpresaEsLaDeLaEmpresaMostrada()
        Try
            Dim form As SimpleMnto = Primero("MNTEMPRESA")
            Assert.AreEqual(form.CurrentRow("IDEmpresa"), DirectCast(form, Cyrinex.Expertis.Application.ERP.Empresa.MntoEmpresa).BFEmpresa.IDEmpresa)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaCampanaSinImagenMuestraElIconoDelPrograma()
        Try
            Dim form As SimpleMnto = Primero("CAMPANA")
            Assert.IsNotNull(form.CurrentRow)
            Assert.IsNotNull(Ayudas.Campo(Of Object)(form, "Data").InitialImage)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
