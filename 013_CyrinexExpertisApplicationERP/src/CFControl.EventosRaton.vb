
' The mouse on the detail panel (EVENTS.md): pressing starts what the chosen mode does (a zoom
' rectangle, a drag of the panel, or dragging an item to another row or time) or, with the right
' button, opens the menu of the item, lapse or date under the mouse; moving the mouse draws the zoom
' rectangle, drags the panel, or shows the item under it (its tooltip, MouseItemHover).
Partial Public Class CFControl

    Private Sub DetailPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailPanel.MouseDown
        mPoint = New Point(e.X, e.Y)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Select Case mState
                Case State.Zoom
                    ' DetailPanel_MouseUp zooms to the rectangle dragged from here.
                    mblnOverDetailPanel = True
                    Me.Cursor = Windows.Forms.Cursors.Cross
                Case State.Scroll
                    Me.Cursor = Windows.Forms.Cursors.Hand
                Case State.Move
                    ' DetailPanel_DragOver and DetailPanel_DragDrop take the item to its new row and time.
                    Dim objItem As Item = GetItem(e.X, e.Y)
                    If Not objItem Is Nothing AndAlso Not objItem.Locked Then
                        DetailPanel.DoDragDrop(objItem, DragDropEffects.Move)
                    End If
            End Select
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' Action_Click hands the item or lapse under mPoint, or this date, to the action chosen.
            mdtMouseDown = TransformPixelsDay(e.X)
            Dim objItem As Item = GetItem(e.X, e.Y)
            If Not objItem Is Nothing Then
                mItem = objItem
                RaiseEvent MenuItemPopup(objItem, mnuMenuItem, New System.EventArgs)
                mnuMenuItem.Show(Me)
                mnuMenuItem.Close()
            ElseIf Not GetLapse(e.X, e.Y) Is Nothing Then
                mnuMenuLapse.Show(Me)
                mnuMenuLapse.Close()
            Else
                mnuFecha.Text = mdtMouseDown.ToString("g")
                mnuMenuCalendar.Show(Me)
                mnuMenuCalendar.Close()
            End If
        End If
    End Sub

    Private Sub DetailPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailPanel.MouseMove
        If e.Button = Windows.Forms.MouseButtons.None Then
            Dim anterior As Item = mItem
            Dim objItem As Item = GetItem(e.X, e.Y)
            PaintItemToolTip(objItem)
            If Not objItem Is Nothing AndAlso Not objItem Is anterior Then
                RaiseEvent MouseItemHover(objItem, New System.EventArgs)
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            If mState = State.Zoom AndAlso mblnOverDetailPanel Then
                ' Lines drawn through CreateGraphics are not kept: the refresh erases the last rectangle.
                DetailPanel.Refresh()
                Dim objPen As New Pen(mResizeLinesColor)
                objPen.DashStyle = Drawing2D.DashStyle.Dash
                DetailPanel.CreateGraphics.DrawRectangle(objPen, GetDrawingRectangle(e.X, e.Y))
            ElseIf mState = State.Scroll Then
                ' The content follows the mouse: dragging to the left shows what lies to the right.
                DetailPanel.AutoScrollPosition = New Point(0 - DetailPanel.AutoScrollPosition.X - (e.X - mPoint.X), _
                                                           0 - DetailPanel.AutoScrollPosition.Y - (e.Y - mPoint.Y))
                mPoint = New Point(e.X, e.Y)
                DetailPanel.Refresh()
                TopPanel.Refresh()
                LeftPanel.Refresh()
            End If
        End If
    End Sub

End Class
