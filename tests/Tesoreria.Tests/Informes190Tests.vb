' 190 TesoreriaContabilidad: the auditors' letter to a customer (CARTAUDICLIECAS, CARTAUDICLIEENG) from the
' balance by date screens' print command: the customer, the auditor of the parameters, the
' debt the screen lists and its pending items. One Shell session.
<TestFixture()> Public Class Informes190Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>Prints the report from the screen's print command, answering its dialogs OK; the report document the viewer got.</summary>
    Private Shared Function Imprimir(ByVal form As System.Windows.Forms.Form, ByVal [alias] As String) As Object
        Dim textos As List(Of String) = Ayudas.Imprimir(form, [alias])
        Assert.IsEmpty(textos, String.Join(" | ", textos))
        Return Ayudas.Documento()
    End Function

    <Test()> Public Sub LaCartaDeAuditoriaLlevaElClienteElAuditorYLaDeudaDeLaPantalla()
        Dim form As CIMnto = Nothing
        Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CONSALDOFDC"), CIMnto), DialogResult.OK)
        Ayudas.Control(Of AdvSearch)(form, "advIDCliente").Text = "TES347"
        Ayudas.Valor(form, "cbxFecha", Today.AddDays(10))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim d As Object = Imprimir(form, "CARTAUDICLIECAS")
        Assert.AreEqual("'Auditores Asociados, S.L.'", CStr(d.DataDefinition.FormulaFields("AuditoriaNombre").Text))
        Assert.AreEqual("'950.00'", CStr(d.DataDefinition.FormulaFields("IndebtednessAmount").Text))
        Assert.AreEqual("TES347", CStr(d.Database.Tables(0).DataSource.Tables(0).Rows(0)("IDCliente")))
        Assert.AreEqual(form.Grid.RowCount, CInt(d.Subreports("ResumenSaldo").Database.Tables(0).DataSource.Tables(0).Rows.Count))
    End Sub

End Class
