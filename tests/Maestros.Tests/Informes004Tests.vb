' 004 MntoCopiaRutaEstructura: the structure reports printed from its print command on C4-MESA (structure
' E1: a board and 4 legs), each bound by the screen to the rows it reads.
<TestFixture()> Public Class Informes004Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Ayudas.Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Componentes(ByVal form As Form, ByVal [alias] As String) As DataTable
        Ayudas.Imprimir(form, [alias])
        Dim dt As DataTable = Ayudas.Informe()
        Assert.AreEqual({"C4-PATA", "C4-TABLERO"}, (From r As DataRow In dt.Rows Order By CStr(r("IDComponente")) Select CStr(r("IDComponente"))).ToArray(), [alias])
        Return dt
    End Function

    <Test()> Public Sub LosInformesDeEstructuraTomanLaEstructuraDelArticulo()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("COPIARUTESTRUC"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"C4-MESA"}))
        Componentes(form, "CSTDFIC")
        Componentes(form, "ESTR1")
        Dim multinivel As DataTable = Componentes(form, "RSTRM")
        Dim pata As DataRow = multinivel.Select("IDComponente = 'C4-PATA'")(0)
        Assert.AreEqual({4.0, 1.0, 1.0}, {CDbl(pata("Cantidad")), CDbl(pata("Nivel")), CDbl(pata("Factor"))})
        Assert.AreEqual("E1", pata("IDEstructura"))
    End Sub

End Class
