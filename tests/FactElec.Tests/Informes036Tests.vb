' 036 ImpresionFacturasVenta: MNTPRINTFV lists the DAA print (BDGDAAALL), whose handler prints in
' its place the excise models of the ticked invoices' DAAs, and asks for invoices when none is
' ticked (issue 46).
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

    <Test()> Public Sub LosDAADeLasFacturasPidenFacturasMarcadas()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("MNTPRINTFV"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        CollectionAssert.AreEqual({"No se han seleccionado registros."}, Ayudas.Imprimir(form, "BDGDAAALL"))
    End Sub

End Class
