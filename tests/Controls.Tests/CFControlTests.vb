' 013's time-line control (CFControl) on a form under Xvfb, used as a planning screen uses it: rows
' (workers), lapses (their working periods) and items (tasks) added through its public methods.
' What a user sees is checked where the control shows it: a lapse lies in its own row and at its own
' hours of the detail panel (the control's own hit test and the pixels on screen), overlapping items
' stack in levels, a moved item changes row, and a right click on a row header names that row.
<TestFixture()> Public Class CFControlTests

    ''' <summary>A Monday; the control shows the week from it.</summary>
    Private Shared ReadOnly Inicio As New Date(2024, 3, 4)

    Private form As Form
    Private cf As CFControl
    Private detail As ScrollableControl
    Private errores As List(Of Exception)

    <SetUp()> Public Sub Abrir()
        errores = New List(Of Exception)
        AddHandler Application.ThreadException, AddressOf AlFallar

        form = New Form()
        form.StartPosition = FormStartPosition.Manual
        form.Location = New Point(0, 0)
        form.Size = New Size(1000, 400)
        cf = New CFControl()
        cf.Dock = DockStyle.Fill
        cf.StartDate = Inicio
        cf.EndDate = Inicio.AddDays(7)
        cf.RowHeight = 40
        cf.RowSeparate = 4
        form.Controls.Add(cf)
        cf.AddRow(New Row("OP1", "Operario 1", Color.LightBlue))
        cf.AddRow(New Row("OP2", "Operario 2", Color.LightGreen))
        cf.AddRow(New Row("OP3", "Operario 3", Color.LightPink))
        form.Show()
        ' One day a unit, from the first day of the week.
        cf.ViewTypeDate = CFControl.TypeDate.Mes
        cf.SelectedDate = Inicio
        Application.DoEvents()
        detail = DirectCast(cf.Controls.Find("DetailPanel", True)(0), ScrollableControl)
    End Sub

    <TearDown()> Public Sub Cerrar()
        RemoveHandler Application.ThreadException, AddressOf AlFallar
        If form IsNot Nothing Then
            form.Close()
            form.Dispose()
            Application.DoEvents()
        End If
    End Sub

    Private Sub AlFallar(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        errores.Add(e.Exception)
    End Sub

    Private Sub Pintar()
        cf.RepaintDetail()
        form.Refresh()
        Application.DoEvents()
        Assert.IsEmpty(errores.Select(Function(ex) ex.ToString()).ToList(), "the control failed while painting")
    End Sub

    ''' <summary>Minutes shown by one pixel of the detail panel: the whole week over its width.</summary>
    Private Function MinutosPorPixel() As Double
        Return cf.EndDate.Subtract(cf.StartDate).TotalMinutes / detail.AutoScrollMinSize.Width
    End Function

    ''' <summary>The x of a moment on the detail panel.</summary>
    Private Function X(ByVal momento As Date) As Integer
        Return CInt(momento.Subtract(cf.StartDate).TotalMinutes / MinutosPorPixel()) + detail.AutoScrollPosition.X
    End Function

    ''' <summary>The y of the middle of a row on the detail panel.</summary>
    Private Function Y(ByVal fila As Integer) As Integer
        Return fila * cf.RowHeight + cf.RowHeight \ 2 + detail.AutoScrollPosition.Y
    End Function

    ''' <summary>The control's own hit test, at a point of the detail panel.</summary>
    Private Function LapsoEn(ByVal xDetalle As Integer, ByVal yDetalle As Integer) As Lapse
        Dim p As Point = cf.PointToClient(detail.PointToScreen(New Point(xDetalle, yDetalle)))
        Return cf.IsOverLapse(p.X, p.Y)
    End Function

    Private Function ColorEnPantalla(ByVal xDetalle As Integer, ByVal yDetalle As Integer) As Color
        Dim p As Point = detail.PointToScreen(New Point(xDetalle, yDetalle))
        Using bmp As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(p, Point.Empty, New Size(1, 1))
            End Using
            Return bmp.GetPixel(0, 0)
        End Using
    End Function

    <Test()> Public Sub UnLapsoQuedaEnSuFilaYEnSusHoras()
        Dim manana As Lapse = cf.AddLapse(Inicio.AddDays(1).AddHours(8), Inicio.AddDays(1).AddHours(16), "OP2")
        cf.AddLapse(New Lapse(Inicio.AddDays(2).AddHours(6), Inicio.AddDays(2).AddHours(14)), 2)
        Pintar()

        ' Each lapse is kept by the row it was given to, by key or by index.
        Assert.AreEqual(0, cf.Rows(0).Lapses.Count)
        Assert.AreEqual(1, cf.Rows(1).Lapses.Count)
        Assert.AreEqual(1, cf.Rows(2).Lapses.Count)
        Assert.AreSame(manana, cf.Rows(1).GetLapse(Inicio.AddDays(1).AddHours(12)))
        Assert.IsNull(cf.Rows(1).GetLapse(Inicio.AddDays(1).AddHours(17)))
        Assert.AreEqual(1, cf.GetRowIndex("OP2"))

        ' On the panel the lapse covers Tuesday 8:00-16:00 of the second row and nothing else.
        Assert.AreSame(manana, LapsoEn(X(Inicio.AddDays(1).AddHours(12)), Y(1)))
        Assert.AreSame(manana, LapsoEn(X(Inicio.AddDays(1).AddHours(8)) + 1, Y(1)))
        Assert.AreSame(manana, LapsoEn(X(Inicio.AddDays(1).AddHours(16)) - 1, Y(1)))
        Assert.IsNull(LapsoEn(X(Inicio.AddDays(1).AddHours(7)), Y(1)), "before its start")
        Assert.IsNull(LapsoEn(X(Inicio.AddDays(1).AddHours(17)), Y(1)), "after its end")
        Assert.IsNull(LapsoEn(X(Inicio.AddDays(1).AddHours(12)), Y(0)), "in the row above")
        Assert.IsNull(LapsoEn(X(Inicio.AddDays(1).AddHours(12)), Y(2)), "in the row below")
        Assert.IsNotNull(LapsoEn(X(Inicio.AddDays(2).AddHours(10)), Y(2)))

        ' And it is painted there in the lapse colour, on the row it belongs to only.
        Assert.AreEqual(cf.LapseColor.ToArgb(), ColorEnPantalla(X(Inicio.AddDays(1).AddHours(12)), Y(1)).ToArgb())
        Assert.AreNotEqual(cf.LapseColor.ToArgb(), ColorEnPantalla(X(Inicio.AddDays(1).AddHours(12)), Y(0)).ToArgb())
        Assert.AreNotEqual(cf.LapseColor.ToArgb(), ColorEnPantalla(X(Inicio.AddDays(1).AddHours(20)), Y(1)).ToArgb())
    End Sub

    <Test()> Public Sub UnLapsoQueSeSolapaConOtroDeSuFilaNoSeAdmite()
        cf.AddLapse(Inicio.AddHours(8), Inicio.AddHours(16), 0)
        Assert.Throws(Of Exception)(Sub() cf.AddLapse(Inicio.AddHours(12), Inicio.AddHours(20), 0))
        ' Back to back is fine: a lapse ends where the next one starts.
        cf.AddLapse(Inicio.AddHours(16), Inicio.AddHours(20), 0)
        Assert.AreEqual(2, cf.Rows(0).Lapses.Count)
        ' Working hours of 10:00-18:00: 6 in the first lapse and 2 in the second.
        Assert.AreEqual(6.0 + 2.0, cf.Rows(0).GetHours(Inicio.AddHours(10), Inicio.AddHours(18)), 0.0001)
    End Sub

    <Test()> Public Sub LosItemsQueSeSolapanPasanAOtroNivelYSeEnlazanEnSecuencia()
        Dim primero As Item = cf.AddItem(Inicio.AddDays(2).AddHours(8), Inicio.AddDays(2).AddHours(12), "OP1", Color.Red)
        Dim solapado As Item = cf.AddItem(Inicio.AddDays(2).AddHours(10), Inicio.AddDays(2).AddHours(14), "OP1", Color.Blue)
        Dim siguiente As Item = cf.AddItem(Inicio.AddDays(3).AddHours(8), Inicio.AddDays(3).AddHours(12), "OP3", Color.Green)
        primero.SetNext(siguiente)
        Pintar()

        Assert.AreEqual(2, cf.Rows(0).Levels, "the overlapping item opens a second level")
        Assert.AreEqual(0, primero.Items.ItemsCollectionIndex)
        Assert.AreEqual(1, solapado.Items.ItemsCollectionIndex)
        Assert.AreEqual(New Item() {primero, solapado}, cf.Rows(0).GetItems())
        Assert.AreEqual(0, primero.GetRowIndex())
        Assert.AreEqual(2, siguiente.GetRowIndex())
        Assert.AreEqual(New Item() {primero, solapado}, cf.Rows(0).GetItems(Inicio.AddDays(2), Inicio.AddDays(3)))

        ' The sequence line runs from the end of the first item to the start of the next one.
        cf.DrawLines(primero)
        Dim yLinea As Integer = Y(0) - cf.RowHeight \ 2 + cf.RowSeparate + primero.Items.ItemsCollection.ItemHeight \ 2 + 1
        Assert.AreEqual(cf.RelationLinesColor.ToArgb(), ColorEnPantalla(X(Inicio.AddDays(2).AddHours(12)) + 3, yLinea).ToArgb())
        Application.DoEvents()
        Assert.IsEmpty(errores)
    End Sub

    <Test()> Public Sub UnItemMovidoCambiaDeFilaYLoAvisa()
        Dim tarea As Item = cf.AddItem(Inicio.AddHours(9), Inicio.AddHours(11), 0, Color.Orange)
        Dim movidos As New List(Of String)
        AddHandler cf.ItemMoved, Sub(i As Item, filaInicial As Integer, e As EventArgs) movidos.Add(i.GetRowIndex() & "<-" & filaInicial)

        cf.MoveItem(2, tarea)
        Pintar()

        Assert.AreEqual(New String() {"2<-0"}, movidos.ToArray())
        Assert.AreEqual(0, cf.Rows(0).GetItems().Length)
        Assert.AreEqual(New Item() {tarea}, cf.Rows(2).GetItems())
    End Sub

    <Test()> Public Sub ElBotonDerechoEnLaCabeceraDeUnaFilaAbreSuMenu()
        Dim filas As New List(Of Row)
        AddHandler cf.MenuRowPopup, Sub(fila As Row, menu As Janus.Windows.UI.CommandBars.UIContextMenu, e As EventArgs) filas.Add(fila)
        Dim cabeceras As Control = cf.Controls.Find("LeftPanel", True)(0)
        Dim sombra As Control = cf.Controls.Find("LeftShadowPanel", True)(0)

        Pulsar(cabeceras, MouseButtons.Right, 20, sombra.Height + 2 * cf.RowHeight + cf.RowHeight \ 2)
        Application.DoEvents()

        Assert.AreEqual(1, filas.Count)
        Assert.AreSame(cf.Rows(2), filas(0))
        Assert.IsEmpty(errores)
    End Sub

    <Test()> Public Sub ElBotonDerechoEnLaInformacionDeUnaFilaAbreElMenuDeEsaFila()
        Dim filas As New List(Of Row)
        AddHandler cf.MenuRowPopup, Sub(fila As Row, menu As Janus.Windows.UI.CommandBars.UIContextMenu, e As EventArgs) filas.Add(fila)
        Dim cabeceras As Control = cf.Controls.Find("LeftPanel", True)(0)
        Dim sombra As Control = cf.Controls.Find("LeftShadowPanel", True)(0)
        Dim iconos As Control = cf.Controls.Find("IconPanel", True)(0)
        cf.ViewIcons = True
        Application.DoEvents()

        ' First the first row's header, then the third row's information.
        Pulsar(cabeceras, MouseButtons.Right, 20, sombra.Height + cf.RowHeight \ 2)
        Application.DoEvents()
        Pulsar(iconos, MouseButtons.Right, 5, 2 * cf.RowHeight + cf.RowHeight \ 2)
        Application.DoEvents()

        Assert.AreEqual(New Row() {cf.Rows(0), cf.Rows(2)}, filas.ToArray())
        Assert.IsEmpty(errores)
    End Sub

    <Test()> Public Sub UnItemMovidoDeHoraLlevaSuPreparacionConEl()
        Dim tarea As Item = cf.AddItem(Inicio.AddHours(8), Inicio.AddHours(10), 0, Color.Orange)
        ' Half an hour of preparation at its start.
        tarea.ShadowEndDate = Inicio.AddHours(8).AddMinutes(30)

        cf.Rows(0).MovingItem(Inicio.AddHours(13), tarea)

        Assert.AreEqual(Inicio.AddHours(13), tarea.StartDate)
        Assert.AreEqual(Inicio.AddHours(15), tarea.EndDate)
        Assert.AreEqual(Inicio.AddHours(13).AddMinutes(30), tarea.ShadowEndDate)
    End Sub

    <Test()> Public Sub LasHorasOcupadasSonLasDeLosItemsQueCaenEnElPeriodo()
        cf.AddLapse(Inicio.AddHours(8), Inicio.AddHours(18), 0)
        cf.AddItem(Inicio.AddHours(9), Inicio.AddHours(10), 0, Color.Orange)
        ' A task from 12:00 to 14:00 lies after the period asked for and adds nothing to it.
        cf.AddItem(Inicio.AddHours(12), Inicio.AddHours(14), 0, Color.Blue)
        Assert.AreEqual(1.0, cf.Rows(0).GetOccupationHours(Inicio.AddHours(8), Inicio.AddHours(11)), 0.0001)
    End Sub

    <Test()> Public Sub LaEscalaHorariaEnsanchaLasHoras()
        Dim anchoDia As Integer = detail.AutoScrollMinSize.Width
        ' The scale entries of the control's menu are those of its command manager.
        cf.mnuMenu.CommandManager.Commands("mnuEscala").Commands("mnuHorario").PerformClick()
        Pintar()
        Assert.AreEqual(CFControl.TypeDate.Dia, cf.ViewTypeDate)
        Assert.Greater(detail.AutoScrollMinSize.Width, anchoDia)
    End Sub

    ''' <summary>A user's click on a control (its OnMouseDown, as the window gets it).</summary>
    Private Shared Sub Pulsar(ByVal ctl As Control, ByVal boton As MouseButtons, ByVal px As Integer, ByVal py As Integer)
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(ctl, New Object() {New MouseEventArgs(boton, 1, px, py, 0)})
    End Sub

End Class
