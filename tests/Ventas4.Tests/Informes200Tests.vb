' 200 OfertaComercial: the quote's document (IOC) from OFERCON's print command, selected by the quote's
' number and revision, and the one its "Enviar Oferta por E-Mail" exports for the mail (OFCOMMAIL).
' One Shell session.
<TestFixture()> Public Class Informes200Tests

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

    <Test()> Public Sub LaOfertaSeImprimePorSuNumeroYRevision()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("OFERCON"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {990201}))
        StringAssert.Contains("{IOC.NumOferta} = 'OF-V200-1'", CStr(Imprimir(form, "IOC").RecordSelectionFormula))
    End Sub

    ''' <summary>The saved quote is exported for the mail dialog, selected by the quote (the dialog cancelled).</summary>
    <Test()> Public Sub ElCorreoDeLaOfertaLlevaLaOfertaExportada()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("OFERCON"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {990201}))
        Dim fichero As String = IO.Path.Combine(ExpertisApp.Path, "RptOfertaComercial-" & CStr(form.CurrentRow("NumOferta")) & ".pdf")
        Dim exportado As String = Nothing
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Enviar Oferta por E-Mail")
        Dim textos As List(Of String) = Ayudas.Responder(Sub() a.ActionSub.Invoke(), Function(t As String) DialogResult.OK,
            Sub(f As Form)
                If IO.File.Exists(fichero) Then exportado = IO.File.ReadAllText(fichero)
                f.DialogResult = DialogResult.Cancel
                f.Close()
            End Sub)
        CollectionAssert.AreEqual({"Se canceló el proceso."}, textos)
        StringAssert.Contains("Selection: ({OFCOMMAIL.IDOfertaComercial} =  " & CStr(form.CurrentRow("IDOfertaComercial")) & ")", exportado)
    End Sub

End Class
