<TestFixture()> Public Class EmpresaTests
    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        DialogosEmpresa.Iniciar()
    End Sub
    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
        DialogosEmpresa.Detener()
    End Sub
    <Test()> Public Sub AbrirTodos()
        Dim errores As New List(Of String)
        For Each a As String In {"MNTEMPRESA", "EMPCUESTION", "CIEMPRESAS", "CIEMPAVANZADAS", "CIENCUESTAS", "CIINCIDENCIAS", "CIINFOMAILINGS", "CIVISITAS", "CIPREVISIONES", "CICRMOBJETIVOS", "CNAE", "CARGO", "CATEGORIAEMPRESA", "CUESTION", "TIPOACTIVIDAD", "SITUACIONACTIVIDAD", "CAMPANA", "VENDEDOR", "VENDEDORTPV", "RECURSO", "DGRMRECURSOS", "CIGESTIONRECURSOS"}
            Try
                Dim f As Form = ShellSession.OpenProgram(a)
                Console.WriteLine(a & ": " & If(f Is Nothing, "NOTHING", f.GetType.Name))
            Catch ex As Exception
                errores.Add(a & ": " & ex.ToString)
                Console.WriteLine(a & " FAILED: " & ex.ToString)
            Finally
                Try : ShellSession.CloseForms() : Catch : End Try
            End Try
        Next
        Assert.IsEmpty(errores)
    End Sub
    ' The salesperson's "Abrir Calendario Vendedor" opens the salespeople's calendar (CALVEND) on the
    ' operator it hands on (issue 41).
    <Test()> Public Sub ElVendedorAbreSuCalendario()
        Try
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("VENDEDOR"), SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"VEN01"}))
            CollectionAssert.IsEmpty(Pantallas.Accion(form, "Abrir Calendario Vendedor", Function(f, t) DialogResult.OK))
            Dim calendario As FormBase = Pantallas.Abierto(Of FormBase)("CALVEND")
            Assert.AreEqual("VEN01", CStr(Pantallas.Campo(Of AdvSearch)(calendario, "AdvIDOperario").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub
    ' CIEMPRESAS' "Abrir Cuenta" opens the company of the grid's row in MNTEMPRESA (issue 55).
    <Test()> Public Sub AbrirCuentaAbreLaEmpresaDeLaFila()
        Try
            Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIEMPRESAS"), CIMnto)
            Pantallas.SinMensajes(Sub() form.Execute())
            form.Grid.Row = Pantallas.Fila(form.Grid, "IDEmpresa", "EMP260001")
            Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(form.Grid, "Abrir Cuenta").Invoke())
            Dim empresa As SimpleMnto = Pantallas.Abierto(Of SimpleMnto)("MNTEMPRESA")
            Assert.AreEqual("EMP260001", CStr(empresa.CurrentRow("IDEmpresa")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub
End Class
