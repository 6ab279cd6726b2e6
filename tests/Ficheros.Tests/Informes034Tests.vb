' 034 GeneracionFicheros: MNTOGENCARTAS347's "Enviar Carta 347 por E-Mail" exports the letter
' (GENCARTA347) of each ticked party of the year's 347 declaration to its PDF.
<TestFixture()> Public Class Informes034Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>The 347 customer of 104's seed, declared last year; the mails are not sent (the password is cancelled).</summary>
    <Test()> Public Sub CartaDelClienteMarcadoSeExportaASuPdf()
        Dim fichero As String = IO.Path.Combine(ExpertisApp.Path(), "RptGenerarCartas347-B12345678.pdf")
        IO.File.Delete(fichero)
        Dim form As CIMntoBase = DirectCast(Ayudas.Abrir("MNTOGENCARTAS347"), CIMntoBase)
        Ayudas.Valor(form, "cboAnioDeclaracion", Date.Today.Year - 1)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim g As Grid = Ayudas.Control(Of Grid)(form, "GridClientes")
        For i As Integer = 0 To g.RowCount - 1
            If CStr(DirectCast(g.GetRow(i).DataRow, DataRowView)("NifDeclarado")) = "B12345678" Then g.CheckRecord(i)
        Next
        Ayudas.Accion(form, "Enviar Carta 347 por E-Mail", Function(t) DialogResult.OK,
                         Sub(f)
                             f.DialogResult = If(f.GetType().Name = "frmSendMail", DialogResult.OK, DialogResult.Cancel)
                             f.Close()
                         End Sub)
        Assert.IsTrue(IO.File.Exists(fichero))
    End Sub

End Class
