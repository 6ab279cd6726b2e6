Partial Public Class DgrmRecursos

    ''' <summary>
    ''' The mouse over the plan (wired when the diagram loads): in Move a drag carries the area
    ''' pressed (unless it is locked) or, pressed on no area, pans the plan; in Zoom a drag draws the
    ''' rectangle that the release zooms to.
    ''' </summary>
    Private Sub PaintPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Select Case mState
            Case State.Move
                If Not MoveShape Is Nothing Then
                    If MoveShape.Locked Then Exit Sub
                    If MoveGpInitPoint.IsEmpty Then MoveGpInitPoint = e.Location
                    ' The drag is in viewer pixels; the path is in drawing units (see Paint).
                    Dim m As New System.Drawing.Drawing2D.Matrix
                    m.Translate((e.X - MoveGpInitPoint.X) / fx, (e.Y - MoveGpInitPoint.Y) / fx)
                    MoveShape.GraphicsPath.Transform(m)
                    MoveGpInitPoint = e.Location
                    CambioEstadoEdicion()
                    PaintPanel.Refresh()
                Else
                    If initPoint.IsEmpty Then initPoint = e.Location
                    offSet.X += e.X - initPoint.X
                    offSet.Y += e.Y - initPoint.Y
                    initPoint = e.Location
                    PaintPanel.Refresh()
                End If
            Case State.Zoom
                If initPoint.IsEmpty Then initPoint = e.Location
                PaintPanel.Refresh()
                Using gr As Graphics = PaintPanel.CreateGraphics
                    Using pn As New Pen(Color.Black)
                        pn.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                        gr.DrawRectangle(pn, Math.Min(initPoint.X, e.X), Math.Min(initPoint.Y, e.Y), Math.Abs(e.X - initPoint.X), Math.Abs(e.Y - initPoint.Y))
                    End Using
                End Using
        End Select
    End Sub

End Class
