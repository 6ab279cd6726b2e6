Partial Public Class DgrmRecursos

    ''' <summary>
    ''' The mouse over the plan: in Move a drag carries the area pressed (unless it is locked) or,
    ''' pressed on no area, pans the plan; without a button, the resource of the area under the
    ''' mouse shows its quick info (its bookings of the day and how busy it is). In Zoom a drag
    ''' draws the rectangle that the release zooms to.
    ''' </summary>
    Private Sub PaintPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintPanel.MouseMove
        Select Case mState
            Case State.Move
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    FrmTool.Hide()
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
                ElseIf e.Button = Windows.Forms.MouseButtons.None Then
                    MostrarInfoRapida(GetShapeFromViewerPoint(e.X, e.Y), e.Location)
                End If

            Case State.Zoom
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' MouseUp zooms to the rectangle from this first point to the release point.
                    If initPoint.IsEmpty Then initPoint = e.Location
                    PaintPanel.Refresh()
                    Using gr As Graphics = PaintPanel.CreateGraphics
                        Using pn As New Pen(Color.Black)
                            pn.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                            gr.DrawRectangle(pn, Math.Min(initPoint.X, e.X), Math.Min(initPoint.Y, e.Y), Math.Abs(e.X - initPoint.X), Math.Abs(e.Y - initPoint.Y))
                        End Using
                    End Using
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows, beside the mouse, the quick info of the resource of an area (once per area it enters),
    ''' or hides it off the areas and over areas linked to no resource.
    ''' </summary>
    Private Sub MostrarInfoRapida(ByVal sh As Shape, ByVal pt As Point)
        If sh Is LastMouseOverShape Then Exit Sub
        LastMouseOverShape = sh
        If sh Is Nothing OrElse Len(sh.Key) = 0 OrElse MDtRecursos Is Nothing Then
            FrmTool.Hide()
            Exit Sub
        End If
        Dim ubicacion As Integer = MDtRecursos.DefaultView.Find(sh.Key)
        If ubicacion < 0 Then
            FrmTool.Hide()
            Exit Sub
        End If

        FrmTool.FrmInfoRec.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Recurso:") & " " & MDtRecursos.DefaultView(ubicacion).Item("DescRecurso")
        Dim dtHorarios As DataTable = Nothing
        Dim horas As Double = 0
        If Not MDtActRecursos Is Nothing Then
            dtHorarios = MDtActRecursos.Clone
            For Each dr As DataRow In MDtActRecursos.Select("IDRecurso = '" & sh.Key.Replace("'", "''") & "'", "FechaCalendario")
                dtHorarios.Rows.Add(dr.ItemArray)
                If Not dr.IsNull("FechaCalendario") AndAlso Not dr.IsNull("FechaCalendarioFin") Then
                    horas += CDate(dr("FechaCalendarioFin")).Subtract(CDate(dr("FechaCalendario"))).TotalHours
                End If
            Next
            dtHorarios.AcceptChanges()
        End If
        FrmTool.GrdHorarios.DataSource = dtHorarios
        ' How much of the day the bookings take.
        FrmTool.PrgOcupacion.Maximum = 100
        FrmTool.PrgOcupacion.Value = CInt(Math.Min(100, Math.Max(0, horas / 24 * 100)))

        FrmTool.StartPosition = FormStartPosition.Manual
        FrmTool.Location = PaintPanel.PointToScreen(New Point(pt.X + 16, pt.Y + 16))
        If Not FrmTool.Visible Then FrmTool.Show()
    End Sub

End Class
