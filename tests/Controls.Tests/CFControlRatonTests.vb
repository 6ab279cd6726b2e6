' 013's time-line control (CFControl): the mouse on its detail panel, as a planning screen's user
' moves it: over an item it shows that item (MouseItemHover, once per item), a right click on an item
' opens the item's menu (MenuItemPopup), a rectangle dragged in zoom mode spreads its hours over the panel, and
' a drag in scroll mode moves the panel's content with the mouse.
<TestFixture()> Public Class CFControlRatonTests

    ''' <summary>A Monday; the control shows the week from it.</summary>
    Private Shared ReadOnly Inicio As New Date(2024, 3, 4)

    Private form As Form
    Private cf As CFControl
    Private detail As ScrollableControl

    <SetUp()> Public Sub Abrir()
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
        form.Show()
        cf.ViewTypeDate = CFControl.TypeDate.Mes
        cf.SelectedDate = Inicio
        Application.DoEvents()
        detail = DirectCast(cf.Controls.Find("DetailPanel", True)(0), ScrollableControl)
    End Sub

    <TearDown()> Public Sub Cerrar()
        form.Close()
        form.Dispose()
        Application.DoEvents()
    End Sub

    ''' <summary>The x of a moment on the detail panel.</summary>
    Private Function X(ByVal momento As Date) As Integer
        Dim minutosPorPixel As Double = cf.EndDate.Subtract(cf.StartDate).TotalMinutes / detail.AutoScrollMinSize.Width
        Return CInt(momento.Subtract(cf.StartDate).TotalMinutes / minutosPorPixel) + detail.AutoScrollPosition.X
    End Function

    ''' <summary>The mouse on the detail panel as the window tells it (OnMouseDown/OnMouseMove/OnMouseUp).</summary>
    Private Sub Raton(ByVal metodo As String, ByVal boton As MouseButtons, ByVal px As Integer, ByVal py As Integer)
        GetType(Control).GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(detail, New Object() {New MouseEventArgs(boton, If(boton = MouseButtons.None, 0, 1), px, py, 0)})
        Application.DoEvents()
    End Sub

    <Test()> Public Sub ElRatonSobreUnItemLoMuestraYSuBotonDerechoAbreElMenuDelItem()
        Dim tarea As Item = cf.AddItem(Inicio.AddDays(1).AddHours(8), Inicio.AddDays(1).AddHours(16), "OP2", Color.Orange)
        cf.RepaintDetail()
        Application.DoEvents()
        Dim vistos As New List(Of Item)
        Dim menus As New List(Of Item)
        AddHandler cf.MouseItemHover, Sub(i As Item, e As EventArgs) vistos.Add(i)
        AddHandler cf.MenuItemPopup, Sub(i As Item, m As Janus.Windows.UI.CommandBars.UIContextMenu, e As EventArgs) menus.Add(i)
        Dim xt As Integer = X(Inicio.AddDays(1).AddHours(12))
        Dim yt As Integer = cf.RowHeight + cf.RowSeparate + 2

        Raton("OnMouseMove", MouseButtons.None, xt, yt)
        Raton("OnMouseMove", MouseButtons.None, xt + 2, yt)
        Assert.AreEqual(New Item() {tarea}, vistos.ToArray(), "told once while the mouse stays on it")
        Raton("OnMouseMove", MouseButtons.None, X(Inicio.AddDays(4)), yt)
        Assert.AreEqual(1, vistos.Count, "nothing under the mouse")

        Raton("OnMouseDown", MouseButtons.Right, X(Inicio.AddDays(4)), yt)
        Assert.IsEmpty(menus, "no item: the date's menu")
        Raton("OnMouseDown", MouseButtons.Right, xt, yt)
        Assert.AreEqual(New Item() {tarea}, menus.ToArray())
    End Sub

    <Test()> Public Sub UnRectanguloArrastradoEnModoZoomAmpliaLaEscalaYEnModoScrollElPanelSigueAlRaton()
        ' Scroll mode (the control's default), on the hours' scale: dragging 60 px to the left shows 60 px
        ' more to the right.
        cf.ViewTypeDate = CFControl.TypeDate.Dia
        Application.DoEvents()
        Dim antes As Integer = detail.AutoScrollPosition.X
        Raton("OnMouseDown", MouseButtons.Left, 300, 20)
        Raton("OnMouseMove", MouseButtons.Left, 240, 20)
        Raton("OnMouseUp", MouseButtons.Left, 240, 20)
        Assert.AreEqual(antes - 60, detail.AutoScrollPosition.X)

        ' Zoom mode: a rectangle over part of the panel and both rows spreads its hours over the panel.
        Dim anchoSemana As Integer = detail.AutoScrollMinSize.Width
        DirectCast(cf.GetType().GetProperty("mnuZoom", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(cf, Nothing), Janus.Windows.UI.CommandBars.UICommand).PerformClick()
        Application.DoEvents()
        Dim x1 As Integer = 100
        Dim x2 As Integer = 400
        Raton("OnMouseDown", MouseButtons.Left, x1, 10)
        Raton("OnMouseMove", MouseButtons.Left, x2, 2 * cf.RowHeight - 10)
        Raton("OnMouseUp", MouseButtons.Left, x2, 2 * cf.RowHeight - 10)
        Assert.Greater(detail.AutoScrollMinSize.Width, anchoSemana)
    End Sub

    <Test()> Public Sub UnClicSinArrastrarEnModoZoomNoSeDeshaceComoUnZoom()
        Dim anchoSemana As Integer = detail.AutoScrollMinSize.Width
        DirectCast(cf.GetType().GetProperty("mnuZoom", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(cf, Nothing), Janus.Windows.UI.CommandBars.UICommand).PerformClick()
        Application.DoEvents()
        Raton("OnMouseDown", MouseButtons.Left, 100, 10)
        Raton("OnMouseMove", MouseButtons.Left, 400, 2 * cf.RowHeight - 10)
        Raton("OnMouseUp", MouseButtons.Left, 400, 2 * cf.RowHeight - 10)
        Assert.Greater(detail.AutoScrollMinSize.Width, anchoSemana)

        ' A click that drags no rectangle zooms nothing, so undoing goes back to the week.
        Raton("OnMouseDown", MouseButtons.Left, 200, 10)
        Raton("OnMouseUp", MouseButtons.Left, 200, 10)
        cf.UndoZoom()
        Application.DoEvents()
        Assert.AreEqual(anchoSemana, detail.AutoScrollMinSize.Width)
    End Sub

End Class
