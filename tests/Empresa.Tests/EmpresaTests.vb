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
    ' operator it hands on.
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
    ' CIEMPRESAS' "Abrir Cuenta" opens the company of the grid's row in MNTEMPRESA.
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
    ' A town picked in the company's town search (its country and postal code, which narrow the search,
    ' cleared first) fills its postal code, country and province, and a postal code picked in the
    ' salesperson's search fills his town, country and province: the towns' search gives each town's
    ' province (DescProvincia).
    <Test()> Public Sub LaPoblacionElegidaDaCodigoPostalPaisYProvincia()
        Try
            Dim empresa As SimpleMnto = DirectCast(Pantallas.Abrir("MNTEMPRESA"), SimpleMnto)
            Pantallas.SinMensajes(Sub() empresa.NavigateToPrimaryKey(New Object() {"EMP260001"}))
            For Each nombre As String In {"AdvPais", "advCodPostal"}
                Dim campo As AdvSearch = Pantallas.Control(Of AdvSearch)(empresa, nombre)
                campo.TextBox.Text = String.Empty
                Pantallas.SinMensajes(Sub() Pantallas.Salir(campo))
            Next
            Dim poblacion As AdvSearch = Pantallas.Control(Of AdvSearch)(empresa, "advPoblacion")
            poblacion.TextBox.Text = "Alcalá de Henares"
            Pantallas.SinMensajes(Sub() Pantallas.Salir(poblacion))
            Assert.AreEqual("28801", Pantallas.Control(Of AdvSearch)(empresa, "advCodPostal").Text)
            Assert.AreEqual("ES", CStr(Pantallas.Control(Of AdvSearch)(empresa, "AdvPais").Value))
            Assert.AreEqual("Madrid", Pantallas.Control(Of System.Windows.Forms.Control)(empresa, "txtProvincia").Text)

            Dim vendedor As SimpleMnto = DirectCast(Pantallas.Abrir("VENDEDOR"), SimpleMnto)
            Pantallas.SinMensajes(Sub() vendedor.NavigateToPrimaryKey(New Object() {"VEN01"}))
            Dim codPostal As AdvSearch = Pantallas.Control(Of AdvSearch)(vendedor, "advCodPostal")
            codPostal.TextBox.Text = "48001"
            Pantallas.SinMensajes(Sub() Pantallas.Salir(codPostal))
            Assert.AreEqual("Bilbao", Pantallas.Control(Of AdvSearch)(vendedor, "advPoblacion").Text)
            Assert.AreEqual("ES", Pantallas.Control(Of AdvSearch)(vendedor, "advIDPais").Text)
            Assert.AreEqual("Bizkaia", Pantallas.Control(Of System.Windows.Forms.Control)(vendedor, "txtProvincia").Text)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub
    ' A campaign's notes edited only in letter case are written back: the comparison is ordinal
    ' despite the file's Option Compare Text.
    <Test()> Public Sub LasNotasCambiadasSoloEnMayusculasSeGuardan()
        Try
            Dim campana As SimpleMnto = DirectCast(Pantallas.Abrir("CAMPANA"), SimpleMnto)
            Pantallas.SinMensajes(Sub() campana.NavigateToPrimaryKey(New Object() {"PRIM25"}))
            Dim notas As System.Windows.Forms.Control = Pantallas.Control(Of System.Windows.Forms.Control)(campana, "txtObservaciones")
            notas.Text = "nota de campaña"
            DialogosEmpresa.Limpiar(DialogResult.OK, Sub(f As Form)
                                                         Dim texto As System.Windows.Forms.Control = Pantallas.Control(Of System.Windows.Forms.Control)(f, "TextBox")
                                                         texto.Text = "NOTA DE CAMPAÑA"
                                                         Pantallas.Control(Of System.Windows.Forms.Button)(f, "ButtonOK").PerformClick()
                                                     End Sub)
            Pantallas.Control(Of System.Windows.Forms.Button)(campana, "btnComentarios").PerformClick()
            Assert.AreEqual("NOTA DE CAMPAÑA", notas.Text)
        Finally
            DialogosEmpresa.Limpiar()
            Pantallas.Cerrar()
        End Try
    End Sub
    ' A resource's photo saved twice from its "Imagen" dialog (FrmSelImgRecurso): one row of
    ' tbEntidadFoto for the resource, holding the second picture.
    <Test()> Public Sub LaImagenDeUnRecursoSeSustituyeAlGuardarOtra()
        DialogosEmpresa.Limpiar(DialogResult.Yes)
        Try
            For Each ancho As Integer In {4, 8}
                Dim dlg As New Cyrinex.Expertis.Application.ERP.Empresa.FrmSelImgRecurso
                dlg.IDRecurso = "RECFOTO"
                dlg.Show()
                Pantallas.Campo(Of PictureBox)(dlg, "PicFondo").Image = New Drawing.Bitmap(ancho, ancho)
                Dim guardar As Cyrinex.Expertis.Engine.UI.Button = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "BtnGuardar")
                guardar.Enabled = True
                guardar.PerformClick()
                dlg.Close()
            Next
        Finally
            DialogosEmpresa.Limpiar()
        End Try
        Dim fotos As DataTable = New Cyrinex.Expertis.Business.General.EntidadFoto().Filter(New FilterItem("Clave", "RECFOTO"))
        Assert.AreEqual(1, fotos.Rows.Count)
        Assert.AreEqual(8, Drawing.Image.FromStream(New IO.MemoryStream(CType(fotos.Rows(0)("Foto"), Byte()))).Width)
    End Sub
End Class
