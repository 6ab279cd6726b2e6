' 032 FacturaVenta: MFACTV's invoice certificates print the current invoice.
<TestFixture()> Public Class Informes032Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub ElCertificadoDeLaFacturaSeFiltraPorLaFacturaActual()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MFACTV"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {320001}))
        ' The export dialog it asks through is accepted as it comes.
        Ayudas.Imprimir(form, "FACTCERTDES")
        Dim doc As Object = Ayudas.Documento()
        Assert.AreEqual("FACTCERTDES", doc.Name)
        StringAssert.Contains("320001", doc.RecordSelectionFormula)
    End Sub

End Class
