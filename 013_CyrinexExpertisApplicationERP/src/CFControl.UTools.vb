' Lays rows of items along a date axis in a scrollable detail panel, with row headers, an icon
' column and a calendar bar above. The date-to-pixel mapping rests on shared fields: mStartDate is
' the origin, mRelation is minutes per pixel, mUnitLength is pixels per calendar unit (hour, day
' or month, chosen by mTypeDate) and mCalLength is the total scrollable width. Zoom requests go
' through the ReCalculateCal overloads, which call CheckCalText to test whether labels fit at the
' new unit width, possibly switching mTypeDate and recursing, then CalculateSmallLine and
' RecalculateScrollPosition, and end with CheckEscalaMenu. Row positions count visible rows only,
' so hidden rows are skipped when converting between Y coordinates and indexes. Janus command-bar
' handlers set the interaction mode and pass the object under the mouse to context actions, and
' DrawLine paints the elbow links between items.
Partial Public Class CFControl
    Inherits System.Windows.Forms.UserControl

#Region " Defintions "

#End Region

#Region " Events "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Calendar type date "

#End Region

#Region " Ctrl State "

#End Region

#Region " CF Control Relation "
    ''' <summary>
    ''' Ends of the link drawn from one item to the next in its sequence, on the detail panel: the
    ''' middle of the right edge of FromItem and the middle of the left edge of ToItem, each item
    ''' placed in its visible row and level as DrawRectangle paints it.
    ''' </summary>
    Private Function GetItemsPoints(ByVal FromItem As Item, ByVal ToItem As Item) As Point()
        Dim rectFrom As Rectangle = GetRectangle(RecalculateRowIndex(FromItem.GetRowIndex), FromItem, FromItem.Items.ItemsCollectionIndex)
        Dim rectTo As Rectangle = GetRectangle(RecalculateRowIndex(ToItem.GetRowIndex), ToItem, ToItem.Items.ItemsCollectionIndex)

        ' Integer division keeps each end on a whole pixel: an item at Y 40 with height 15 is met
        ' at Y 47.
        Return New Point() {New Point(rectFrom.X + rectFrom.Width, rectFrom.Y + rectFrom.Height \ 2), _
                            New Point(rectTo.X, rectTo.Y + rectTo.Height \ 2)}
    End Function
#End Region

#Region " Resize CF Control Relation "
    ' Last point when we click down the button
#End Region

#Region " Cal procedures "

    ' Time in that mNewRelation recalculate

#End Region

    Private Sub mnuMove_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMove.Click
        ' The three mode commands act as a radio group, and each handler checks its own entry and
        ' unchecks the other two.
        mState = State.Move

        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuZoom_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuZoom.Click
        mState = State.Zoom

        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuScroll_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuScroll.Click
        mState = State.Scroll

        mnuMove.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuZoom.Checked = Janus.Windows.UI.InheritableBoolean.False
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub

    Private Sub mnuHoy_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHoy.Click
        SelectedDate = Date.Today
    End Sub

    Private Sub mnuViewIcon_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuViewIcon.Click
        ViewIcons = Not ViewIcons
    End Sub

    Private Sub Action_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        ' Commands without a Tag are ignored. A Tag that is not an ActionBase makes the DirectCast
        ' below throw InvalidCastException.
        If Not e.Command.Tag Is Nothing Then
            Dim ob(0) As Object

            ' The single argument depends on the action kind: the hovered item (or the item under
            ' the last mouse point), the lapse under that point, the row at mRowIndex, or the date
            ' under the mouse at mouse-down. An ActionBase of another kind is invoked with
            ' Nothing.
            If TypeOf e.Command.Tag Is ItemAction Then
                If Not mItem Is Nothing Then
                    ob(0) = mItem
                Else
                    ob(0) = Me.GetItem(Me.mPoint.X, Me.mPoint.Y)
                End If
            ElseIf TypeOf e.Command.Tag Is LapseAction Then
                ob(0) = Me.GetLapse(Me.mPoint.X, Me.mPoint.Y)
            ElseIf TypeOf e.Command.Tag Is RowAction Then
                ob(0) = Me.Rows(mRowIndex)
            ElseIf TypeOf e.Command.Tag Is CalendarAction Then
                ob(0) = mdtMouseDown
            End If

            DirectCast(e.Command.Tag, ActionBase).ActionProcedure.DynamicInvoke(ob)
        End If
    End Sub

    Public Sub AddSeparator()
        mnuMenuItem.Commands.AddSeparator()
    End Sub

#Region " Interface Windows Marginal "

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles Splitter2.SplitterMoved
        ' Both panels are repainted so that headers and detail drawing reflect the new splitter
        ' width.
        TopPanel.Refresh()
        DetailPanel.Refresh()
    End Sub

    Private Sub Row_IconTextChanged(ByVal sender As Row, ByVal e As System.EventArgs)
        RecalculateIconPanel(sender)
    End Sub

#End Region

#Region " Interface Drawing Procedure's "

    Private Sub EstablishRowHeight(ByVal NewRowHeight As Integer)
        ' Row height is capped at twice the detail panel height. With a panel 300 pixels high, a
        ' request for 800 becomes 600.
        Dim intMaxHeigthRow As Integer = (Me.DetailPanel.Height * 2)
        If NewRowHeight <= intMaxHeigthRow Then
            Me.RowHeight = NewRowHeight
        Else
            Me.RowHeight = intMaxHeigthRow
        End If
        Dim i As Integer
        ' Every row is recalculated after the shared RowHeight changes, whether or not it is
        ' visible.
        For i = 0 To Rows.Length - 1
            Me.CalculateRowHeight(i)
        Next i
    End Sub

    ' Full Call
    Private Sub InitializeVars()
        Dim r As Row
        ' The date range is only widened to cover every row's items, never narrowed, so earlier
        ' bounds survive.
        For Each r In Rows
            If r.ItemsCollection.MaxDate > mEndDate Then
                mEndDate = r.ItemsCollection.MaxDate
            End If
            If r.ItemsCollection.MinDate < mStartDate Then
                mStartDate = r.ItemsCollection.MinDate
            End If
        Next

        ' The view type is assigned through its property using the current mTypeDate, after the
        ' range is final, so any layout work it triggers sees the widened dates.
        Me.ViewTypeDate = mTypeDate

        Me.CheckEscalaMenu()

        cbDateSelection.Value = Date.Today
    End Sub

#End Region

#Region " Date and Pixels transform "

    Private Function TransformPixelsDay(ByVal intPixel As Integer) As Date
        ' AutoScrollPosition.X is zero or negative, so negating it gives how far the content is
        ' scrolled. For example, with scroll -200, pixel 50 and mRelation 6, the result is 250 × 6
        ' = 1500 minutes after mStartDate.
        Dim intPoint As Integer = -Me.DetailPanel.AutoScrollPosition.X
        Dim minutes As Integer
        minutes = (intPoint + intPixel) * mRelation
        Return mStartDate.AddMinutes(minutes)
    End Function

    Private Function TransformDayPixels(ByVal dt As Date) As Integer
        Dim minutes As Integer
        ' Unlike TransformPixelsDay, no scroll offset is applied, so the result is an absolute
        ' pixel position in the full scrollable width. VB's implicit narrowing conversions round
        ' the minutes and the quotient to whole numbers.
        minutes = dt.Subtract(mStartDate).TotalMinutes
        Return (minutes / mRelation)
    End Function

#End Region

#Region " Lines ClearLines "

    Private Sub ClearLines()
        ' Repaints only when an item was actually set, which avoids needless refreshes.
        If Not mItem Is Nothing Then
            mItem = Nothing
            Me.DetailPanel.Refresh()
        End If
    End Sub

#End Region

#Region " Getting visible row index by y param "

    Private Function GetVisibleRowIndexFromY(ByVal y As Integer) As Integer
        Dim intPoint As Integer = -Me.DetailPanel.AutoScrollPosition.Y
        Dim RowIndex As Integer
        ' The result counts visible rows only, since rows are stacked at a uniform RowHeight. With
        ' RowHeight 20, scroll -45 and y 10, it gives (10 + 45) \ 20 = 2.
        RowIndex = (y + intPoint) \ Me.RowHeight
        Return RowIndex
    End Function

    Private Function GetRowIndexFromY(ByVal y As Integer) As Integer
        Dim Acum As Integer
        Dim i As Integer

        ' Walks every row, hidden ones included, and adds height only for visible rows, so the
        ' result is an index into Rows. For rows visible, hidden, visible with height 20, no
        ' scroll and y 25, it returns 2. If y is past the last row, the loop ends with i =
        ' Rows.Length.
        For i = 0 To Me.Rows.Length - 1

            If Me.Rows(i).Visible Then
                Acum += Me.RowHeight
            End If

            If Acum > (0 - Me.DetailPanel.AutoScrollPosition.Y) + y Then Exit For
        Next

        Return i
    End Function

#End Region

#Region " Get Coordenate Y By Row Index "

    Private Function GetVisibleRowYFromIndex(ByVal RowIndex As Integer) As Integer
        ' Returns the unscrolled content Y of the top of a visible row.
        Return RowIndex * Me.RowHeight
    End Function

#End Region

#Region " New UnitLenght calculation "

    ' New Unitlength calculation. Change aproximation limits. 
    Private Sub ReCalculateCal(ByVal newRelation As Double)
        ' Total minutes
        Dim StartEndDateMinutes As Integer
        Dim UnitLength As Integer
        Dim NewUnitLenght As Integer

        ' The full date span in minutes is the basis for the total pixel width.
        StartEndDateMinutes = mEndDate.Subtract(mStartDate).TotalMinutes

        If mTypeDate = TypeDate.Dia Then
            UnitLength = OneHourRelation
        ElseIf mTypeDate = TypeDate.Mes Then
            UnitLength = OneDayRelation
        Else
            UnitLength = OneMonthRelation
        End If

        ' CalData is the number of calendar units across the whole calendar, taken from the old
        ' width and unit length before either changes.
        Dim CalData As Integer = mCalLength / mUnitLength

        ' When newRelation does not divide the unit's minute constant evenly, the work is handed
        ' to the unit-length overload, which derives mRelation from a whole-pixel unit. If the
        ' constant were 60 and newRelation 7, the unit length would become 60 / 7, rounded to 9.
        If Not UnitLength Mod newRelation = 0 Then
            NewUnitLenght = UnitLength / newRelation
            ' The UnitLenght is rounded superior to 1 to avoid problems when choose the BoxLength
            ReCalculateCal(NewUnitLenght, True)
        Else
            ' Value UnitLenght when the mnuKeyDown or MouseDown event ocurred in the Calendar
            Me.mRelation = newRelation

            ' Keeping CalData fixed lets the new unit width follow from the new total width.
            mCalLength = StartEndDateMinutes / mRelation

            NewUnitLenght = mCalLength / CalData

            ' CheckCalText can change mUnitLength and mTypeDate, so tick spacing and scroll bounds
            ' are computed after it.
            CheckCalText(NewUnitLenght)

            CalculateSmallLine()

            RecalculateScrollPosition()

        End If

        CheckEscalaMenu()
    End Sub

    Private Sub ReCalculateCal(ByVal newPosition As Int32)
        Dim mSelectNewUnitLength As Integer
        ' The minutes between the left-edge date and the mouse-down date, divided by the pixel
        ' distance requested for them, give the new minutes per pixel. For 120 minutes over 40
        ' pixels, that is 3.
        mSelectNewUnitLength = mdtMouseDown.Subtract(mdtPosition0).TotalMinutes
        ' The value is kept in mNewRelation because CheckCalText reuses it when the scale is
        ' already in the coarser mode.
        mNewRelation = mSelectNewUnitLength / newPosition

        ReCalculateCal(mNewRelation)
    End Sub

#End Region

#Region " Cal UnitLenght Recalculation "

    ' Cal recalculation .
    Private Sub ReCalculateCal(ByVal intUnitLenght As Integer, ByVal blnRecalcular As Boolean)
        ' Total minutes
        Dim StartEndDateMinutes As Integer
        Dim Relation As Integer
        Dim CalData As Integer

        StartEndDateMinutes = mEndDate.Subtract(mStartDate).TotalMinutes

        ' A zero unit length is raised to 1, which keeps the divisions by mUnitLength below from
        ' dividing by zero.
        If intUnitLenght = 0 Then
            intUnitLenght = 1
        End If

        ' With blnRecalcular set, CheckCalText runs first because it may switch mTypeDate and set
        ' mUnitLength. The minute constant chosen next then matches the final mode, and mRelation
        ' is derived from mUnitLength rather than from the argument.
        If blnRecalcular Then
            ' Comprobamos si es posible seguir escalando el Control
            CheckCalText(intUnitLenght)

            ' Calulate group of smalls lines
            CalculateSmallLine()

            If mTypeDate = TypeDate.Dia Then
                Relation = OneHourRelation
            ElseIf mTypeDate = TypeDate.Mes Then
                Relation = OneDayRelation
            Else
                Relation = OneMonthRelation
            End If

            ' Calculamos el valor del nuevo Relation en función del tamaño de la unidad
            ' (Cuanto mas pequeño mayor Relation)
            mRelation = Relation / mUnitLength
            mCalLength = StartEndDateMinutes / mRelation

            RecalculateScrollPosition()
        Else
            ' Without recalculation, the unit count is kept and only the pixel width per unit
            ' changes. For example, 1200 / 60 gives 20 units, and a new unit of 80 makes
            ' mCalLength 1600. Over 2400 minutes, mRelation then becomes 1.5.
            CalData = mCalLength / mUnitLength
            mUnitLength = intUnitLenght
            CalculateSmallLine()
            mCalLength = mUnitLength * CalData
            mRelation = StartEndDateMinutes / mCalLength
            RecalculateScrollPosition()
        End If

        CheckEscalaMenu()
    End Sub

#End Region

#Region " Text for Bar "

    ' Compruebamos si el Relation actual es igual o mayor que el Relation
    ' anterior definido para el año, mes y dia.
    ' Si esto sucende le pasamos el nuevo Relation y el siguiente Relation.
    ' Para que se calcule un nuevo Relation con el rango superior.

    Private Sub CheckCalText(ByVal UnitLength As Integer)
        ' Text is measured with a Graphics that the Using block disposes. Recursive calls through
        ' ReCalculateCal create their own.
        Using g As Graphics = Me.DetailPanel.CreateGraphics

        ' Day
        If mTypeDate = TypeDate.Dia Then
            ' Check day box for hour calendar mode
            ' Map text x
            If Me.DetailPanel.Width < UnitLength Then
                ReCalculateCal(Me.DetailPanel.Width, True)
                If mLastTypeDate <> mTypeDate Then
                    ' TypeDateChanged is raised whenever mTypeDate differs from mLastTypeDate.
                    ' This method does not update mLastTypeDate.
                    RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                End If
            Else
                ' Sample strings stand in for the widths of the long and short unit labels in the
                ' control's font. A unit width is accepted once a label fits inside it.
                Dim s As SizeF = g.MeasureString("__:__ ", Me.Font)
                If s.Width < UnitLength Then
                    mUnitLength = UnitLength
                    If mLastTypeDate <> mTypeDate Then
                        RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                    End If
                Else
                    s = g.MeasureString("__ ", Me.Font)

                    If s.Width < UnitLength Then
                        mUnitLength = UnitLength
                        If mLastTypeDate <> mTypeDate Then
                            RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                        End If
                    Else
                        ' Change date mode day to mounth relation
                        mTypeDate = TypeDate.Mes

                        ' Switching to the coarser mode either reuses mNewRelation when that mode
                        ' was already the last one, or starts from mMaxUnitLength. If
                        ' mMaxUnitLength is unset, a value is derived from the font.
                        If mLastTypeDate = mTypeDate Then
                            ReCalculateCal(mNewRelation)
                        Else
                            RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                            If mMaxUnitLength <= 0 Then
                                mMaxUnitLength = g.MeasureString("__ ", Me.Font).Width * 24
                                ReCalculateCal(mMaxUnitLength, True)
                            Else
                                ReCalculateCal(mMaxUnitLength, True)
                            End If
                        End If
                        ' mMaxUnitLength is cleared after each switch, so the next switch derives
                        ' it again unless it is set beforehand.
                        mMaxUnitLength = 0
                    End If
                End If
            End If
        ElseIf mTypeDate = TypeDate.Mes Then
            ' Mounth
            Dim s As SizeF = g.MeasureString("___ __  ", Me.Font)
            If s.Width < UnitLength Then
                mUnitLength = UnitLength
                If mLastTypeDate <> mTypeDate Then
                    RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                End If
            Else
                s = g.MeasureString("__ ", Me.Font)
                If s.Width < UnitLength Then
                    mUnitLength = UnitLength
                    If mLastTypeDate <> mTypeDate Then
                        RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                    End If
                Else
                    ' Change date mode mes to year relation
                    mTypeDate = TypeDate.Año

                    If mLastTypeDate = mTypeDate Then
                        ReCalculateCal(mNewRelation)
                    Else
                        RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                        If mMaxUnitLength <= 0 Then
                            mMaxUnitLength = g.MeasureString("__ ", Me.Font).Width * 30
                            ReCalculateCal(mMaxUnitLength, True)
                        Else
                            ReCalculateCal(mMaxUnitLength, True)
                        End If
                    End If
                    mMaxUnitLength = 0
                End If
            End If
        Else
            ' Year
            Dim s As SizeF = g.MeasureString("__________ ", Me.Font)
            If s.Width < UnitLength Then
                mUnitLength = UnitLength
                If mLastTypeDate <> mTypeDate Then
                    RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                End If
            Else
                s = g.MeasureString("___ ", Me.Font)
                If s.Width < UnitLength Then
                    mUnitLength = UnitLength
                    If mLastTypeDate <> mTypeDate Then
                        RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                    End If
                Else
                    ' Change relation on new Unit Lenght always year Date
                    Me.ReCalculateCal(CInt(g.MeasureString("___ ", Me.Font).Width) + 1, True)
                    If mLastTypeDate <> mTypeDate Then
                        RaiseEvent TypeDateChanged(Me, New System.EventArgs)
                    End If
                End If
            End If
        End If
        End Using
    End Sub

#End Region

#Region " Text Box Aproximation "

    ' Return two positions one superior one inferior

    ' Cogemos a partir de que dia cambia de mes y retornamos
    ' antes y despues del cambio para mapearlo correctamente

    Private Function SelectCalText(ByVal i As Integer, ByVal e As PaintEventArgs) As String()
        ' Element 0 is the label for the unit at pixel column i and element 1 is the label for the
        ' group containing it. Where no label width fits, both stay Nothing.
        Dim strText(1) As String
        Dim dfi As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        ' Day
        If mTypeDate = TypeDate.Dia Then
            ' Check day box for hour calendar mode
            ' Map text x
            If Me.DetailPanel.Width < mUnitLength Then
                ' Same panel-width guard as CheckCalText. The retry then uses the shrunk unit
                ' length.
                ReCalculateCal(Me.DetailPanel.Width, True)
                Return Me.SelectCalText(i, e)
            Else
                Dim s As SizeF = e.Graphics.MeasureString("__:__ ", Me.Font)
                If s.Width < mUnitLength Then
                    strText(0) = Me.TransformPixelsDay(i).ToString("t")
                    strText(1) = Me.TransformPixelsDay(i).ToString("D").ToUpper
                Else
                    s = e.Graphics.MeasureString("__ ", Me.Font)

                    If s.Width < mUnitLength Then
                        ' This first assignment is needed because the next line looks up the
                        ' separator position in strText(0).
                        strText(0) = Me.TransformPixelsDay(i).ToString("t")
                        ' Keeps only the hour part of the short time, the text before the time separator.
                        strText(0) = Me.TransformPixelsDay(i).ToString("t").Substring(0, strText(0).IndexOf(dfi.DateTimeFormat.TimeSeparator))
                        strText(1) = Me.TransformPixelsDay(i).ToString("D").ToUpper
                    End If
                End If
            End If
        ElseIf mTypeDate = TypeDate.Mes Then
            ' Mounth
            Dim s As SizeF = e.Graphics.MeasureString("___ __  ", Me.Font)
            If s.Width < mUnitLength Then
                strText(0) = dfi.DateTimeFormat.GetAbbreviatedDayName(Me.TransformPixelsDay(i).DayOfWeek) & " " & Me.TransformPixelsDay(i).Day
                strText(1) = dfi.DateTimeFormat.GetAbbreviatedMonthName(Me.TransformPixelsDay(i).Month).ToUpper & " " & Me.TransformPixelsDay(i).Year
            Else
                s = e.Graphics.MeasureString("__ ", Me.Font)
                If s.Width < mUnitLength Then
                    strText(0) = (Me.TransformPixelsDay(i).Day)
                    strText(1) = dfi.DateTimeFormat.GetAbbreviatedMonthName(Me.TransformPixelsDay(i).Month).ToUpper & " " & Me.TransformPixelsDay(i).Year
                End If
            End If
        Else
            ' Year
            Dim s As SizeF = e.Graphics.MeasureString("__________ ", Me.Font)
            If s.Width < mUnitLength Then
                If Me.TransformPixelsDay(i).Day = 1 Then
                    strText(0) = dfi.DateTimeFormat.GetMonthName(Me.TransformPixelsDay(i).Month).ToUpper
                    strText(1) = Me.TransformPixelsDay(i).Year
                Else
                    ' Outside day 1, the column is labelled with the nearer month boundary. A day
                    ' below ScrollBarSpeed keeps the current month, and any later day takes the
                    ' next month and its year.
                    If Me.TransformPixelsDay(i).Day < ScrollBarSpeed Then
                        strText(0) = dfi.DateTimeFormat.GetMonthName(Me.TransformPixelsDay(i).Month).ToUpper
                        strText(1) = Me.TransformPixelsDay(i).Year
                    Else
                        strText(0) = dfi.DateTimeFormat.GetMonthName(Me.TransformPixelsDay(i).AddMonths(1).Month).ToUpper
                        strText(1) = Me.TransformPixelsDay(i).AddMonths(1).Year
                    End If
                End If
            Else
                s = e.Graphics.MeasureString("___ ", Me.Font)
                If s.Width < mUnitLength Then
                    If Me.TransformPixelsDay(i).Day = 1 Then
                        strText(0) = dfi.DateTimeFormat.GetAbbreviatedMonthName(Me.TransformPixelsDay(i).Month).ToUpper
                        strText(1) = Me.TransformPixelsDay(i).Year
                    Else
                        If Me.TransformPixelsDay(i).Day < ScrollBarSpeed Then
                            strText(0) = dfi.DateTimeFormat.GetAbbreviatedMonthName(Me.TransformPixelsDay(i).Month).ToUpper
                            strText(1) = Me.TransformPixelsDay(i).Year
                        Else
                            strText(0) = dfi.DateTimeFormat.GetAbbreviatedMonthName(Me.TransformPixelsDay(i).AddMonths(1).Month).ToUpper
                            strText(1) = Me.TransformPixelsDay(i).AddMonths(1).Year
                        End If
                    End If
                End If
            End If
        End If
        ' The unit label is kept only where the absolute pixel is a multiple of mUnitLength. With
        ' scroll -100 and unit 40, column 20 (pixel 120) keeps it and column 25 (pixel 125) is
        ' blanked, while the group label is returned for every column.
        If Not (((0 - Me.DetailPanel.AutoScrollPosition.X) + i) Mod mUnitLength = 0) Then strText(0) = String.Empty

        Return strText
    End Function

#Region " Small Item Lenght "

    Private Function TransformTotalMinutesPixels() As Integer
        Dim StartEndDateMinutes As Integer
        StartEndDateMinutes = mEndDate.Subtract(mStartDate).TotalMinutes
        ' As a side effect, this also refreshes mCalLength. For example, 14 days is 20160 minutes,
        ' which at 30 minutes per pixel is 672 pixels.
        mCalLength = StartEndDateMinutes / mRelation
        Return mCalLength
    End Function

#End Region

#End Region

#Region " Small Lines "

    Private Sub CalculateSmallLine()
        ' Picks the largest subdivision count of 12, 6, 4, 3 or 2 that keeps each tick at least 10
        ' pixels apart. A 100-pixel unit fails 12 (100 \ 12 = 8) and takes 6, with spacing 100 /
        ' 6. Below 20 pixels both entries are zero.
        If mUnitLength \ 12 >= 10 Then
            mSmallLine(1) = mUnitLength / 12
            mSmallLine(0) = 12
        ElseIf mUnitLength \ 6 >= 10 Then
            mSmallLine(1) = mUnitLength / 6
            mSmallLine(0) = 6
        ElseIf mUnitLength \ 4 >= 10 Then
            mSmallLine(1) = mUnitLength / 4
            mSmallLine(0) = 4
        ElseIf mUnitLength \ 3 >= 10 Then
            mSmallLine(1) = mUnitLength / 3
            mSmallLine(0) = 3
        ElseIf mUnitLength \ 2 >= 10 Then
            mSmallLine(1) = mUnitLength / 2
            mSmallLine(0) = 2
        Else
            mSmallLine(1) = 0
            mSmallLine(0) = 0
        End If

    End Sub

#End Region

#Region " Recalculate defined scroll vars "

    ' Recalculate the scroll position
    Private Sub RecalculateScrollPosition()
        ' The scroll extent is the full calendar width by the height of the visible rows only.
        Me.DetailPanel.AutoScrollMinSize = New Size(Me.TransformTotalMinutesPixels, Me.VisibleRowsCount * Me.RowHeight)

        ' The getter returns negative offsets but the setter takes positive ones, hence the
        ' negation. The view is scrolled so mdtPosition0 sits at the left edge, and the vertical
        ' position is kept.
        Me.DetailPanel.AutoScrollPosition = New Point(Me.TransformDayPixels(mdtPosition0), 0 - Me.DetailPanel.AutoScrollPosition.Y)
    End Sub

#End Region

#Region " Rows Header "

    ' Row Height
    Private Function GetRowHeaderRect(ByVal r As Integer) As Rectangle
        Dim y2 As Integer
        Dim w As Integer
        ' Header rows are offset by DetailPanel.Top and the vertical scroll so they line up with
        ' detail rows. With RowHeight 24, RowSeparate 2, r 3, Top 30 and scroll -10, y2 is 92, and
        ' the rectangle starts at 94 with height 20.
        y2 = (Me.RowHeight * r) + Me.DetailPanel.Top + Me.DetailPanel.AutoScrollPosition.Y
        If Me.IconPanel.Visible Then
            w = Me.LeftPanel.Width - Me.IconPanel.Width - 1
        Else
            w = Me.LeftPanel.Width - 1
        End If
        Return New Rectangle(0, y2 + Me.RowSeparate, w, Me.RowHeight - Me.RowSeparate * 2)
    End Function

    Private Function GetResizeVisibleRowIndexFromY(ByVal y As Integer) As Integer
        Dim inty As Integer
        Dim i As Integer
        ' Scans ±3 pixels around y in content coordinates for a row border and returns the row
        ' above it. A border is skipped at 0. With RowHeight 20 and inty 41, it finds 40 and
        ' returns 1. With no border in range, the function ends and returns Integer's default 0.
        inty = -Me.DetailPanel.AutoScrollPosition.Y + y - Me.LeftShadowPanel.Height
        For i = inty - 3 To inty + 3
            If Not i = 0 Then If i Mod Me.RowHeight = 0 Then Return (i \ Me.RowHeight) - 1
        Next
    End Function

#End Region

#Region " Icons Header "

    ' Row Height
    Private Function GetIconHeaderRect(ByVal r As Integer) As Rectangle
        Dim y2 As Integer
        Dim w As Integer
        ' Same layout as the row header but with no DetailPanel.Top offset, because the icon
        ' panel's Y is used directly.
        y2 = (Me.RowHeight * r) + Me.DetailPanel.AutoScrollPosition.Y
        w = Me.IconPanel.Width - 1
        Return New Rectangle(0, y2 + Me.RowSeparate, w, Me.RowHeight - Me.RowSeparate * 2)
    End Function

    Private Function GetResizeVisibleIconIndexFromY(ByVal y As Integer) As Integer
        Dim inty As Integer
        Dim i As Integer
        ' Same border search as GetResizeVisibleRowIndexFromY, without the LeftShadowPanel offset.
        inty = -Me.DetailPanel.AutoScrollPosition.Y + y
        For i = inty - 3 To inty + 3
            If Not i = 0 Then If i Mod Me.RowHeight = 0 Then Return (i \ Me.RowHeight) - 1
        Next
    End Function


#End Region

#Region " Calculates the drawing rectangle "

    Private Function GetDrawingRectangle(ByVal x As Integer, ByVal y As Integer) As Rectangle
        Dim x2 As Integer
        Dim y2 As Integer
        Dim x1 As Integer
        Dim y1 As Integer

        ' Normalises the drag from mPoint to the current point so width and height are never
        ' negative. From (50,80) to (20,100), the result is (20,80) with size 30×20.
        If mPoint.X < x Then
            x1 = mPoint.X
            x2 = x
            If mPoint.Y < y Then
                y1 = mPoint.Y
                y2 = y
            Else
                y1 = y
                y2 = mPoint.Y
            End If
        Else
            x1 = x
            x2 = mPoint.X
            If mPoint.Y < y Then
                y1 = mPoint.Y
                y2 = y
            Else
                y1 = y
                y2 = mPoint.Y
            End If
        End If

        Return New Rectangle(x1, y1, x2 - x1, y2 - y1)
    End Function

#End Region

#Region " Return row count visible property "
    Private Function VisibleRowsCount() As Integer
        Dim intVisibleRows As Integer = 0
        Dim i As Integer
        For i = 0 To Me.Rows.Length - 1
            ' Only rows with Visible set are counted, which matches the visible-row indexing used
            ' by the scroll and row-index methods.
            If Me.Rows(i).Visible Then intVisibleRows += 1
        Next
        Return intVisibleRows
    End Function
#End Region

#Region " ToolTip Item "
    Private Sub PaintItemToolTip(ByVal SelectedItem As Item)
        If Not SelectedItem Is Nothing Then
            ' An item already shown is only repainted. The tooltip text is reset only when the
            ' hovered item changes, and the second refresh draws with the new mItem.
            Me.DetailPanel.Refresh()
            If Not SelectedItem Is mItem Then
                mItem = SelectedItem
                Me.DetailPanel.Refresh()
                Me.ToolTip.Active = True
                Me.ToolTip.SetToolTip(Me.DetailPanel, mItem.ToolTipText)
            End If
        Else
            Me.ToolTip.Active = False
            mItem = Nothing
            Me.DetailPanel.Refresh()
        End If
    End Sub
#End Region

#Region " Calcula el número de fila cuando se hace scroll "
    Private Function RecalculateRowIndex(ByVal OldRowIndex As Integer) As Integer
        Dim RowVisibleHidde As Integer
        Dim i As Integer

        ' Subtracts the hidden rows before the given index, turning an index into Rows into a
        ' visible-row index. For index 4 with rows 1 and 2 hidden, the result is 2.
        For i = 0 To OldRowIndex - 1
            If Not Me.Rows(i).Visible Then RowVisibleHidde += 1
        Next

        Return OldRowIndex - RowVisibleHidde

    End Function
#End Region

#Region " Draw a line proc "
    Private Sub DrawLine(ByVal StartPoint As Point, ByVal EndPoint As Point, ByVal grph As Graphics, ByVal LineColor As Color)
        Dim Pen3 As Pen

        Pen3 = New Drawing.Pen(LineColor)
        ' Every segment is drawn with the same pen at mRelationWidth. Only the caps are switched
        ' between segments, and the pen is disposed at the end.
        Pen3.Width = mRelationWidth

        ' Points sharing an X or a Y get one straight segment with a round start and an arrow end.
        If StartPoint.Y = EndPoint.Y Or StartPoint.X = EndPoint.X Then
            Pen3.StartCap = Drawing2D.LineCap.RoundAnchor
            Pen3.EndCap = Drawing2D.LineCap.ArrowAnchor
            grph.DrawLine(Pen3, StartPoint, EndPoint)
        Else
            ' Draw relation Line from EndPoint to x point Route parallel to the y axis line longitude
            If StartPoint.X > EndPoint.X Then
                Pen3.StartCap = Drawing2D.LineCap.RoundAnchor
                grph.DrawLine(Pen3, StartPoint.X, StartPoint.Y, StartPoint.X + 10, StartPoint.Y)
                Pen3.StartCap = Drawing2D.LineCap.NoAnchor
                Pen3.EndCap = Drawing2D.LineCap.ArrowAnchor
                grph.DrawLine(Pen3, EndPoint.X - 10, EndPoint.Y, EndPoint.X, EndPoint.Y)
                Pen3.EndCap = Drawing2D.LineCap.NoAnchor
                grph.DrawLine(Pen3, StartPoint.X + 10, StartPoint.Y, StartPoint.X + 10, StartPoint.Y + (EndPoint.Y - StartPoint.Y) \ 2)
                grph.DrawLine(Pen3, EndPoint.X - 10, EndPoint.Y, EndPoint.X - 10, EndPoint.Y - (EndPoint.Y - StartPoint.Y) \ 2)
                grph.DrawLine(Pen3, StartPoint.X + 10, StartPoint.Y + (EndPoint.Y - StartPoint.Y) \ 2, EndPoint.X - 10, StartPoint.Y + (EndPoint.Y - StartPoint.Y) \ 2)
            Else
                Pen3.StartCap = Drawing2D.LineCap.RoundAnchor
                ' A forward link bends at the middle X. From (100,20) to (200,60), it runs to
                ' (150,20), down to (150,60), then on to the arrow at (200,60).
                grph.DrawLine(Pen3, StartPoint.X, StartPoint.Y, StartPoint.X + (EndPoint.X - StartPoint.X) \ 2, StartPoint.Y)
                Pen3.StartCap = Drawing2D.LineCap.NoAnchor
                grph.DrawLine(Pen3, StartPoint.X + (EndPoint.X - StartPoint.X) \ 2, StartPoint.Y, StartPoint.X + (EndPoint.X - StartPoint.X) \ 2, EndPoint.Y)
                Pen3.EndCap = Drawing2D.LineCap.ArrowAnchor
                grph.DrawLine(Pen3, StartPoint.X + (EndPoint.X - StartPoint.X) \ 2, EndPoint.Y, EndPoint.X, EndPoint.Y)
            End If
        End If
        Pen3.Dispose()
    End Sub
#End Region

End Class
