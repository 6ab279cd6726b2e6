' 036 ImpresionFacturasVenta: MNTPRINTFV lists the DAA print (BDGDAAALL), whose handler prints in
' its place the excise models of the ticked invoices' DAAs (issue 46).
<TestFixture()> Public Class Informes036Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub LosDAADeLasFacturasImprimenElModelo501DeLaExportacion()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("MNTPRINTFV"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        CollectionAssert.AreEqual({"No se han seleccionado registros."}, Ayudas.Imprimir(form, "BDGDAAALL"))
        form.Grid.CheckRecord(Ayudas.Fila(form.Grid, "NFactura", "FV036-1"))
        Assert.IsEmpty(Ayudas.Imprimir(form, "BDGDAAALL"))
        Dim doc As Object = Ayudas.Documento()
        Assert.AreEqual("BDGMODELO501", doc.Name)
        StringAssert.Contains("e7100000-0000-0000-0000-000000036501", doc.RecordSelectionFormula.ToLower())
    End Sub

End Class
