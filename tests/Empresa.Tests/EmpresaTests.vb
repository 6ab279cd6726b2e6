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
End Class
