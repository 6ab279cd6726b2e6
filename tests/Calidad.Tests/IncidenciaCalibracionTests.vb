' 195 Incidencia (Calidad y mantenimiento > Incidencias) and 202 Calibraciones (Calidad y
' mantenimiento > Calibraciones): each screen opened from its menu item in one Shell session.
<TestFixture()> Public Class IncidenciaCalibracionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Campo(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    Private Shared Function FilaEnRejilla(ByVal grid As Grid, ByVal ParamArray valores() As Object) As DataRow
        Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
        Dim fila As DataRow = data.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            fila(CStr(valores(i))) = valores(i + 1)
        Next
        data.Rows.Add(fila)
        Return fila
    End Function

    <Test()> Public Sub MntoGrupoIncidenciaMuestraLosGruposYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("GRUPOINCIDENCIA"), GridMnto)
        Dim g As New GrupoIncidencia
        Try
            CollectionAssert.Contains(Campo(form.Grid, "IDGrupoIncidencia"), "MAQ")
            FilaEnRejilla(form.Grid, "IDGrupoIncidencia", "TST", "DescGrupoIncidencia", "Grupo de prueba")
            form.UpdateData()
            Assert.AreEqual("Grupo de prueba", g.SelOnPrimaryKey("TST").Rows(0)("DescGrupoIncidencia"))

            DirectCast(form.Grid.DataSource, DataTable).Select("IDGrupoIncidencia = 'TST'")(0).Delete()
            form.UpdateData()
            Assert.AreEqual(0, g.SelOnPrimaryKey("TST").Rows.Count)
        Finally
            g.Delete(g.SelOnPrimaryKey("TST"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoIncidenciaMuestraLasIncidenciasConSuGrupoYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("INCIDENCIA"), GridMnto)
        Dim inc As New Incidencia
        Try
            Dim ids As List(Of String) = Campo(form.Grid, "IDIncidencia")
            CollectionAssert.Contains(ids, "AVERIA")
            Assert.AreEqual("Máquina", Campo(form.Grid, "DescGrupoIncidencia")(ids.IndexOf("AVERIA")))
            ' The screen's Load gives every behaviour flag False for new rows.
            Assert.AreEqual(False, form.Grid.Columns("Parada").DefaultValue)

            FilaEnRejilla(form.Grid, "IDIncidencia", "TST", "DescIncidencia", "Cambio de útil", "IDGrupoIncidencia", "MAQ", "Preparacion", True)
            form.UpdateData()
            Dim saved As DataRow = inc.SelOnPrimaryKey("TST").Rows(0)
            Assert.AreEqual("MAQ", saved("IDGrupoIncidencia"))
            Assert.AreEqual(True, saved("Preparacion"))
        Finally
            inc.Delete(inc.SelOnPrimaryKey("TST"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnGrupoDeIncidenciaRepetidoOSinDescripcionSeRechaza()
        Dim ex As Exception = Assert.Catch(Sub() Guardar(New GrupoIncidencia(), "IDGrupoIncidencia", "MAQ", "DescGrupoIncidencia", "Otra"))
        StringAssert.Contains("El Grupo Incidencia ya existe.", Mensaje(ex))
        Assert.AreEqual("Máquina", New GrupoIncidencia().SelOnPrimaryKey("MAQ").Rows(0)("DescGrupoIncidencia"))

        ex = Assert.Catch(Sub() Guardar(New GrupoIncidencia(), "IDGrupoIncidencia", "SIN"))
        StringAssert.Contains("La descripción del Grupo de Incidencia es un dato obligatorio.", Mensaje(ex))
        Assert.AreEqual(0, New GrupoIncidencia().SelOnPrimaryKey("SIN").Rows.Count)
    End Sub

    <Test()> Public Sub MntoCalibrFamiliaMuestraLasFamiliasYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("CALIBRFAM"), GridMnto)
        Dim f As New CalibracionFamilia
        Try
            CollectionAssert.Contains(Campo(form.Grid, "IDCalibracionFamilia"), "CALIB")
            FilaEnRejilla(form.Grid, "IDCalibracionFamilia", "TST", "DescCalibracionFamilia", "Micrómetros", "Procedimiento", "PC-02")
            form.UpdateData()
            Assert.AreEqual("PC-02", f.SelOnPrimaryKey("TST").Rows(0)("Procedimiento"))
        Finally
            f.Delete(f.SelOnPrimaryKey("TST"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoEquiposControMuestraLaProximaCalibracionYGuardaElEquipo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("EQUIPCONT"), SimpleMnto)
        Dim e As New CalibracionEquipo
        Try
            form.NavigateToPrimaryKey(New Object() {"PIE-01"})
            Application.DoEvents()
            Assert.AreEqual("Pie de rey 150 mm", form.CurrentRow("DescCalibracionEquipo"))
            ' The last report (15/01/2026) was accepted: due 12 months later.
            Assert.AreEqual(New Date(2027, 1, 15), CDate(Control(Of CalendarBox)(form, "FwIProxima").Value))
            CollectionAssert.Contains(Campo(Control(Of Grid)(form, "jsGridCalibracionInforme"), "NCalibracionInforme"), "INF-0001")
            ' A new report in the equipment's grid starts with no uncertainty.
            Assert.AreEqual(0, Control(Of Grid)(form, "jsGridCalibracionInforme").Columns("Incertidumbre").DefaultValue)

            form.CurrentRow("Ubicacion") = "Laboratorio"
            form.UpdateData()
            Assert.AreEqual("Laboratorio", e.SelOnPrimaryKey("PIE-01").Rows(0)("Ubicacion"))
        Finally
            Dim dt As DataTable = e.SelOnPrimaryKey("PIE-01")
            dt.Rows(0)("Ubicacion") = DBNull.Value
            e.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoCalibrInformesMuestraElInformeYLoGuarda()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CALIBRINF"), SimpleMnto)
        Dim inf As New CalibracionInforme
        Try
            form.NavigateToPrimaryKey(New Object() {900001})
            Application.DoEvents()
            Assert.AreEqual("INF-0001", Control(Of CounterTextBox)(form, "FwiIDCalibracionInforme").Text)
            form.CurrentRow("Trazabilidad") = "Patrón ENAC 123"
            form.UpdateData()
            Assert.AreEqual("Patrón ENAC 123", inf.SelOnPrimaryKey(900001).Rows(0)("Trazabilidad"))
        Finally
            Dim dt As DataTable = inf.SelOnPrimaryKey(900001)
            dt.Rows(0)("Trazabilidad") = DBNull.Value
            inf.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnInformeAceptadoDadoDeAltaEnSuPantallaTomaElContadorYMueveLaProximaCalibracion()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CALIBRINF"), SimpleMnto)
        Dim inf As New CalibracionInforme
        Try
            form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Application.DoEvents()
            form.CurrentRow("IDCalibracionEquipo") = "PIE-01"
            form.CurrentRow("DescCalibracionInforme") = "Calibración semestral"
            form.CurrentRow("Fecha") = New Date(2026, 6, 1)
            form.CurrentRow("Aceptado") = True
            form.UpdateData()

            Dim dt As DataTable = inf.Filter(New StringFilterItem("DescCalibracionInforme", "Calibración semestral"))
            Assert.AreEqual(1, dt.Rows.Count)
            StringAssert.StartsWith("CAL", CStr(dt.Rows(0)("NCalibracionInforme")))
            Assert.AreEqual(New Date(2027, 6, 1), Tarea(GetType(CalibracionEquipo), "ObtenerProximaCalibracion", "PIE-01"))
        Finally
            inf.Delete(inf.Filter(New StringFilterItem("DescCalibracionInforme", "Calibración semestral")))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIEquiposControlListaLosEquiposConSuProximaCalibracionYAbreElEquipo()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIEQUIPCONT"), CIMnto)
        Try
            form.Execute()
            Application.DoEvents()
            Dim ids As List(Of String) = Campo(form.Grid, "IDCalibracionEquipo")
            Dim i As Integer = ids.IndexOf("PIE-01")
            Assert.GreaterOrEqual(i, 0)
            Assert.AreEqual(New Date(2027, 1, 15), CDate(form.Grid.GetRow(i).Cells("Proxima").Value))
            Assert.AreEqual("INF-0001", form.Grid.GetRow(i).Cells("NCalibracionInforme").Value)

            form.Grid.Row = i
            Dim ver As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Ver Equipo")
            ver.ActionSub.Invoke()
            Application.DoEvents()
            Assert.IsTrue(ExpertisApp.IsFormOpen("EQUIPCONT"))

            ' "Ver Informe" opens the row's last report.
            Dim informe As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Ver Informe")
            informe.ActionSub.Invoke()
            Application.DoEvents()
            Dim abierto As SimpleMnto = Application.OpenForms.OfType(Of SimpleMnto)().First(Function(f) f.GetType().Name = "MntoCalibrInformes")
            Assert.AreEqual("INF-0001", abierto.CurrentRow("NCalibracionInforme"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
