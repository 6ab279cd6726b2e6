' 059 Tarifa: the rate's listing (LTA) from MTAR's print command: its handler selects the
' rate shown and the screen's article criteria. One Shell session.
<TestFixture()> Public Class Informes059Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>Prints the report from the screen's print command, answering its options dialog OK; the report document the viewer got.</summary>
    Private Shared Function Imprimir(ByVal form As System.Windows.Forms.Form, ByVal [alias] As String) As Object
        Dim textos As List(Of String) = Ayudas.Imprimir(form, [alias])
        CollectionAssert.AreEqual({"Opciones del informe"}, textos)
        Return Ayudas.Documento()
    End Function

    <Test()> Public Sub ElListadoDeTarifaSeleccionaLaTarifaMostrada()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MTAR"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"TGEN"}))
        StringAssert.Contains("{LTA.IDTarifa} = 'TGEN'", CStr(Imprimir(form, "LTA").RecordSelectionFormula))
    End Sub

End Class
