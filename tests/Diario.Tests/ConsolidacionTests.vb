' 023 Diario: the consolidated journals (Contabilidad > Consolidación) on the seeded group year
' DIA24C, which consolidates the company's year DIA24, and its elimination year DIA24E; then the
' consolidation the years' screen starts (frmEliminacionConsolidacion: check, eliminate, consolidate).
<TestFixture()> Public Class ConsolidacionTests

    Private Const Grupo As String = "DIA24C"
    Private Const Eliminacion As String = "DIA24E"
    Private Const EjercicioEmpresa As String = "DIA24"
    Private Shared ReadOnly Empresa As New Guid("d0000000-0000-0000-0000-000000000001")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Lineas(ByVal ejercicio As String, ByVal origen As String) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", ejercicio))
        If origen IsNot Nothing Then f.Add(New StringFilterItem("IDEjercicioConsolidacion", origen))
        Return New DiarioContable().Filter(f, "IDApunte")
    End Function

    ' The journal screen, opened from its menu item, on the tab of a year, with the company and the
    ' company's year chosen (when their boxes are given; else the query's limit is taken off): the
    ' lines its grid shows.
    Private Shared Function Consultar(ByVal [alias] As String, ByVal ejercicio As String, ByVal cboEmpresa As String, ByVal cboEjercicio As String) As List(Of String)
        Dim form As CIMnto = CType(Pantallas.Abrir([alias]), CIMnto)
        If cboEmpresa IsNot Nothing Then
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, cboEmpresa).Value = Empresa
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, cboEjercicio).Value = EjercicioEmpresa
        Else
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "ChkLimitarResul").Checked = False
        End If
        ' The amount bounds hold a number (the journal compares them with 0); the Janus stand-in's
        ' numeric box starts empty (DBNull), so they are given the 0 of "no bound".
        Pantallas.Campo(Of NumericTextBox)(form, "fwiImpApunteDesde").Value = 0
        Pantallas.Campo(Of NumericTextBox)(form, "fwiImpApunteHasta").Value = 0
        Dim tabs As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "tbsEjercicio")
        Pantallas.SinMensajes(Sub() tabs.SelectedTab = tabs.TabPages(ejercicio))
        Pantallas.SinMensajes(Sub() form.Execute())
        Return Pantallas.Columna(Pantallas.Campo(Of GridEX)(form, "Grid"), "IDApunte")
    End Function

    ' The consolidated analytic journal lists the years of the companies (not the group's): the
    ' company year's lines, each with its cost centres.
    <Test()> Public Sub ElDiarioAnaliticoConsolidadoMuestraLasLineasDeLaEmpresa()
        Dim ids As List(Of String) = Consultar("CIDI_CONANA", EjercicioEmpresa, Nothing, Nothing)
        Assert.That(ids, Has.Member("230001"))
        Assert.That(ids, Has.Member("230002"))
    End Sub

    <Test()> Public Sub ElDiarioDeEliminacionMuestraLasLineasEliminadas()
        Dim ids As List(Of String) = Consultar("CIDI_ELI", Eliminacion, "cboEmpresaConsolidacion", "cboEjercicioConsolidacion")
        Dim eliminadas As DataTable = Lineas(Eliminacion, EjercicioEmpresa)
        Assert.AreEqual(1, eliminadas.Rows.Count)
        CollectionAssert.AreEquivalent(eliminadas.AsEnumerable.Select(Function(r) CStr(r("IDApunte"))), ids)
    End Sub

    ' With the query's limit on and only the company's year chosen (no company), the elimination
    ' journal still lists the eliminated lines: no company condition is applied.
    <Test()> Public Sub ElDiarioDeEliminacionSinEmpresaMuestraLasLineasDelEjercicio()
        Dim form As CIMnto = CType(Pantallas.Abrir("CIDI_ELI"), CIMnto)
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboEjercicioConsolidacion").Value = EjercicioEmpresa
        Pantallas.Campo(Of NumericTextBox)(form, "fwiImpApunteDesde").Value = 0
        Pantallas.Campo(Of NumericTextBox)(form, "fwiImpApunteHasta").Value = 0
        Dim tabs As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "tbsEjercicio")
        Pantallas.SinMensajes(Sub() tabs.SelectedTab = tabs.TabPages(Eliminacion))
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim ids As List(Of String) = Pantallas.Columna(Pantallas.Campo(Of GridEX)(form, "Grid"), "IDApunte")
        CollectionAssert.AreEquivalent(Lineas(Eliminacion, EjercicioEmpresa).AsEnumerable.Select(Function(r) CStr(r("IDApunte"))), ids)
    End Sub

    ' The dialog's process on the group year: the master's company years (Actualizar ticked) are
    ' checked, the elimination year reverses the company's intercompany sales, and the group year's
    ' journal takes the company's lines again, new, and the elimination year's at 100%; the
    ' consolidated journal screen shows the company's lines.
    <Test()> Public Sub LaConsolidacionLlevaAlGrupoElDiarioDeLaEmpresaYSuEliminacion()
        Dim info As DataGetUserInfoConsolidacion = ExpertisApp.ExecuteTask(Of String, DataGetUserInfoConsolidacion)(AddressOf Consolidacion.GetUserInfoConsolidacion, Grupo)
        Dim maestro As DataTable = info.UserMonedas
        Assert.AreEqual(1, maestro.Rows.Count)
        For Each r As DataRow In maestro.Rows
            r("Actualizar") = True
        Next
        Dim datos As New Consolidacion.DataProcesoConsolidacion(Grupo, Eliminacion, maestro)
        datos.ProcesoConsolidacion = True
        datos.ProcesoEliminacion = True
        Dim validacion As Consolidacion.DataResultValidacionConsolidacion = ExpertisApp.ExecuteTask(Of Consolidacion.DataProcesoConsolidacion, Consolidacion.DataResultValidacionConsolidacion)(AddressOf Consolidacion.ValidarDatosConsolidacion, datos)
        Assert.IsFalse(validacion.IncompatibilidadesIneludibles)

        ExpertisApp.ExecuteTask(Of Consolidacion.DataProcesoConsolidacion)(AddressOf Consolidacion.ProcesoEliminacionDiario, datos)
        Dim eliminadas As DataTable = Lineas(Eliminacion, EjercicioEmpresa)
        Assert.AreEqual(1, eliminadas.Rows.Count)
        Assert.AreEqual("700000001", eliminadas.Rows(0)("IDCContable"))
        Assert.AreEqual(1000, CDbl(eliminadas.Rows(0)("ImpDebeA")), 0.001)
        Assert.IsTrue(CBool(eliminadas.Rows(0)("Eliminacion")))

        ExpertisApp.ExecuteTask(Of Consolidacion.DataProcesoConsolidacion)(AddressOf Consolidacion.ProcesoConsolidacionDiario, datos)
        Dim lineasEmpresa As DataTable = Lineas(EjercicioEmpresa, Nothing)
        Dim lineasGrupo As DataTable = Lineas(Grupo, EjercicioEmpresa)
        Assert.AreEqual(lineasEmpresa.Rows.Count, lineasGrupo.Rows.Count)
        Assert.IsEmpty(lineasGrupo.Select("IDApunte IN (230201, 230202)"))
        Assert.AreEqual(lineasEmpresa.AsEnumerable.Sum(Function(r) CDbl(r("ImpApunteA"))), lineasGrupo.AsEnumerable.Sum(Function(r) CDbl(r("ImpApunteA"))), 0.001)
        Assert.AreEqual(1000, lineasGrupo.AsEnumerable.Sum(Function(r) CDbl(r("ImpDebeA"))), 0.001)
        Assert.AreEqual(1, Lineas(Grupo, Eliminacion).Rows.Count)

        Dim ids As List(Of String) = Consultar("CIDI_CON", Grupo, "FwiEmpresaConsolidacion", "fwiEjercicioConsolidacion")
        CollectionAssert.AreEquivalent(lineasGrupo.AsEnumerable.Select(Function(r) CStr(r("IDApunte"))), ids)
    End Sub

    ' A company whose database is not this one can't be read: the process stops naming it.
    <Test()> Public Sub LaConsolidacionSeDetieneConUnaEmpresaDeOtraBaseDeDatos()
        Dim maestro As DataTable = ExpertisApp.ExecuteTask(Of String, DataGetUserInfoConsolidacion)(AddressOf Consolidacion.GetUserInfoConsolidacion, Grupo).UserMonedas
        Dim otra As DataRow = maestro.Rows(0)
        otra("IDEmpresaConsolidacion") = New Guid("d0000000-0000-0000-0000-0000000000ff")
        otra("Actualizar") = True
        Dim alta As New Consolidacion.DataConsolidacion(Grupo, CType(otra("IDEmpresaConsolidacion"), Guid), "Otra", "otra_app", EjercicioEmpresa, "public")
        ExpertisApp.ExecuteTask(Of Consolidacion.DataConsolidacion)(AddressOf Consolidacion.ConsolidacionInsert, alta)
        Try
            Dim datos As New Consolidacion.DataProcesoConsolidacion(Grupo, String.Empty, maestro)
            Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of Consolidacion.DataProcesoConsolidacion)(AddressOf Consolidacion.ProcesoConsolidacionDiario, datos))
            StringAssert.Contains("otra_app", ex.ToString())
        Finally
            ExpertisApp.ExecuteTask(Of Consolidacion.DataConsolidacion, Boolean)(AddressOf Consolidacion.ConsolidacionDelete, New Consolidacion.DataConsolidacion(Grupo, CType(otra("IDEmpresaConsolidacion"), Guid), EjercicioEmpresa))
        End Try
    End Sub

    ' "Validar facturas" (CICONSOLFACT) on the group year: the company's sale to a group customer is
    ' paired with the purchase the group supplier's invoice records (same number, tax id and amount).
    <Test()> Public Sub LaValidacionDeFacturasEmparejaLaVentaConSuCompra()
        Dim sql As String() = {
            "INSERT INTO tbMaestroCliente (IDCliente, DescCliente, CifCliente, BaseDatos) VALUES ('CFACLI', 'Grupo', 'B95000001', 'd0000000-0000-0000-0000-000000000001')",
            "INSERT INTO tbMaestroProveedor (IDProveedor, DescProveedor, CifProveedor, BaseDatos) VALUES ('CFAPRO', 'Grupo', 'B95000001', 'd0000000-0000-0000-0000-000000000001')",
            "INSERT INTO tbFacturaVentaCabecera (IDFactura, NFactura, FechaFactura, IDCliente, CifCliente, RazonSocial, IDEjercicio, ImpTotal, ImpTotalA) VALUES (950001, 'CFA-1', '2024-03-01', 'CFACLI', 'B95000001', 'Grupo', 'DIA24', 500, 500)",
            "INSERT INTO tbFacturaCompraCabecera (IDFactura, NFactura, FechaFactura, IDProveedor, SuFactura, SuFechaFactura, CifProveedor, RazonSocial, IDEjercicio, ImpTotal, ImpTotalA) VALUES (950001, 'CFC-1', '2024-03-01', 'CFAPRO', 'CFA-1', '2024-03-01', 'B95000001', 'Grupo', 'DIA24', 500, 500)"}
        Try
            Using Expertis.TestSupport.TestSession.EnterCall()
                For Each s As String In sql
                    Cyrinex.Expertis.Engine.DAL.AdminData.Execute(s, Cyrinex.Expertis.Engine.DAL.ExecuteCommand.ExecuteNonQuery, False)
                Next
            End Using
            Dim form As CIMnto = Nothing
            Pantallas.Responder(Sub() form = CType(ShellSession.OpenProgram("CICONSOLFACT"), CIMnto), DialogResult.OK)
            Pantallas.Campo(Of AdvSearch)(form, "AdvEjercicio").Value = Grupo
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim grid As GridEX = Pantallas.Campo(Of GridEX)(form, "Grid")
            Assert.AreEqual(New List(Of String) From {"CFA-1"}, Pantallas.Columna(grid, "NFacturaCompra"))
            Assert.AreEqual(New List(Of String) From {""}, Pantallas.Columna(grid, "Error"))
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
                For Each s As String In {"DELETE FROM tbFacturaCompraCabecera WHERE IDFactura = 950001", "DELETE FROM tbFacturaVentaCabecera WHERE IDFactura = 950001",
                                         "DELETE FROM tbMaestroProveedor WHERE IDProveedor = 'CFAPRO'", "DELETE FROM tbMaestroCliente WHERE IDCliente = 'CFACLI'"}
                    Cyrinex.Expertis.Engine.DAL.AdminData.Execute(s, Cyrinex.Expertis.Engine.DAL.ExecuteCommand.ExecuteNonQuery, False)
                Next
            End Using
        End Try
    End Sub

End Class
