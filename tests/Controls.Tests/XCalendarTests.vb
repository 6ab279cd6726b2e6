' 063's calendar control (Calendar: the month view, the day-type legend and the attributes panel) on a
' form under Xvfb, set up as the calendar screens set it up (field names, shift types in dsAttributes,
' days in dsCalendar, Activate). What a user sees and does: the loaded days show their day type and
' shift, days selected in a month and marked as holidays, or given a shift dropped from the attributes
' panel, come back in ModifiedCalendar with CalendarChanged raised, and a right click on a day of a
' calendar that uses the special popup (as the leave screens do) hands over that date.
<TestFixture()> Public Class XCalendarTests

    Private form As Form
    Private cal As Calendar
    Private cultura As Globalization.CultureInfo
    Private errores As List(Of Exception)

    <SetUp()> Public Sub Abrir()
        errores = New List(Of Exception)
        AddHandler Application.ThreadException, AddressOf AlFallar
        ' The culture of the session (Spanish dates: the special popup hands the date over as text).
        cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")

        form = New Form()
        form.Size = New Size(1000, 600)
        cal = New Calendar()
        cal.Dock = DockStyle.Fill
        cal.IDFieldName = "IDTipoTurno"
        cal.DescFieldName = "DescTipoTurno"
        cal.ColorFieldName = "Color"
        cal.DateFieldName = "Fecha"
        cal.DayTypeFieldName = "TipoDia"
        cal.AttributeTypeFieldName = "IDTipoTurno"
        form.Controls.Add(cal)
    End Sub

    <TearDown()> Public Sub Cerrar()
        RemoveHandler Application.ThreadException, AddressOf AlFallar
        If form IsNot Nothing Then
            form.Close()
            form.Dispose()
            Application.DoEvents()
        End If
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    Private Sub AlFallar(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        errores.Add(e.Exception)
    End Sub

    Private Shared Function TiposTurno() As DataTable
        Dim t As New DataTable("TipoTurno")
        t.Columns.Add("IDTipoTurno", GetType(String))
        t.Columns.Add("DescTipoTurno", GetType(String))
        t.Columns.Add("Color", GetType(Integer))
        t.Rows.Add("M", "Mañana", ColorTranslator.ToWin32(Color.Orange))
        t.Rows.Add("T", "Tarde", ColorTranslator.ToWin32(Color.SkyBlue))
        t.AcceptChanges()
        Return t
    End Function

    ''' <summary>March 2024 as the database gives it: the 19th a holiday, the 11th with the morning shift.</summary>
    Private Shared Function DiasMarzo() As DataTable
        Dim t As New DataTable("CalendarioEmpresa")
        t.Columns.Add("Fecha", GetType(Date))
        t.Columns.Add("TipoDia", GetType(Integer))
        t.Columns.Add("IDTipoTurno", GetType(String))
        t.Rows.Add(New Date(2024, 3, 19), 1, DBNull.Value)
        t.Rows.Add(New Date(2024, 3, 11), 0, "M")
        t.AcceptChanges()
        Return t
    End Function

    ''' <summary>Shows March 2024 (one month), as a screen does on navigating to its record.</summary>
    Private Sub MostrarMarzo()
        cal.MonthCountView = General.enMenuActionVer.maUnMes
        cal.FirstMonth = 3
        cal.MonthYear = 2024
        cal.dsAttributes = TiposTurno()
        cal.Activate = True
        form.Show()
        cal.dsCalendar = DiasMarzo()
        Application.DoEvents()
    End Sub

    Private Function Mes() As Control
        Return cal.Controls.Find("usrMonth0", True)(0)
    End Function

    ''' <summary>The cell of a day of March 2024: the 1st is a Friday, the fifth column.</summary>
    Private Function Dia(ByVal d As Integer) As Label
        Dim celda As Label = DirectCast(Mes().Controls("lblDay" & (d - 1 + 4)), Label)
        Assert.AreEqual(CStr(d), celda.Text)
        Return celda
    End Function

    ''' <summary>The shift strip under a day's cell.</summary>
    Private Function Turno(ByVal d As Integer) As Label
        Return DirectCast(Mes().Controls("lblAttribute" & (d - 1 + 4)), Label)
    End Function

    Private Function Base() As xCalendarBase
        Return DirectCast(cal.Controls.Find("XCalendarBase", True)(0), xCalendarBase)
    End Function

    <Test()> Public Sub ElMesMuestraElTipoYElTurnoDeCadaDia()
        MostrarMarzo()

        Assert.IsEmpty(errores)
        Dim cabecera As Control = Mes().Controls("lblMonth")
        Assert.AreEqual("MARZO", cabecera.Text)
        ' Before the 1st (a Friday) the cells of the first week are empty and hidden.
        Assert.IsFalse(Mes().Controls("lblDay3").Visible)
        Assert.AreEqual(General.DayColors.Festivo.ToArgb(), Dia(19).BackColor.ToArgb())
        Assert.AreEqual(cal.DayColor.ToArgb(), Dia(18).BackColor.ToArgb())
        Assert.AreEqual(Color.Orange.ToArgb(), Turno(11).BackColor.ToArgb())
        Assert.AreEqual(cal.NormalAttributeColor.ToArgb(), Turno(12).BackColor.ToArgb())

        ' The attributes panel lists the shift types with their colours.
        Dim turnos As AttributesClass = DirectCast(cal.Controls.Find("usrAttributes", True)(0), Attributes).dtAttributes
        Assert.AreEqual(2, turnos.Count)
        Assert.AreEqual("Tarde", turnos.ReturnAttributeDesc("T"))
        Assert.AreEqual(Color.SkyBlue.ToArgb(), turnos.ReturnAttributeColor("T").ToArgb())
    End Sub

    <Test()> Public Sub LosDiasSeleccionadosSeMarcanFestivosYVuelvenComoCambios()
        MostrarMarzo()
        Dim cambios As Integer
        AddHandler cal.CalendarChanged, Sub(s, e) cambios += 1

        ' The user selects the 4th to the 6th (dragging over them), then Días > Festivo.
        Seleccionar(4, 6)
        Assert.AreEqual(cal.SelectedDayColor.ToArgb(), Dia(5).BackColor.ToArgb(), "a clicked day shows as selected")
        Base().mnuDiaFestivo_Click(Base(), Nothing)
        Application.DoEvents()

        Assert.AreEqual(1, cambios)
        For d As Integer = 4 To 6
            Assert.AreEqual(General.DayColors.Festivo.ToArgb(), Dia(d).BackColor.ToArgb())
        Next
        Assert.AreEqual(cal.DayColor.ToArgb(), Dia(7).BackColor.ToArgb())
        Dim modificado As DataTable = cal.ModifiedCalendar()
        Assert.AreEqual(New Date() {New Date(2024, 3, 4), New Date(2024, 3, 5), New Date(2024, 3, 6)},
                        (From r As DataRow In modificado.Rows Order By r("Fecha") Select CDate(r("Fecha"))).ToArray())
        Assert.IsTrue(modificado.Rows.Cast(Of DataRow).All(Function(r) CInt(r("TipoDia")) = 1))
        Assert.IsEmpty(errores)
    End Sub

    <Test()> Public Sub UnTurnoSoltadoSobreLosDiasSeleccionadosSeLesAsigna()
        MostrarMarzo()
        Dim cambios As Integer
        AddHandler cal.CalendarChanged, Sub(s, e) cambios += 1
        Seleccionar(11, 12)

        ' The afternoon shift dragged from the attributes panel and dropped on the 12th.
        Dim tarde As AttributeClass = DirectCast(cal.Controls.Find("usrAttributes", True)(0), Attributes).dtAttributes.Find("T")
        Soltar(Dia(12), tarde)
        Application.DoEvents()

        Assert.AreEqual(1, cambios)
        Assert.AreEqual(Color.SkyBlue.ToArgb(), Turno(11).BackColor.ToArgb())
        Assert.AreEqual(Color.SkyBlue.ToArgb(), Turno(12).BackColor.ToArgb())
        Assert.AreEqual(cal.NormalAttributeColor.ToArgb(), Turno(13).BackColor.ToArgb())
        Dim modificado As DataTable = cal.ModifiedCalendar()
        Assert.AreEqual(New String() {"11 T", "12 T"},
                        (From r As DataRow In modificado.Rows Order By r("Fecha") Select CDate(r("Fecha")).Day & " " & CStr(r("IDTipoTurno"))).ToArray())
        Assert.IsEmpty(errores)
    End Sub

    <Test()> Public Sub UnColorDeTurnoCambiadoSeGuardaEnLaTablaYRepintaLosDias()
        MostrarMarzo()
        Dim panel As Attributes = DirectCast(cal.Controls.Find("usrAttributes", True)(0), Attributes)
        Dim turnos As AttributesClass = panel.dtAttributes

        ' What the panel's SaveAttributes hands to the calendar after the user picks a new colour.
        turnos.Find("M").Color = Color.Red
        turnos.SaveAttributesTable()
        Base().RefreshAttributes(turnos)
        Application.DoEvents()

        Dim fila As DataRow = cal.dsAttributes.Select("IDTipoTurno = 'M'")(0)
        Assert.AreEqual(ColorTranslator.ToWin32(Color.Red), CInt(fila("Color")))
        Assert.AreEqual(DataRowState.Modified, fila.RowState)
        Assert.AreEqual(DataRowState.Unchanged, cal.dsAttributes.Select("IDTipoTurno = 'T'")(0).RowState)
        Assert.AreEqual(Color.Red.ToArgb(), Turno(11).BackColor.ToArgb())
        Assert.IsEmpty(errores)
    End Sub

    <Test()> Public Sub ElBotonDerechoSobreUnDiaEntregaSuFecha()
        ' As the leave screens set it: days painted with their type of leave, the special popup.
        cal.UseSpecialToolTip = True
        cal.ShowPopUpSpecial = True
        cal.PaintDayAsAttribute = True
        MostrarMarzo()
        Assert.AreEqual(Color.Orange.ToArgb(), Dia(11).BackColor.ToArgb(), "the day takes the colour of its shift")
        Dim fechas As New List(Of Date)
        AddHandler cal.MouseDown, Sub(s, e) fechas.Add(cal.SelectedDate)

        Pulsar(Dia(15), MouseButtons.Right)
        Application.DoEvents()

        Assert.AreEqual(New Date() {New Date(2024, 3, 15)}, fechas.ToArray())
        Assert.IsEmpty(errores)
    End Sub

    <Test()> Public Sub LaFlechaSiguientePasaAlMesSiguiente()
        MostrarMarzo()
        Dim navegado As Integer
        AddHandler cal.CalendarNavigated, Sub(s, e) navegado += 1

        Pulsar(cal.Controls.Find("imgGoNext", True)(0), MouseButtons.Left)
        Application.DoEvents()

        Assert.AreEqual(1, navegado)
        Assert.AreEqual(4S, cal.FirstMonth)
        Assert.AreEqual("ABRIL", Mes().Controls("lblMonth").Text)
        ' The screen reads the new month through the filter the calendar gives it.
        Dim filtro As String = cal.CreateMonthFilter().Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer())
        StringAssert.Contains("Fecha", filtro)
        Assert.IsEmpty(errores)
    End Sub

    ''' <summary>A calendar showing one month gives the screen a filter up to that month's last day.</summary>
    <Test()> Public Sub ElFiltroDeUnSoloMesAcabaElUltimoDiaDeEseMes()
        MostrarMarzo()

        Dim hasta As Object = Nothing
        For Each item As Object In cal.CreateMonthFilter()
            Dim fecha As Cyrinex.Expertis.Engine.DateFilterItem = TryCast(item, Cyrinex.Expertis.Engine.DateFilterItem)
            If fecha IsNot Nothing AndAlso fecha.Operator = Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual Then hasta = fecha.Value
        Next
        Assert.AreEqual(New Date(2024, 3, 31), hasta)
        Assert.IsEmpty(errores)
    End Sub

    ''' <summary>
    ''' Days selected as a drag over them selects them (the month paints the range from the first
    ''' to the last day). A click on a day starts a drag (DoDragDrop), which under Xvfb waits for a
    ''' real mouse button to be let go, so the selection is made the way the drag makes it.
    ''' </summary>
    Private Sub Seleccionar(ByVal desde As Integer, ByVal hasta As Integer)
        DirectCast(Mes(), Month).PaintSelectdDays(CShort(desde - 1 + 4), CShort(hasta - 1 + 4))
        Application.DoEvents()
    End Sub

    ''' <summary>A user's click on a control (its OnMouseDown, as the window gets it).</summary>
    Private Shared Sub Pulsar(ByVal ctl As Control, ByVal boton As MouseButtons)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(ctl, New Object() {New MouseEventArgs(boton, 1, 5, 5, 0)})
    End Sub

    ''' <summary>A drop on a control (its OnDragDrop, as the window gets it at the end of a drag).</summary>
    Private Shared Sub Soltar(ByVal ctl As Control, ByVal datos As Object)
        Dim p As Point = ctl.PointToScreen(New Point(5, 5))
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(ctl, New Object() {New DragEventArgs(New DataObject(datos), 0, p.X, p.Y, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

End Class
