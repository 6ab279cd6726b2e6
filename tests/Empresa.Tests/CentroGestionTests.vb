' 012 CentroGestion: MntoCentroGestion opened from its menu item (Empresa > Organización > Centros
' de gestión) over the seeded centres CG01 (two warehouses, one supplying its internal requests)
' and CG02 (db/app/seed/50_012_CentroGestion.sql).
<TestFixture()> Public Class CentroGestionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ' The screen's controls by their designer field.
    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    Private Shared Function Campo(ByVal grid As Grid, ByVal field As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(field).Value)).ToList()
    End Function

    <Test()> Public Sub MntoCentroGestionMuestraElCentroConSusAlmacenesYGuardaSusDatos()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CENTROGESTION"), SimpleMnto)
        Dim centro As New Cyrinex.Expertis.Business.Negocio.CentroGestion
        Try
            form.NavigateToPrimaryKey(New Object() {"CG01"})
            Application.DoEvents()
            Assert.AreEqual("Sede central", Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "TxtDescCentroGestion").Text)
            CollectionAssert.AreEquivalent({"CG01A1", "CG01A2"}, Campo(Control(Of Grid)(form, "GridAlmacen"), "IDAlmacen"))
            Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabLineas").SelectedTab = Control(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPagePicSolicitInternas")
            Application.DoEvents()
            CollectionAssert.AreEquivalent({"CG01A1"}, Campo(Control(Of Grid)(form, "GridAlmacenSuminist"), "IDAlmacen"))

            form.CurrentRow("Telefono") = "910009999"
            form.CurrentRow("GestionStock") = True
            Dim suministro As DataTable = DirectCast(Control(Of Grid)(form, "GridAlmacenSuminist").DataSource, DataTable)
            Dim fila As DataRow = suministro.NewRow()
            fila("IDCentroGestion") = "CG01"
            fila("IDAlmacen") = "CG01A2"
            suministro.Rows.Add(fila)
            form.UpdateData()

            Dim saved As DataRow = centro.SelOnPrimaryKey("CG01").Rows(0)
            Assert.AreEqual("910009999", saved("Telefono"))
            Assert.AreEqual(True, saved("GestionStock"))
            Assert.AreEqual(1, New Cyrinex.Expertis.Business.Negocio.CentroGestAlmSuminist().SelOnPrimaryKey("CG01", "CG01A2").Rows.Count)

            form.NavigateToPrimaryKey(New Object() {"CG02"})
            Application.DoEvents()
            Assert.AreEqual("Delegación norte", form.CurrentRow("DescCentroGestion"))
            Assert.AreEqual(0, Control(Of Grid)(form, "GridAlmacen").RowCount)
        Finally
            Dim s As New Cyrinex.Expertis.Business.Negocio.CentroGestAlmSuminist
            Dim dt As DataTable = s.SelOnPrimaryKey("CG01", "CG01A2")
            If dt.Rows.Count > 0 Then s.Delete(dt)
            Dim c As DataTable = centro.SelOnPrimaryKey("CG01")
            c.Rows(0)("Telefono") = "910000001"
            c.Rows(0)("GestionStock") = False
            centro.Update(c)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The point of sale's ticket logo: the path the centre keeps is cleared by its button.
    <Test()> Public Sub QuitarLogoBorraLaRutaDelLogoDelTicket()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CENTROGESTION"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"CG02"})
            Application.DoEvents()
            form.CurrentRow("RutaLogoTicket") = "logos/ticket.png"
            Control(Of Janus.Windows.UI.Tab.UITab)(form, "TabLineas").SelectedTab = Control(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPagePicTPV")
            Application.DoEvents()
            Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnQuitarLogo").PerformClick()
            Assert.IsTrue(form.CurrentRow.IsNull("RutaLogoTicket"))
        Finally
            form.CancelEdit()
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
