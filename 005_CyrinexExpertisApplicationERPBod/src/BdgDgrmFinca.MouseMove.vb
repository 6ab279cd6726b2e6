Partial Public Class BdgDgrmFinca

    ''' <summary>
    ''' The mouse over the diagram: in Move a drag carries the shape pressed (unless it is locked) or,
    ''' pressed on no shape, pans the diagram; without a button, the vineyard of the shape under the
    ''' mouse shows its characteristics and its campaign's works in the side panels. In Zoom a drag
    ''' draws the rectangle that the release zooms to.
    ''' </summary>
    Private Sub PaintPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseMove
        Select Case mState
            Case State.Move
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If Not MoveShape Is Nothing Then
                        If MoveShape.Locked Then Exit Sub
                        If MoveGpInitPoint.IsEmpty Then MoveGpInitPoint = e.Location
                        ' The drag is in viewer pixels; the path is in drawing units (see Paint).
                        Dim m As New Drawing2D.Matrix
                        m.Translate((e.X - MoveGpInitPoint.X) / fx, (e.Y - MoveGpInitPoint.Y) / fx)
                        MoveShape.GraphicsPath.Transform(m)
                        MoveGpInitPoint = e.Location
                        CambioEstadoEdicion()
                    Else
                        If initPoint.IsEmpty Then initPoint = e.Location
                        offSet.X += e.X - initPoint.X
                        offSet.Y += e.Y - initPoint.Y
                        initPoint = e.Location
                    End If
                    PaintPanel.Refresh()
                ElseIf e.Button = Windows.Forms.MouseButtons.None Then
                    MostrarFinca(GetShapeFromViewerPoint(e.X, e.Y))
                End If

            Case State.Zoom
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' MouseUp zooms to the rectangle from this first point to the release point.
                    If initPoint.IsEmpty Then initPoint = e.Location
                    PaintPanel.Refresh()
                    Using gr As Graphics = PaintPanel.CreateGraphics, pn As New Pen(Color.Black)
                        pn.DashStyle = Drawing2D.DashStyle.Dash
                        gr.DrawRectangle(pn, Math.Min(initPoint.X, e.X), Math.Min(initPoint.Y, e.Y), Math.Abs(e.X - initPoint.X), Math.Abs(e.Y - initPoint.Y))
                    End Using
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Once per shape the mouse enters: the characteristics and works of its vineyard, or none off the
    ''' shapes and over a shape linked to no vineyard.
    ''' </summary>
    Private Sub MostrarFinca(ByVal shp As Shape)
        If shp Is LastMouseOverShape Then Exit Sub
        LastMouseOverShape = shp
        Dim IDFinca As Guid = Guid.Empty
        If Not shp Is Nothing AndAlso Len(shp.Key) > 0 Then IDFinca = New Guid(shp.Key)
        PresentarCualidades(IDFinca)
        PresentarTrabajos(IDFinca)
    End Sub

End Class
