' 072 Ficheros from 034's declarations screen (MNTOFICHDECLA): a declaration's report ("Ver Informe",
' the VerInforme cell of its row) over the 349 model's declarations of last year and this year and the
' 347 of Gipuzkoa (db/app/seed/70_072_Ficheros.sql).
<TestFixture()> Public Class Ficheros072Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>
    ''' The report of the declaration, launched from its row as its VerInforme cell does (the report
    ''' wanted, no letters); the rows of its subreport.
    ''' </summary>
    Private Shared Function Informe(ByVal form As SimpleMnto, ByVal IDDeclaracion As Integer, ByVal subinforme As String) As DataTable
        Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GrdDeclaraciones")
        grid.Row = Pantallas.Fila(grid, "IDDeclaracion", CStr(IDDeclaracion))
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form.GetType().GetMethod("AccionVerInforme", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing),
                                                            Function(f As Form, texto As String) If(texto.Contains("cartas"), DialogResult.No, DialogResult.Yes))
        Assert.AreEqual("¿Desea lanzar el Informe del registro seleccionado?", textos(0))
        Return DirectCast(Ayudas.Documento().Subreports(subinforme).Database.Tables(0).DataSource, DataSet).Tables(0)
    End Function

    ''' <summary>Gipuzkoa's 347 of last year declares its parties as the 347 does: the 347 customer of 6050.</summary>
    <Test()> Public Sub ElInforme347DeGipuzkoaDaLosDeclarados()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOFICHDECLA"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"347G"})
            Application.DoEvents()
            Dim declarados As DataTable = Informe(form, 9670203, "Declarado")
            Dim r As DataRow = declarados.Select("NifDeclarado = 'B12345678'").Single()
            Assert.AreEqual("B", r("ClaveOperacion"))
            Assert.AreEqual(6050, CDbl(r("ImpOperaciones")), 0.001)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' Last year's declaration 1 declares the French customer's delivery of 2000 (key E); this year's
    ''' declaration 1 holds its credit of 500, which rectifies it: no operator of its own, and the
    ''' rectification of last year's period 1, declared at 2000 and rectified to 1500.
    ''' </summary>
    <Test()> Public Sub ElInforme349DaLosOperadoresYLasRectificacionesDeLaDeclaracion()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOFICHDECLA"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"349"})
            Application.DoEvents()
            Dim operadores As DataTable = Informe(form, 9670201, "349OperadoresIntra")
            Assert.AreEqual(1, operadores.Rows.Count)
            Assert.AreEqual({"E", "FR", "12345678901"}, {operadores.Rows(0)("Clave"), operadores.Rows(0)("CodigoISO"), operadores.Rows(0)("NIF")})
            Assert.AreEqual(2000, CDbl(operadores.Rows(0)("BaseImponible")), 0.001)

            Assert.AreEqual(0, Informe(form, 9670202, "349OperadoresIntra").Rows.Count)
            Dim rectificaciones As DataTable = DirectCast(Ayudas.Documento().Subreports("349OperadoresIntraRectificaciones").Database.Tables(0).DataSource, DataSet).Tables(0)
            Assert.AreEqual(1, rectificaciones.Rows.Count)
            Dim r As DataRow = rectificaciones.Rows(0)
            Assert.AreEqual({"E", "12345678901", CStr(Today.Year - 1), "1"}, {r("Clave"), r("NIF"), CStr(r("EjercicioRectificado")), CStr(r("PeriodoRectificado"))})
            Assert.AreEqual(2000, CDbl(r("BaseImponibleDeclarada")), 0.001)
            Assert.AreEqual(1500, CDbl(r("BaseImponibleRectificada")), 0.001)
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
