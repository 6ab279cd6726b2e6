Partial Public Class GrafOrganigrama

    ''' <summary>
    ''' The chart is dragged with the left button: the point pressed is kept, and each move
    ''' scrolls the panel by what the mouse moved since.
    ''' </summary>
    Private Sub PaintPnl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPnl.MouseDown
        mMouseDownPoint = e.Location
    End Sub

    Private Sub PaintPnl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPnl.MouseMove
        If e.Button <> MouseButtons.Left Then Exit Sub
        PaintPnl.AutoScrollPosition = New Point(mMouseDownPoint.X - e.X - PaintPnl.AutoScrollPosition.X, mMouseDownPoint.Y - e.Y - PaintPnl.AutoScrollPosition.Y)
        mMouseDownPoint = e.Location
    End Sub

End Class
