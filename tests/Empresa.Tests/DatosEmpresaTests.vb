' 022 DatosEmpresa: the company's data (DatosEmpresa) and its calendar (frmCalendarioEmpresa) opened
' from their menu items (Empresa > Organización) over the seeded company and its March 2026 days
' (db/app/seed/50_022_DatosEmpresa.sql); then the rules behind them: the logos shown and kept with the
' record, the calendar exported to centres and operators, the Shell's background image.
<TestFixture()> Public Class DatosEmpresaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>A control of a screen by its designer field.</summary>
    Friend Shared Function Campo(Of T)(ByVal form As Object, ByVal name As String) As T
        Return DirectCast(form.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), T)
    End Function

    ''' <summary>Answers the next modal window the screen opens (a question, a message) with the result given.</summary>
    Friend Shared Function Responder(ByVal resultado As DialogResult) As Timer
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                   If f Is Nothing Then Exit Sub
                                   timer.Stop()
                                   f.DialogResult = resultado
                               End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Shows March 2026 in a calendar screen as the user does: the month chosen, then the view menu's
    ''' "one month", which raises CalendarNavigated (the screen fetches the month's days) and then
    ''' lays out and reads the month shown, so the days marked after are taken as changes.
    ''' </summary>
    Friend Shared Sub MostrarMarzo(ByVal form As Form)
        Dim cal As Cyrinex.Expertis.Application.ERP.XCalendar.Calendar = Campo(Of Cyrinex.Expertis.Application.ERP.XCalendar.Calendar)(form, "Calendar")
        cal.FirstMonth = 3
        cal.MonthYear = 2026
        Dim base As Cyrinex.Expertis.Application.ERP.XCalendar.xCalendarBase = DirectCast(cal.Controls.Find("XCalendarBase", True)(0), Cyrinex.Expertis.Application.ERP.XCalendar.xCalendarBase)
        base.mnuUnMes_Click(base, Nothing)
        Application.DoEvents()
    End Sub

    ''' <summary>Selects days of the month shown (the first of March 2026 is a Sunday: the seventh cell) and marks them holidays.</summary>
    Friend Shared Sub MarcarFestivos(ByVal form As Form, ByVal desde As Integer, ByVal hasta As Integer)
        Dim cal As Control = Campo(Of Control)(form, "Calendar")
        Dim mes As Cyrinex.Expertis.Application.ERP.XCalendar.Month = DirectCast(cal.Controls.Find("usrMonth0", True)(0), Cyrinex.Expertis.Application.ERP.XCalendar.Month)
        mes.PaintSelectdDays(CShort(desde - 1 + 6), CShort(hasta - 1 + 6))
        Application.DoEvents()
        Dim base As Cyrinex.Expertis.Application.ERP.XCalendar.xCalendarBase = DirectCast(cal.Controls.Find("XCalendarBase", True)(0), Cyrinex.Expertis.Application.ERP.XCalendar.xCalendarBase)
        base.mnuDiaFestivo_Click(base, Nothing)
        Application.DoEvents()
    End Sub

    ''' <summary>The days from one date to another.</summary>
    Friend Shared Function EntreFechas(ByVal desde As Date, ByVal hasta As Date) As Filter
        Dim f As New Filter
        f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, desde))
        f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, hasta))
        Return f
    End Function

    <Test()> Public Sub DatosEmpresaMuestraLaEmpresaYGuardaSusDatos()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("DATOSEMPRESA"), SimpleMnto)
        Dim empresa As New Cyrinex.Expertis.Business.Negocio.DatosEmpresa
        Try
            Assert.AreEqual("Empresa", form.CurrentRow("DescEmpresa"))
            Assert.AreEqual("A00000000", Campo(Of Control)(form, "TxtCIF").Text)

            form.CurrentRow("Telefono") = "910009999"
            form.CurrentRow("RegistroMercantil") = "Madrid"
            form.UpdateData()

            Dim saved As DataRow = empresa.SelOnPrimaryKey(1).Rows(0)
            Assert.AreEqual("910009999", saved("Telefono"))
            Assert.AreEqual("Madrid", saved("RegistroMercantil"))
        Finally
            Dim dt As DataTable = empresa.SelOnPrimaryKey(1)
            dt.Rows(0)("Telefono") = "910000000"
            dt.Rows(0)("RegistroMercantil") = DBNull.Value
            empresa.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The logos: a stored one shows in its slot with its remove button, the first empty slot offers
    ' to add one and the later ones are hidden; a logo removed is cleared from the record on saving.
    <Test()> Public Sub UnLogoQuitadoSeBorraDeLaEmpresaAlGuardar()
        Dim empresa As New Cyrinex.Expertis.Business.Negocio.DatosEmpresa
        Dim dt As DataTable = empresa.SelOnPrimaryKey(1)
        Using bmp As New System.Drawing.Bitmap(4, 4), ms As New IO.MemoryStream()
            bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
            dt.Rows(0)("Logo") = ms.ToArray()
        End Using
        empresa.Update(dt)
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("DATOSEMPRESA"), SimpleMnto)
        Try
            Dim logo1 As Object = Campo(Of Object)(form, "CtrlLogo1")
            Assert.IsNotNull(Campo(Of System.Drawing.Image)(logo1, "ImageLogo"))
            Assert.IsTrue(Campo(Of Control)(logo1, "BtnDelLogo").Enabled)
            Assert.IsTrue(Campo(Of Control)(form, "CtrlLogo2").Visible)
            Assert.IsFalse(Campo(Of Control)(form, "CtrlLogo3").Visible)

            Using Responder(DialogResult.Yes)
                Campo(Of Cyrinex.Expertis.Engine.UI.Button)(logo1, "BtnDelLogo").PerformClick()
            End Using
            form.UpdateData()

            Assert.IsTrue(empresa.SelOnPrimaryKey(1).Rows(0).IsNull("Logo"))
        Finally
            Dim limpio As DataTable = empresa.SelOnPrimaryKey(1)
            limpio.Rows(0)("Logo") = DBNull.Value
            empresa.Update(limpio)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A file that is no image, picked through "all files" for a logo, is refused with a message and
    ' leaves the slot as it was.
    <Test()> Public Sub UnFicheroQueNoEsImagenNoCambiaElLogo()
        Dim fichero As String = IO.Path.Combine(IO.Path.GetTempPath(), "logo-" & Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllText(fichero, "no es una imagen")
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("DATOSEMPRESA"), SimpleMnto)
        Try
            Dim logo1 As Object = Campo(Of Object)(form, "CtrlLogo1")
            Dim textos As List(Of String) = Pantallas.Responder(
                Sub() Campo(Of Cyrinex.Expertis.Engine.UI.Button)(logo1, "BtnSelLogo").PerformClick(),
                Function(f As Form, texto As String)
                    Dim controles As List(Of Control) = Todos(f)
                    Dim nombre As System.Windows.Forms.ComboBox = controles.OfType(Of System.Windows.Forms.ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(System.Windows.Forms.ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                    If nombre IsNot Nothing Then
                        nombre.Text = fichero
                        controles.OfType(Of System.Windows.Forms.Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual(3, textos.Count, String.Join(" | ", textos))
            Assert.IsNull(Campo(Of System.Drawing.Image)(logo1, "ImageLogo"))
        Finally
            ShellSession.CloseForms()
            IO.File.Delete(fichero)
        End Try
    End Sub

    Private Shared Function Todos(ByVal c As Control) As List(Of Control)
        Dim lista As New List(Of Control)
        For Each hijo As Control In c.Controls
            lista.Add(hijo)
            lista.AddRange(Todos(hijo))
        Next
        Return lista
    End Function

    <Test()> Public Sub CalendarioEmpresaMuestraSusDiasYGuardaLosCambiados()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("CALEMPRESA"), SimpleMnto)
        Dim calendario As New Cyrinex.Expertis.Business.General.CalendarioEmpresa
        Try
            form.NavigateToPrimaryKey(New Object() {1})
            Application.DoEvents()
            MostrarMarzo(form)
            Dim cal As Cyrinex.Expertis.Application.ERP.XCalendar.Calendar = Campo(Of Cyrinex.Expertis.Application.ERP.XCalendar.Calendar)(form, "Calendar")
            Assert.AreEqual(2, cal.dsAttributes.Select("IDTipoTurno IN ('M', 'N')").Length)
            Assert.AreEqual(5, cal.dsCalendar.Rows.Count)

            MarcarFestivos(form, 10, 11)
            form.Ok.PerformClick()

            Dim dias As DataTable = calendario.Filter(EntreFechas(New Date(2026, 3, 10), New Date(2026, 3, 11)))
            Assert.AreEqual(2, dias.Rows.Count)
            Assert.IsTrue(dias.Rows.Cast(Of DataRow)().All(Function(r) CInt(r("TipoDia")) = 1))
        Finally
            Dim marcados As DataTable = calendario.Filter(EntreFechas(New Date(2026, 3, 10), New Date(2026, 3, 11)))
            If marcados.Rows.Count > 0 Then calendario.Delete(marcados)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The export of the company calendar: each centre (or operator) given ends with the company's days
    ' of the year: its days are changed, the missing ones added and the others removed; other years
    ' and other centres are left as they were.
    <Test()> Public Sub ExportarElCalendarioACentrosLesCopiaLosDiasDelAño()
        Dim centros As New Cyrinex.Expertis.Business.General.CalendarioCentro
        Dim propio As DataTable = centros.AddNew()
        propio.Rows.Add(propio.NewRow())
        propio.Rows(0)("IDCentro") = "C158B" : propio.Rows(0)("Fecha") = New Date(2026, 3, 20) : propio.Rows(0)("TipoDia") = 0
        Dim otroAño As DataRow = propio.NewRow()
        otroAño("IDCentro") = "C158B" : otroAño("Fecha") = New Date(2025, 3, 2) : otroAño("TipoDia") = 1
        propio.Rows.Add(otroAño)
        centros.Update(propio)
        Try
            Dim destinos As New DataTable
            destinos.Columns.Add("IDCentro", GetType(String))
            destinos.Rows.Add("C158B")
            Dim datos As New Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen With {.Año = 2026, .DtDatos = destinos, .IDClave = String.Empty}
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)(AddressOf Cyrinex.Expertis.Business.General.CalendarioEmpresa.ExportarCalendarioACentro, datos)

            Dim dias As DataTable = centros.Filter(New StringFilterItem("IDCentro", "C158B"), "Fecha")
            CollectionAssert.AreEqual({"2025-03-02 1 ", "2026-03-02 0 M", "2026-03-03 0 M", "2026-03-04 0 N", "2026-03-07 1 ", "2026-03-08 1 "},
                                      (From r As DataRow In dias.Rows Select CDate(r("Fecha")).ToString("yyyy-MM-dd") & " " & CInt(r("TipoDia")) & " " & (r("IDTipoTurno") & String.Empty)).ToArray())
            Assert.AreEqual(3, centros.Filter(New StringFilterItem("IDCentro", "C158A")).Rows.Count)
        Finally
            Dim copiados As DataTable = centros.Filter(New StringFilterItem("IDCentro", "C158B"))
            If copiados.Rows.Count > 0 Then centros.Delete(copiados)
        End Try
    End Sub

    <Test()> Public Sub ExportarElCalendarioAOperariosSoloLlegaAlOperarioIndicado()
        Dim operarios As New Cyrinex.Expertis.Business.General.CalendarioOperario
        Try
            Dim destinos As New DataTable
            destinos.Columns.Add("IDOperario", GetType(String))
            destinos.Rows.Add("VEN01")
            destinos.Rows.Add("VEN02")
            Dim datos As New Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen With {.Año = 2026, .DtDatos = destinos, .IDClave = "VEN02"}
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.CalendarioEmpresa.DatosExportCalen)(AddressOf Cyrinex.Expertis.Business.General.CalendarioEmpresa.ExportarCalendarioAOperario, datos)

            Assert.AreEqual(5, operarios.Filter(New StringFilterItem("IDOperario", "VEN02")).Rows.Count)
            Assert.AreEqual(0, operarios.Filter(New StringFilterItem("IDOperario", "VEN01")).Rows.Count)
        Finally
            Dim copiados As DataTable = operarios.Filter(New StringFilterItem("IDOperario", "VEN02"))
            If copiados.Rows.Count > 0 Then operarios.Delete(copiados)
        End Try
    End Sub

    ' The Shell's background image is the current database's (xDataBase.Imagen): kept as given and
    ' read back; an empty name leaves it with none.
    <Test()> Public Sub LaImagenDeFondoSeGuardaEnLaBaseDeDatosActual()
        Try
            Assert.IsTrue(ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Cyrinex.Expertis.Business.Negocio.DatosEmpresa.GrabarFondoExp, "fondo.jpg"))
            Assert.AreEqual("fondo.jpg", ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Cyrinex.Expertis.Business.Negocio.DatosEmpresa.ObtenerFondoExp, Nothing))
        Finally
            ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf Cyrinex.Expertis.Business.Negocio.DatosEmpresa.GrabarFondoExp, String.Empty)
        End Try
        Assert.AreEqual(String.Empty, ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Cyrinex.Expertis.Business.Negocio.DatosEmpresa.ObtenerFondoExp, Nothing))
    End Sub

End Class
