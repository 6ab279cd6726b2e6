' 036 ImpresionFacturasVenta: MNTPRINTFV lists the DAA print (BDGDAAALL), whose handler prints in
' its place the excise models of the ticked invoices' DAAs, and the electronic invoice
' (IFVELEC), printed for the ticked invoices through the auxiliary table.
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

    ''' <summary>The electronic invoice prints the ticked invoices through the auxiliary table, a row a copy typed on each.</summary>
    <Test()> Public Sub LaFacturaElectronicaImprimeLasFacturasMarcadasConSusCopias()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("MNTPRINTFV"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Ayudas.Marcar(form, "NFactura", "FV036-2")
        Dim i As Integer = Ayudas.Fila(form.Grid, "NFactura", "FV036-1")
        form.CheckRecord(i)
        Ayudas.Escribir(form.Grid, i, "NumberOfCopies", "2")
        Assert.IsEmpty(Ayudas.Imprimir(form, "IFVELEC"))
        Dim proceso As String = CStr(Ayudas.Documento().RecordSelectionFormula).Split("'"c)(1)
        Dim aux As DataTable = New DataEngine().Filter("xPrintingAuxiliarTable", New GuidFilterItem("IdProcess", New Guid(proceso)))
        CollectionAssert.AreEquivalent({360001, 360001, 360002}, aux.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("NumericLink"))).ToArray())
    End Sub

End Class
