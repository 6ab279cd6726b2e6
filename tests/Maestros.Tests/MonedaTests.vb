' 108 Moneda: MntoMoneda opened from its menu item (Maestros > Generales > Monedas), over the seeded
' currencies EUR (internal currency A), USD (B) and GBP; the history of a currency's rates
' (frmHistoricoMoneda) and the import of the ECB's rates.
<TestFixture()> Public Class MonedaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Sub Parametro(ByVal id As String, ByVal valor As String)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    ' The rates' captions name the internal currencies; a currency added to the grid is saved.
    <Test()> Public Sub MntoMonedaMuestraLasMonedasYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MMONEDA"), GridMnto)
        Dim monedas As New Cyrinex.Expertis.Business.General.Moneda
        Try
            CollectionAssert.IsSupersetOf(Pantallas.Campo(form.Grid, "IDMoneda"), New String() {"EUR", "USD", "GBP"})
            Assert.AreEqual("Cambio €", form.Grid.Columns("CambioA").Caption)
            Assert.AreEqual("Cambio $", form.Grid.Columns("CambioB").Caption)

            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.NewRow()
            fila("IDMoneda") = "CHF"
            fila("DescMoneda") = "Franco suizo"
            fila("CodigoISO") = "CHF"
            fila("CambioA") = 1.05
            fila("CambioB") = 1.16
            data.Rows.Add(fila)
            form.UpdateData()

            Assert.AreEqual("Franco suizo", monedas.SelOnPrimaryKey("CHF").Rows(0)("DescMoneda"))
        Finally
            Dim dt As DataTable = monedas.SelOnPrimaryKey("CHF")
            If dt.Rows.Count > 0 Then monedas.Delete(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    ' The grid's action opens the history of the selected currency's rates, on this year.
    <Test()> Public Sub AccesoACambiosMuestraElHistoricoDeLaMonedaSeleccionada()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MMONEDA"), GridMnto)
        Dim historico As New Cyrinex.Expertis.Business.General.HistoricoMoneda
        Dim hoy As Date = Date.Today
        Try
            Dim h As DataTable = historico.AddNew()
            h.Rows.Add(h.NewRow())
            h.Rows(0)("IDMoneda") = "USD"
            h.Rows(0)("Fecha") = hoy
            h.Rows(0)("CambioA") = 0.92
            h.Rows(0)("CambioB") = 1
            historico.Update(h)

            form.Grid.Row = Pantallas.Campo(form.Grid, "IDMoneda").IndexOf("USD")
            Application.DoEvents()
            Dim fechas As List(Of String) = Nothing
            Dim titulo As String = Nothing
            Pantallas.Responder(Sub() form.Grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Acceso a Cambios").PerformClick(),
                                Function(dialogo As Form)
                                    titulo = dialogo.Text
                                    Dim cambios As Grid = Pantallas.Control(Of Grid)(dialogo, "gridHistoricoMoneda")
                                    fechas = (From i As Integer In Enumerable.Range(0, cambios.RowCount) Select CDate(cambios.GetRow(i).Cells("Fecha").Value).ToString("yyyy-MM-dd")).ToList()
                                    Return DialogResult.Cancel
                                End Function)

            Assert.AreEqual("Gestión de cambio", titulo)
            ' The seeded rate of 2024 is outside this year's range.
            Assert.AreEqual(New String() {hoy.ToString("yyyy-MM-dd")}, fechas.ToArray())
        Finally
            Dim dt As DataTable = historico.SelOnPrimaryKey("USD", hoy)
            If dt.Rows.Count > 0 Then historico.Delete(dt)
            Pantallas.Cerrar()
        End Try
    End Sub

    ' With no rate of USD in this year's range, changing a date box again keeps the range: the
    ' rate of 2024 stays hidden.
    <Test()> Public Sub UnRangoSinCambiosSeMantieneAlCambiarOtraFecha()
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MMONEDA"), GridMnto)
        Try
            form.Grid.Row = Pantallas.Campo(form.Grid, "IDMoneda").IndexOf("USD")
            Application.DoEvents()
            Dim filas As Integer = -1
            Pantallas.Responder(Sub() form.Grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Acceso a Cambios").PerformClick(),
                                Function(dialogo As Form)
                                    Dim hasta As Cyrinex.Expertis.Engine.UI.CalendarBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CalendarBox)(dialogo, "cbxFechaHasta")
                                    hasta.Value = New Date(Date.Today.Year, 12, 30)
                                    GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(hasta, New Object() {EventArgs.Empty})
                                    filas = Pantallas.Control(Of Grid)(dialogo, "gridHistoricoMoneda").RowCount
                                    Return DialogResult.Cancel
                                End Function)
            Assert.AreEqual(0, filas)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    Private Const RatesBCE As String =
        "<?xml version=""1.0"" encoding=""UTF-8""?>" &
        "<gesmes:Envelope xmlns:gesmes=""http://www.gesmes.org/xml/2002-08-01"" xmlns=""http://www.ecb.int/vocabulary/2002-08-01/eurofxref"">" &
        "<gesmes:subject>Reference rates</gesmes:subject><gesmes:Sender><gesmes:name>European Central Bank</gesmes:name></gesmes:Sender>" &
        "<Cube><Cube time=""2025-03-14""><Cube currency=""USD"" rate=""1.25""/><Cube currency=""JPY"" rate=""160.5""/>" &
        "<Cube currency=""GBP"" rate=""0.8""/></Cube></Cube></gesmes:Envelope>"

    ' "Importar Divisas BCE" reads the rates file at the address of the parameter URLDIVBCE, here a
    ' copy on this machine. One euro is 1.25 dollars and 0.8 pounds: each currency takes its value in
    ' A (EUR) and B (USD), dated with the file; the same rates go to its history, from which the rates
    ' of that date are read back.
    <Test()> Public Sub ImportarDivisasBCEDaElCambioDeCadaMonedaEnAYB()
        Dim monedas As New Cyrinex.Expertis.Business.General.Moneda
        Dim historico As New Cyrinex.Expertis.Business.General.HistoricoMoneda
        Dim antes As DataTable = monedas.Filter(New Filter)
        Dim fecha As New Date(2025, 3, 14)
        Dim fichero As String = IO.Path.GetTempFileName()
        Dim direccion As Object = New Cyrinex.Expertis.Business.General.Parametro().SelOnPrimaryKey("URLDIVBCE").Rows(0)("Valor")
        IO.File.WriteAllText(fichero, RatesBCE)
        Parametro("MONINTA", "EUR")
        Parametro("MONINTB", "USD")
        Parametro("URLDIVBCE", fichero)
        Try
            Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("MMONEDA"), GridMnto)
            Assert.IsEmpty(Ayudas.Accion(form, "Importar Divisas BCE", Function(texto As String) DialogResult.OK))

            Dim eur As DataRow = monedas.SelOnPrimaryKey("EUR").Rows(0)
            Dim usd As DataRow = monedas.SelOnPrimaryKey("USD").Rows(0)
            Dim gbp As DataRow = monedas.SelOnPrimaryKey("GBP").Rows(0)
            Assert.AreEqual(1, CDbl(eur("CambioA")), 0.000001)
            Assert.AreEqual(1.25, CDbl(eur("CambioB")), 0.000001)
            Assert.AreEqual(0.8, CDbl(usd("CambioA")), 0.000001)
            Assert.AreEqual(1, CDbl(usd("CambioB")), 0.000001)
            Assert.AreEqual(1.25, CDbl(gbp("CambioA")), 0.000001)
            Assert.AreEqual(1.5625, CDbl(gbp("CambioB")), 0.000001)
            Assert.AreEqual(fecha, CDate(gbp("FechaCambio")))

            Dim h As DataRow = historico.SelOnPrimaryKey("GBP", fecha).Rows(0)
            Assert.AreEqual(2025, CInt(h("Año")))
            Assert.AreEqual(3, CInt(h("Mes")))
            Dim info As Cyrinex.Expertis.Business.General.MonedaInfo = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.Moneda.DatosObtenerMoneda, Cyrinex.Expertis.Business.General.MonedaInfo)(
                AddressOf Cyrinex.Expertis.Business.General.Moneda.ObtenerMoneda, New Cyrinex.Expertis.Business.General.Moneda.DatosObtenerMoneda("GBP", fecha.AddDays(3)))
            Assert.AreEqual(1.5625, info.CambioB, 0.000001)
        Finally
            Dim actual As DataTable = monedas.Filter(New Filter)
            For Each dr As DataRow In actual.Rows
                Dim previa() As DataRow = antes.Select("IDMoneda = '" & CStr(dr("IDMoneda")) & "'")
                If previa.Length = 0 Then Continue For
                dr("CambioA") = previa(0)("CambioA")
                dr("CambioB") = previa(0)("CambioB")
                dr("FechaCambio") = previa(0)("FechaCambio")
            Next
            monedas.Update(actual)
            Dim cambios As DataTable = historico.Filter(New DateFilterItem("Fecha", fecha))
            If cambios.Rows.Count > 0 Then historico.Delete(cambios)
            Parametro("URLDIVBCE", CStr(direccion))
            IO.File.Delete(fichero)
            Pantallas.Cerrar()
        End Try
    End Sub

    ' The internal currency B must be in the file: without it nothing is changed.
    <Test()> Public Sub SinLaMonedaBEnElFicheroNoSeCambiaNada()
        Dim monedas As New Cyrinex.Expertis.Business.General.Moneda
        Parametro("MONINTA", "EUR")
        Parametro("MONINTB", "USD")
        Dim sinDolar As String = RatesBCE.Replace("<Cube currency=""USD"" rate=""1.25""/>", "")
        Dim antes As Object = monedas.SelOnPrimaryKey("GBP").Rows(0)("CambioA")

        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of String)(AddressOf Cyrinex.Expertis.Business.General.Moneda.ActualizarDivisasBCE, sinDolar))
        StringAssert.Contains("USD", ex.Message)
        Assert.AreEqual(antes, monedas.SelOnPrimaryKey("GBP").Rows(0)("CambioA"))
    End Sub

End Class
