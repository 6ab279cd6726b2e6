' 023 Diario: the accumulated balances of an account print what the query shows, with the year's and
' the account's names and the currencies' decimals (issue 46).
<TestFixture()> Public Class Informes023Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub AcumuladosDeUnaCuentaImprimenLaConsultaConElEjercicioYLaCuenta()
        Dim form As CIMnto = Nothing
        Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CUENTAACU"), CIMnto), DialogResult.OK)
        Ayudas.Control(Of AdvSearch)(form, "AdvIDEjercicio").Value = "DIA24"
        Ayudas.Control(Of AdvSearch)(form, "AdvCuenta").Text = "572000001"
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.IsEmpty(Ayudas.Imprimir(form, "CICUACUM"))
        Dim filas As Integer = DirectCast(form.Grid.DataSource, DataTable).Rows.Count
        Assert.Greater(filas, 0)
        Assert.AreEqual(filas, Ayudas.Informe().Rows.Count)
        Dim doc As Object = Ayudas.Documento()
        StringAssert.Contains("DIA24", doc.DataDefinition.FormulaFields("IDEjercicio").Text)
        StringAssert.Contains("572000001", doc.DataDefinition.FormulaFields("IDCContable").Text)
    End Sub

End Class
