' 099 Etiquetas: the shipping and receiving label programs opened from their menu items (Stocks >
' Etiquetas): the delivery note lines to label, and the label numbers the counter gives them.
<TestFixture()> Public Class EtiquetasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub EtiquetasExpedicionNumeraLasEtiquetasDeLaLineaConElContadorDelCliente()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("ETIEXPEDICION"), CIMnto)
        Ayudas.Valor(form, "advIDCliente", "E099CLI")
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "NAlbaran", "AV-E099")
        ' 25 units in packages of 10 make 3 labels.
        Assert.AreEqual(3.0, CDbl(form.Grid.GetRow(i).Cells("QEtiEmbalaje").Value))
        Assert.AreEqual("E099-L1", form.Grid.GetRow(i).Cells("NSerie").Value)

        Dim antes As Integer = CInt(New Cyrinex.Expertis.Business.General.Contador().SelOnPrimaryKey("E099ETI").Rows(0)("Contador"))
        ' Ticking the line proposes one label a package; the user asks for 2.
        Ayudas.Marcar(form, "NAlbaran", "AV-E099")
        Assert.AreEqual(3.0, CDbl(form.Grid.GetRow(i).Cells("CantidadMarca1").Value))
        Ayudas.Escribir(form.Grid, i, "CantidadMarca1", "2")
        ' The print dialog is accepted: the labels are previewed.
        Ayudas.Accion(form, "Generar Formato 2 Etiquetas", Function(texto As String) DialogResult.OK)
        ' One number a label, spent before the report opens.
        Assert.AreEqual(antes + 2, CInt(New Cyrinex.Expertis.Business.General.Contador().SelOnPrimaryKey("E099ETI").Rows(0)("Contador")))
        Dim etiquetas As DataTable = Ayudas.Informe()
        Assert.AreEqual(New Integer() {antes, antes + 1}, (From r As DataRow In etiquetas.Rows Select CInt(r("NumEtiqueta"))).ToArray())
        Assert.AreEqual("VPRV-77", etiquetas.Rows(0)("IDClienteV"))
        Assert.AreEqual("Sevilla", etiquetas.Rows(0)("Poblacion"))
    End Sub

    <Test()> Public Sub EtiquetasRecepcionMuestraLasLineasDelProveedor()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("ETIRECEPCION"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "NAlbaran", "AC-E099")
        Assert.AreEqual("S-5521", form.Grid.GetRow(i).Cells("SuAlbaran").Value)
        Assert.AreEqual("FC-1", form.Grid.GetRow(i).Cells("RefProveedor").Value)
    End Sub

End Class
