' 009/010 the statistical headings (entity PartidaEstadistica, tbMaestroPartidaEstadistica): the NC code
' typed in the SILICIE ledger's filter (BDGSILASIENTO, advCodigoNC) is found with its description.
<TestFixture()> Public Class Registro010Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub ElCodigoNCDelLibroSilicieEsUnaPartidaEstadistica()
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGSILASIENTO"), CIMnto))
        Try
            Dim nc As AdvSearch = Pantallas.Campo(Of AdvSearch)(form, "advCodigoNC")
            nc.Text = "22042109"
            Pantallas.SinMensajes(Sub() Pantallas.Salir(nc))
            Assert.AreEqual("Vino tinto en envases de hasta 2 l", nc.SelectedRow()("DescPartidaEstadistica"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
