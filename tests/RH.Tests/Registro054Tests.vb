' 054 RH: the screens of one record moved to a seeded record, as the navigator moves them, show the
' record's own controls and child grids: a training action with its surveys, a tripartite grouping with
' its sessions, the medical file with its contract's company, a company's factors to evaluate.
<TestFixture()> Public Class Registro054Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Registro(ByVal [alias] As String, ByVal clave As Object) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir([alias]), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {clave}))
        Return form
    End Function

    <Test()> Public Sub UnaAccionFormativaMuestraSusEncuestas()
        Try
            Dim form As SimpleMnto = Registro("RHACCIONFORMATIVA", 900005)
            Assert.AreEqual(900005, form.CurrentRow("IDAccion"))
            CollectionAssert.AreEqual({"R054BIEN"}, Ayudas.Columna(Ayudas.Control(Of Grid)(form, "GridEncuestas"), "IDResultado"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaAgrupacionTripartitaMuestraSusSesiones()
        Try
            Dim form As SimpleMnto = Registro("MNTOAGRUPACIONTRIPARTITA", "AG1")
            CollectionAssert.AreEqual({"9:00 a 13:00"}, Ayudas.Columna(Ayudas.Control(Of Grid)(form, "GridSesiones"), "Horario"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub LaFichaMedicaMuestraLaEmpresaDelContrato()
        Try
            Dim form As SimpleMnto = Registro("RHFICHAMEDICA", "RH01")
            Assert.AreEqual("Empresa principal", Ayudas.Control(Of Control)(form, "ulDescEmpresa").Text)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub LaEmpresaMuestraLosFactoresQueEvalua()
        Try
            Dim form As SimpleMnto = Registro("MNTOEVALOFICIOEMPRESA", "E1")
            CollectionAssert.AreEqual({"Calidad"}, Ayudas.Columna(Ayudas.Control(Of Grid)(form, "Grid"), "DescFactor"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
