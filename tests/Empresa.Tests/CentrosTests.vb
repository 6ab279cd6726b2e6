' 158 Centros: the centres (MntoCentro, MntoCentroBodega) and the centre's calendar
' (frmCalendarioCentro) opened from their menu items (Empresa > Organización) over the seeded centres
' (db/app/seed/50_158_Centros.sql): C158A, the company's own, with a rate in force and an expired
' one and some March 2026 days; C158S, a subcontractor's, with its main supplier; C158B with no
' calendar. Then the rules behind them: the tab a centre's kind shows, the totals of the rates in
' force, the main supplier a subcontractor needs, the copy of a centre's calendar.
<TestFixture()> Public Class CentrosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Campo(Of T)(ByVal form As Object, ByVal name As String) As T
        Return DatosEmpresaTests.Campo(Of T)(form, name)
    End Function

    Private Shared Function Columna(ByVal grid As Grid, ByVal field As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(field).Value)).ToList()
    End Function

    <Test()> Public Sub MntoCentroMuestraElCentroConSusTasasYGuardaSusDatos()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CENTRO"), SimpleMnto)
        Dim centro As New Cyrinex.Expertis.Business.Negocio.Centro
        Try
            form.NavigateToPrimaryKey(New Object() {"C158A"})
            Application.DoEvents()
            Assert.AreEqual("Centro de corte", Campo(Of Control)(form, "FwiDescCentro").Text)
            CollectionAssert.AreEquivalent({"T158MAQ", "T158ANT"}, Columna(Campo(Of Grid)(form, "jngTasa"), "IDTasa"))
            ' Only the rate in force adds to the totals.
            Assert.AreEqual(10, CDbl(Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "FwiTotalEjecucion").Value))
            Assert.AreEqual(6, CDbl(Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "fwiTotalMOD").Value))
            ' The company's own centre shows its rates, not the subcontractors.
            Assert.IsTrue(Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPagePicTasas").TabVisible)
            Assert.IsFalse(Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPagePicSubcontratistas").TabVisible)

            form.CurrentRow("DescCentro") = "Centro de corte láser"
            form.CurrentRow("Rendimiento") = 95
            form.UpdateData()

            Dim saved As DataRow = centro.SelOnPrimaryKey("C158A").Rows(0)
            Assert.AreEqual("Centro de corte láser", saved("DescCentro"))
            Assert.AreEqual(95, CDbl(saved("Rendimiento")))
        Finally
            Dim dt As DataTable = centro.SelOnPrimaryKey("C158A")
            dt.Rows(0)("DescCentro") = "Centro de corte"
            dt.Rows(0)("Rendimiento") = 0
            centro.Update(dt)
            form.CancelEdit()
            ShellSession.CloseForms()
        End Try
    End Sub

    ' Deleting the rate in force takes it out of the totals at once.
    <Test()> Public Sub BorrarLaTasaEnVigorLaQuitaDeLosTotales()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CENTRO"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"C158A"})
            Application.DoEvents()
            Dim tasas As Grid = Campo(Of Grid)(form, "jngTasa")
            tasas.Row = Columna(tasas, "IDTasa").IndexOf("T158MAQ")
            Using DatosEmpresaTests.Responder(DialogResult.Yes)
                tasas.Delete()
            End Using
            Application.DoEvents()
            Assert.AreEqual(0, CDbl(Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "FwiTotalEjecucion").Value))
            Assert.AreEqual(0, CDbl(Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "fwiTotalMOD").Value))
        Finally
            form.CancelEdit()
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A subcontractor's centre shows its suppliers instead of its rates, and it can't be saved
    ' without a main supplier.
    <Test()> Public Sub UnCentroSubcontratistaNoSeGuardaSinProveedorPrincipal()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CENTRO"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"C158S"})
            Application.DoEvents()
            Assert.IsTrue(Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPagePicSubcontratistas").TabVisible)
            Assert.IsFalse(Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPagePicTasas").TabVisible)
            Dim proveedores As DataTable = DirectCast(Campo(Of Grid)(form, "jngSub").DataSource, DataTable)
            Assert.AreEqual("Mecanizados Externos", proveedores.Rows(0)("DescProveedor"))

            proveedores.Rows(0)("Principal") = False
            form.CurrentRow("DescCentro") = "Taller externo 2"
            Using DatosEmpresaTests.Responder(DialogResult.OK)
                form.Ok.PerformClick()
            End Using

            Dim saved As DataRow = New Cyrinex.Expertis.Business.Negocio.Centro().SelOnPrimaryKey("C158S").Rows(0)
            Assert.AreEqual("Taller externo", saved("DescCentro"))
            Assert.AreEqual(True, New Cyrinex.Expertis.Business.Negocio.CentroProveedor().SelOnPrimaryKey("C158S", "C158PROV").Rows(0)("Principal"))
        Finally
            form.CancelEdit()
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoCentroBodegaGuardaLaUnidadDelCentro()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CENTROBODEGA"), SimpleMnto)
        Dim centro As New Cyrinex.Expertis.Business.Negocio.Centro
        Try
            form.NavigateToPrimaryKey(New Object() {"C158B"})
            Application.DoEvents()
            Assert.AreEqual("Centro de montaje", form.CurrentRow("DescCentro"))

            form.CurrentRow("IDUdMedida") = "KG"
            form.UpdateData()

            Assert.AreEqual("KG", centro.SelOnPrimaryKey("C158B").Rows(0)("IDUdMedida"))
        Finally
            Dim dt As DataTable = centro.SelOnPrimaryKey("C158B")
            dt.Rows(0)("IDUdMedida") = DBNull.Value
            centro.Update(dt)
            form.CancelEdit()
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CalendarioCentroMuestraLosDiasDelCentroYGuardaLosCambiados()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CALCENTRO"), SimpleMnto)
        Dim calendario As New Cyrinex.Expertis.Business.General.CalendarioCentro
        Try
            form.NavigateToPrimaryKey(New Object() {"C158A"})
            Application.DoEvents()
            DatosEmpresaTests.MostrarMarzo(form)
            Dim cal As Cyrinex.Expertis.Application.ERP.XCalendar.Calendar = Campo(Of Cyrinex.Expertis.Application.ERP.XCalendar.Calendar)(form, "Calendar")
            Assert.AreEqual(3, cal.dsCalendar.Rows.Count)

            DatosEmpresaTests.MarcarFestivos(form, 16, 17)
            form.Ok.PerformClick()

            Dim f As Filter = DatosEmpresaTests.EntreFechas(New Date(2026, 3, 16), New Date(2026, 3, 17))
            f.Add(New StringFilterItem("IDCentro", "C158A"))
            Dim dias As DataTable = calendario.Filter(f)
            Assert.AreEqual(2, dias.Rows.Count)
            Assert.IsTrue(dias.Rows.Cast(Of DataRow)().All(Function(r) CInt(r("TipoDia")) = 1))
        Finally
            Dim f As Filter = DatosEmpresaTests.EntreFechas(New Date(2026, 3, 16), New Date(2026, 3, 17))
            f.Add(New StringFilterItem("IDCentro", "C158A"))
            Dim marcados As DataTable = calendario.Filter(f)
            If marcados.Rows.Count > 0 Then calendario.Delete(marcados)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The copy of a centre's calendar goes to the centres of the range and section given, the origin
    ' left out, for the year given.
    <Test()> Public Sub CopiarElCalendarioDeUnCentroLoLlevaALosCentrosElegidos()
        Dim calendario As New Cyrinex.Expertis.Business.General.CalendarioCentro
        Try
            Dim datos As New Cyrinex.Expertis.Business.General.CalendarioCentro.DatosCopiarCalenCentro With {
                .IDCentroOrigen = "C158A", .IDCentroDesde = "C158A", .IDCentroHasta = "C158B", .IDSeccion = "PRD", .Año = 2026}
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.CalendarioCentro.DatosCopiarCalenCentro)(AddressOf Cyrinex.Expertis.Business.General.CalendarioCentro.CopiarCalendariosCentros, datos)

            Dim dias As DataTable = calendario.Filter(New StringFilterItem("IDCentro", "C158B"), "Fecha")
            CollectionAssert.AreEqual({"2026-03-02 0 M", "2026-03-03 0 N", "2026-03-07 1 "},
                                      (From r As DataRow In dias.Rows Select CDate(r("Fecha")).ToString("yyyy-MM-dd") & " " & CInt(r("TipoDia")) & " " & (r("IDTipoTurno") & String.Empty)).ToArray())
            ' C158S is out of the range.
            Assert.AreEqual(0, calendario.Filter(New StringFilterItem("IDCentro", "C158S")).Rows.Count)
            Assert.AreEqual(3, calendario.Filter(New StringFilterItem("IDCentro", "C158A")).Rows.Count)
        Finally
            Dim copiados As DataTable = calendario.Filter(New StringFilterItem("IDCentro", "C158B"))
            If copiados.Rows.Count > 0 Then calendario.Delete(copiados)
        End Try
    End Sub

End Class
