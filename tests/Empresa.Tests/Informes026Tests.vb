' 026 Empresa: CIEMPRESAS' "Generar Etiquetas" prints the ticked accounts' address labels from the
' sheet's position picked in its dialog (issue 46).
<TestFixture()> Public Class Informes026Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub GenerarEtiquetasImprimeLasCuentasMarcadasDesdeLaPosicionElegida()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIEMPRESAS"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim empresa As String = CStr(DirectCast(form.Grid.GetRow(0).DataRow, DataRowView)("IDEmpresa"))
        form.CheckRecord(0)
        Ayudas.Responder(Sub() Ayudas.Accion(form, "Generar Etiquetas", Function(t) DialogResult.OK), Function(t) DialogResult.OK,
                         Sub(f) Ayudas.Control(Of System.Windows.Forms.Button)(f, "Posicion1").PerformClick())
        Dim etiquetas As DataTable = Ayudas.Informe()
        ' Position 1 leaves the sheet's first label blank.
        Assert.IsTrue(CBool(etiquetas.Rows(0)("Vacio")))
        Assert.AreEqual(empresa, etiquetas.Rows(1)("IDEmpresa"))
    End Sub

End Class
