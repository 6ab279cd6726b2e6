' Handles the mouse, drag-and-drop and menu events of the control's panels. Dragging a unit
' boundary on the top header rescales time, and dragging on the left or icon panels resizes rows
' or reorders them. A drag rectangle on the detail panel zooms in, and the context menus toggle
' grid lines, time scale and row visibility. Hover handlers set a split cursor when the pointer is
' within three pixels of a grid boundary, and the down and up handlers compare the cursor by
' reference to choose between resizing and other actions, so the cursor is the mode shared across
' move, down and up. Guide lines are drawn with CreateGraphics after a Refresh, so the next
' repaint erases them. Fields such as mMouseDown, mResizingRow and mRowIndex carry state from a
' press to its release.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.WinControls

Partial Public Class CFControl
    Inherits System.Windows.Forms.UserControl

#Region "Form Events"
    ''' <summary>
    ''' With no button held, scans the seven content columns around the pointer (scroll offset plus
    ''' e.X) for a multiple of mUnitLength and shows VSplit on a unit boundary. Column 0 is skipped,
    ''' so the content's left edge never counts. Example: mUnitLength 50, scrolled 100 px, e.X 48
    ''' gives columns 145 to 151, and 150 matches. With the left button held during a VSplit drag, a
    ''' dashed guide line follows e.X across three panels.
    ''' </summary>
    Private Sub TopPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseMove
        ClearLines()
        If e.Button = Windows.Forms.MouseButtons.None Then
            Dim intMin, intMax, intPol, intActual As Integer
            intPol = (0 - DetailPanel.AutoScrollPosition.X) + e.X
            intMin = intPol - 3
            intMax = intPol + 3
            For intActual = intMin To intMax
                If Not intActual = 0 Then
                    If intActual Mod mUnitLength = 0 Then
                        Me.Cursor = Windows.Forms.Cursors.VSplit
                        Exit For
                    Else
                        ' Set on every non-matching column, so the cursor stays Default only when
                        ' no column in the range matches, because a match exits the loop.
                        Me.Cursor = Windows.Forms.Cursors.Default
                    End If
                End If
            Next
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Me.Cursor Is Windows.Forms.Cursors.VSplit Then
                    ' Repainting first erases the guide line from the previous move before the new
                    ' one is drawn.
                    DetailPanel.Refresh()
                    Splitter2.Refresh()
                    Dim objLinePen As New Pen(mResizeLinesColor)
                    Dim objLineGraphics As Graphics
                    objLinePen.DashStyle = Drawing2D.DashStyle.Dash
                    objLineGraphics = TopPanel.CreateGraphics
                    objLineGraphics.DrawLine(objLinePen, e.X, 0, e.X, Me.Height)
                    objLineGraphics.Dispose()
                    objLineGraphics = Splitter2.CreateGraphics
                    objLineGraphics.DrawLine(objLinePen, e.X, 0, e.X, Me.Height)
                    objLineGraphics.Dispose()
                    objLineGraphics = DetailPanel.CreateGraphics
                    objLineGraphics.DrawLine(objLinePen, e.X, 0, e.X, Me.Height)
                    objLineGraphics.Dispose()
                    objLinePen.Dispose()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' A left press on a boundary repeats the three-pixel scan to find the exact boundary pixel,
    ''' and stores it with its date for the release handler. mdtPosition0 takes the date at pixel 0
    ''' for the recalculation that follows. A right press stores the date under the pointer and
    ''' shows it in general short date and time format as the calendar menu caption.
    ''' </summary>
    Private Sub TopPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.Cursor Is Windows.Forms.Cursors.VSplit Then
                Dim i As Integer
                Dim intCursor As Integer
                For i = -3 To 3
                    intCursor = (0 - DetailPanel.AutoScrollPosition.X) + (e.X + i)
                    If intCursor Mod mUnitLength = 0 Then
                        mMouseDown = e.X + i
                        mdtMouseDown = TransformPixelsDay(e.X + i)
                        Exit For
                    End If
                Next
                mdtPosition0 = TransformPixelsDay(0)
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            mdtMouseDown = TransformPixelsDay(e.X)
            mnuFecha.Text = mdtMouseDown.ToString("g")
            mnuMenuCalendar.Show(Me)
            mnuMenuCalendar.Close()
        End If
    End Sub

    ''' <summary>
    ''' Ignores releases one pixel or less from the press. Dragging right makes the time scale one
    ''' step finer (Año to Mes to Dia, staying at Dia) and sets mMaxUnitLength to the unit length
    ''' plus the distance dragged. Example: unit 40, press at 200, release at 260 gives
    ''' mMaxUnitLength 100. Dragging left keeps the scale and reduces mMaxUnitLength by the
    ''' distance, unless it is zero.
    ''' </summary>
    Private Sub TopPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopPanel.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.Cursor Is Windows.Forms.Cursors.VSplit Then
                If Math.Abs(e.X - mMouseDown) > 1 Then
                    Dim intX As Integer
                    ' A release at or left of the panel edge gives e.X of zero or less, so it is
                    ' clamped to 1 before it is compared and passed to ReCalculateCal.
                    If e.X <= 0 Then
                        intX = 1
                    Else
                        intX = e.X
                    End If
                    If intX - mMouseDown > 0 Then
                        If mTypeDate = TypeDate.Año Then
                            mLastTypeDate = mTypeDate
                            mTypeDate = TypeDate.Mes
                            mMaxUnitLength = mUnitLength + (intX - mMouseDown)
                        ElseIf mTypeDate = TypeDate.Mes Then
                            mLastTypeDate = mTypeDate
                            mTypeDate = TypeDate.Dia
                            mMaxUnitLength = mUnitLength + (intX - mMouseDown)
                        Else
                            mLastTypeDate = mTypeDate
                            mMaxUnitLength = mUnitLength + (intX - mMouseDown)
                        End If
                    Else
                        mLastTypeDate = mTypeDate
                        If Not mMaxUnitLength = 0 Then
                            mMaxUnitLength = mMaxUnitLength - (mMouseDown - intX)
                        End If
                    End If

                    ' ReCalculateCal receives the clamped release pixel after the scale fields are
                    ' updated, so those fields must be set first.
                    ReCalculateCal(intX)
                End If
                DetailPanel.Refresh()
                Splitter2.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resetting here stops a split cursor from carrying into another panel, where the Is checks
    ''' would treat a press as a resize.
    ''' </summary>
    Private Sub TopPanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopPanel.MouseLeave
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    Private Sub TopPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopPanel.Click
        TopPanel.Focus()
    End Sub

    ''' <summary>
    ''' Same boundary scan as the header, but vertical and against RowHeight. LeftShadowPanel.Height
    ''' is subtracted because rows start below that panel in LeftPanel coordinates. While the left
    ''' button is held, HSplit draws the resize line at the pointer. Otherwise this is a row drag: a
    ''' Hand cursor and an insertion line at the row's top mark a valid drop, and a No cursor marks
    ''' a drop the release handler will ignore.
    ''' </summary>
    Private Sub LeftPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftPanel.MouseMove
        ClearLines()
        If e.Button = Windows.Forms.MouseButtons.None Then
            Dim intMin, intMax, intPol, intActual As Integer
            intPol = (0 - DetailPanel.AutoScrollPosition.Y) + e.Y - LeftShadowPanel.Height
            intMin = intPol - 3
            intMax = intPol + 3
            For intActual = intMin To intMax
                If Not intActual = 0 Then
                    If intActual Mod RowHeight = 0 Then
                        Me.Cursor = Windows.Forms.Cursors.HSplit
                        Exit For
                    Else
                        Me.Cursor = Windows.Forms.Cursors.Default
                    End If
                End If
            Next
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Me.Cursor Is Windows.Forms.Cursors.HSplit Then
                    PaintRectLine(e.Y)
                Else
                    Dim index As Integer
                    Dim objAnt As Object

                    index = GetVisibleRowIndexFromY(e.Y - LeftShadowPanel.Height)

                    Dim rectHeader As Rectangle
                    Dim rect As Rectangle

                    rectHeader = GetRowHeaderRect(index)
                    ' The header rectangle is moved up by RowSeparate and given one full
                    ' RowHeight, so the separator above a row counts as part of it when testing
                    ' the pointer.
                    rect = New Rectangle(rectHeader.X, rectHeader.Y - RowSeparate, rectHeader.Width, RowHeight)
                    objAnt = GetRowIndexFromY(e.Y - LeftShadowPanel.Height)
                    ' The row under the pointer must also exist in Rows, so dragging below the
                    ' last row shows No. objAnt is an Object, so this comparison is late-bound.
                    If rect.Contains(e.X, e.Y) AndAlso objAnt <= CType(Rows.Length, Integer) - 1 Then
                        Me.Cursor = Windows.Forms.Cursors.Hand
                        PaintRectLine(rectHeader.Y - RowSeparate)
                    Else
                        Me.Cursor = Windows.Forms.Cursors.No
                    End If
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' On a resize release, index is the top visible row and decDiffPercetage is how much of it is
    ''' still visible, as a percent of RowHeight. Example: RowHeight 20 and the next header starting
    ''' 10 px into the area gives 50. decFactor counts the rows from there to the resized row, with
    ''' the partial top row as a fraction, and the dragged distance is divided by it. Example:
    ''' mResizingRow 3, index 1 and 50 give 2.5, so a pointer 100 px down gives height 40.
    ''' </summary>
    Private Sub LeftPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftPanel.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.Cursor Is Windows.Forms.Cursors.HSplit Then
                If mResizingRow >= 0 Then
                    Dim index As Integer
                    Dim rect1, rect2 As Rectangle
                    ' Being an Integer, the percentage is rounded when the Double division is
                    ' assigned.
                    Dim decDiffPercetage As Integer
                    index = GetVisibleRowIndexFromY(0)
                    rect1 = GetRowHeaderRect(index)
                    rect2 = GetRowHeaderRect(index + 1)
                    decDiffPercetage = CType(rect2.Y - RowSeparate - LeftShadowPanel.Height, Double) / CType(RowHeight, Double) * 100
                    If e.Y - LeftShadowPanel.Height > 0 Then
                        Dim decFactor As Double
                        decFactor = mResizingRow - index + decDiffPercetage / 100
                        EstablishRowHeight(CType((e.Y - LeftShadowPanel.Height) / decFactor, Integer))
                    End If
                    mResizingRow = -1
                    ' The getter returns negative offsets but the setter takes positive ones,
                    ' hence 0 minus X. The new Y keeps the same top row with the same hidden
                    ' share, now measured in the new RowHeight.
                    DetailPanel.AutoScrollPosition = New Point(0 - DetailPanel.AutoScrollPosition.X, GetVisibleRowYFromIndex(index) + Math.Floor(RowHeight / 100 * (100 - decDiffPercetage)))

                End If
            Else
                If Not Me.Cursor Is Windows.Forms.Cursors.No Then
                    'el click se ha hecho en sima de una linea
                    If mRowIndex < Rows.Length Then
                        Dim nuevaFila As Object
                        nuevaFila = GetRowIndexFromY(e.Y - LeftShadowPanel.Height)
                        If Me.Cursor Is Windows.Forms.Cursors.No Then
                            If nuevaFila >= CType(Rows.Length, Integer) Then
                                nuevaFila = CType(Rows.Length, Integer) - 1
                            Else
                                nuevaFila = 0
                            End If
                        End If

                        ' Moving a row: the dragged row is saved, and the rows between it and the
                        ' target each shift one slot. Each shifted row gets SetIndex, so its
                        ' stored index matches its slot.
                        Me.Cursor = Windows.Forms.Cursors.AppStarting

                        Dim objRow As Row = Rows(mRowIndex)
                        Dim j As Integer

                        ' Moving up: rows from the target to the source minus one move down one
                        ' slot. Example: 4 to 1 shifts rows 1, 2 and 3 into 2, 3 and 4, and the
                        ' saved row lands at 1.
                        If mRowIndex >= nuevaFila Then
                            For j = mRowIndex - 1 To nuevaFila Step -1
                                Dim object1 As Row = CType(Rows(j), Row)
                                Rows.SetValue(object1, j + 1)
                                object1.SetIndex(j + 1)
                            Next
                        Else
                            ' Moving down: the target drops by one because taking out the source
                            ' moves later rows up. Example: dropping row 1 on row 4's top line
                            ' shifts rows 2 and 3 into 1 and 2, and the saved row lands at 3, just
                            ' before row 4.
                            nuevaFila -= 1
                            For j = mRowIndex To nuevaFila - 1
                                Dim object1 As Row = CType(Rows(j + 1), Row)
                                Rows.SetValue(object1, j)
                                object1.SetIndex(j)
                            Next
                        End If
                        Rows.SetValue(objRow, nuevaFila)
                        objRow.SetIndex(CType(nuevaFila, Integer))
                    End If
                End If
            End If

            DetailPanel.Refresh()
            Splitter1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' PosY is in LeftPanel coordinates. The 2 px line is drawn there and on Splitter1 as given. On
    ''' DetailPanel and IconPanel it is drawn minus the shadow height, because their rows start at
    ''' their own top. Callers from IconPanel add that height first.
    ''' </summary>
    Private Sub PaintRectLine(ByVal PosY As Integer)
        DetailPanel.Refresh()
        Splitter1.Refresh()
        Dim objLinePen As New Pen(Color.Black)
        Dim objLineGraphics As Graphics
        objLinePen.DashStyle = Drawing2D.DashStyle.Solid
        objLinePen.Width = 2
        objLineGraphics = LeftPanel.CreateGraphics
        objLineGraphics.DrawLine(objLinePen, 0, PosY, Me.Width, PosY)
        objLineGraphics.Dispose()
        objLineGraphics = Splitter1.CreateGraphics
        objLineGraphics.DrawLine(objLinePen, 0, PosY, Me.Width, PosY)
        objLineGraphics.Dispose()
        objLineGraphics = DetailPanel.CreateGraphics
        objLineGraphics.DrawLine(objLinePen, 0, PosY - LeftShadowPanel.Height, Me.Width, PosY - LeftShadowPanel.Height)
        objLineGraphics.Dispose()
        objLineGraphics = IconPanel.CreateGraphics
        objLineGraphics.DrawLine(objLinePen, 0, PosY - LeftShadowPanel.Height, Me.Width, PosY - LeftShadowPanel.Height)
        objLineGraphics.Dispose()
        objLinePen.Dispose()
    End Sub

    ''' <summary>
    ''' A press on a row boundary records the row being resized only when no resize is in progress
    ''' (-1), so a second press cannot replace it before release resets it. Any other left press
    ''' records the source row for a reorder. A right press beyond the last row shows no menu.
    ''' Otherwise command 3's caption is set to hide or show information by ViewIcons. MenuRowPopup
    ''' then receives the row and the menu, so handlers can change it before it is shown.
    ''' </summary>
    Private Sub LeftPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LeftPanel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.Cursor Is Windows.Forms.Cursors.HSplit Then
                'Bloqueamos para que no se pueda mover el splitter
                If mResizingRow = -1 Then
                    mResizingRow = GetResizeVisibleRowIndexFromY(e.Y)
                End If
            Else
                mRowIndex = GetRowIndexFromY(e.Y - LeftShadowPanel.Height)
                Dim index As Integer
                index = GetVisibleRowIndexFromY(e.Y - LeftShadowPanel.Height)

                Dim rect As Rectangle
                rect = GetRowHeaderRect(index)
                If rect.Contains(e.X, e.Y) Then
                    Me.Cursor = Windows.Forms.Cursors.Hand
                    PaintRectLine(rect.Y - RowSeparate)
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            mRowIndex = GetRowIndexFromY(e.Y - LeftShadowPanel.Height)
            If mRowIndex > CType(Rows.Length, Integer) - 1 Then
                Exit Sub
            End If
            mnuMenuRow.Commands(0).Enabled = Janus.Windows.UI.InheritableBoolean.True
            If ViewIcons Then
                mnuMenuRow.Commands(3).Text = "Ocultar Información"
            Else
                mnuMenuRow.Commands(3).Text = "Ver Información"
            End If
            RaiseEvent MenuRowPopup(Rows(mRowIndex), mnuMenuRow, New System.EventArgs)
            mnuMenuRow.Show(Me)
            mnuMenuRow.Close()
        End If
    End Sub

    Private Sub LeftPanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeftPanel.MouseLeave
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    Private Sub LeftPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LeftPanel.Click
        LeftPanel.Focus()
    End Sub

    ''' <summary>
    ''' Same hover scan as LeftPanel but with no shadow offset, since IconPanel rows begin at its
    ''' top, as PaintRectLine assumes.
    ''' </summary>
    Private Sub ExtraPanel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IconPanel.MouseMove
        ClearLines()

        If e.Button = Windows.Forms.MouseButtons.None Then
            Dim intMin, intMax, intPol, intActual As Integer
            intPol = (0 - DetailPanel.AutoScrollPosition.Y) + e.Y
            intMin = intPol - 3
            intMax = intPol + 3
            For intActual = intMin To intMax
                If Not intActual = 0 Then
                    If intActual Mod RowHeight = 0 Then
                        Me.Cursor = Windows.Forms.Cursors.HSplit
                        Exit For
                    Else
                        Me.Cursor = Windows.Forms.Cursors.Default
                    End If
                End If
            Next
        Else
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Me.Cursor Is Windows.Forms.Cursors.HSplit Then
                    ' The shadow height is added because PaintRectLine expects LeftPanel
                    ' coordinates and subtracts it again for this panel.
                    PaintRectLine(e.Y + LeftShadowPanel.Height)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same row-height calculation as the LeftPanel release, using icon rectangles and IconPanel
    ''' coordinates, so the shadow height is not subtracted anywhere.
    ''' </summary>
    Private Sub ExtraPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IconPanel.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.Cursor Is Windows.Forms.Cursors.HSplit Then
                If mResizingRow >= 0 Then
                    Dim index As Integer
                    Dim rect1, rect2 As Rectangle
                    Dim decDiffPercetage As Integer
                    index = GetVisibleRowIndexFromY(0)
                    rect1 = GetIconHeaderRect(index)
                    rect2 = GetIconHeaderRect(index + 1)
                    decDiffPercetage = CType(rect2.Y - RowSeparate, Double) / CType(RowHeight, Double) * 100
                    If e.Y > 0 Then
                        Dim decFactor As Double
                        decFactor = mResizingRow - index + decDiffPercetage / 100
                        EstablishRowHeight(CType(e.Y / decFactor, Integer))
                    End If
                    mResizingRow = -1
                    DetailPanel.AutoScrollPosition = New Point(0 - DetailPanel.AutoScrollPosition.X, GetVisibleRowYFromIndex(index) + Math.Floor(RowHeight / 100 * (100 - decDiffPercetage)))
                    DetailPanel.Refresh()
                    Splitter1.Refresh()

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' IconPanel has no drag-to-reorder. A left press only starts a resize. A right press finds the
    ''' row from e.Y directly, with no shadow offset, then prepares the same row menu as LeftPanel.
    ''' </summary>
    Private Sub ExtraPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles IconPanel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Me.Cursor Is Windows.Forms.Cursors.HSplit Then
                'Bloqueamos para que no se pueda mover el splitter
                If mResizingRow = -1 Then
                    mResizingRow = GetResizeVisibleIconIndexFromY(e.Y)
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            mRowIndex = GetRowIndexFromY(e.Y)
            If mRowIndex > CType(Rows.Length, Integer) - 1 Then
                Exit Sub
            End If
            mnuMenuRow.Commands(0).Enabled = Janus.Windows.UI.InheritableBoolean.True
            If ViewIcons Then
                mnuMenuRow.Commands(3).Text = "Ocultar Información"
            Else
                mnuMenuRow.Commands(3).Text = "Ver Información"
            End If
            RaiseEvent MenuRowPopup(Rows(mRowIndex), mnuMenuRow, New System.EventArgs)
            mnuMenuRow.Show(Me)
            mnuMenuRow.Close()
        End If

    End Sub

    Private Sub ExtraPanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IconPanel.MouseLeave
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Focus goes to LeftPanel rather than IconPanel.
    ''' </summary>
    Private Sub ExtraPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IconPanel.Click
        LeftPanel.Focus()
    End Sub

    Private Sub DetailPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailPanel.Click
        DetailPanel.Focus()
    End Sub

    ''' <summary>
    ''' Repainting LeftPanel when DetailPanel moves keeps the row headers drawn in line with the
    ''' detail area.
    ''' </summary>
    Private Sub DetailPanel_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailPanel.LocationChanged
        LeftPanel.Refresh()
    End Sub

#End Region

#Region "Draging Around"

    ''' <summary>
    ''' The event is raised before any handling, so subscribers see every drag-over. Only the first
    ''' data format is read, and only an Item payload is handled. The screen point becomes client
    ''' coordinates, and the header and splitter heights are removed to get DetailPanel Y for
    ''' mSelectedRow. Only an unlocked, non-null item gets the Move effect and the MovingItem event.
    ''' In every case the panel may scroll and a dashed crosshair marks the pointer.
    ''' </summary>
    Private Sub DetailPanel_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DetailPanel.DragOver
        RaiseEvent DetailPanelDragOver(sender, e)

        Dim ptCursor As Point = Me.PointToClient(New Point(e.X, e.Y))
        Dim strDragoverFormat As String = CType(e.Data.GetFormats().GetValue(0), String)

        If TypeOf e.Data.GetData(strDragoverFormat) Is Item Then
            Dim objItem As Item
            objItem = CType(e.Data.GetData(strDragoverFormat), Item)
            mSelectedRow = GetRowIndexFromY(ptCursor.Y - TopPanel.Height - Splitter2.Height)
            If Not (objItem Is Nothing OrElse objItem.Locked) Then
                e.Effect = DragDropEffects.Move
                RaiseEvent MovingItem(objItem, e)
            End If
            MoveScrollBar(ptCursor)
            DetailPanel.Refresh()
            Dim objLinePen As New Pen(mResizeLinesColor)
            Dim objLineGraphics As Graphics
            objLinePen.DashStyle = Drawing2D.DashStyle.Dash
            objLineGraphics = DetailPanel.CreateGraphics
            objLineGraphics.DrawLine(objLinePen, 0, PointToClient(New Point(e.X, e.Y)).Y - TopPanel.Height - Splitter2.Height, Me.Width, PointToClient(New Point(e.X, e.Y)).Y - TopPanel.Height - Splitter2.Height)
            ' The vertical crosshair line is offset by LeftPanel and Splitter1 widths, the
            ' horizontal one by TopPanel and Splitter2 heights, mapping control coordinates onto
            ' DetailPanel.
            objLineGraphics.DrawLine(objLinePen, PointToClient(New Point(e.X, e.Y)).X - LeftPanel.Width - Splitter1.Width, 0, PointToClient(New Point(e.X, e.Y)).X - LeftPanel.Width - Splitter1.Width, Me.Height)
            objLineGraphics.Dispose()
            objLinePen.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Raises the same DetailPanelDragOver event, then finds the row and date under the drop point
    ''' using the same header offsets as drag-over. MoveItem gets them only when the payload is an
    ''' Item.
    ''' </summary>
    Private Sub DetailPanel_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DetailPanel.DragDrop

        RaiseEvent DetailPanelDragOver(sender, e)

        Dim pos As Point = Me.PointToClient(New Point(e.X, e.Y))

        Dim fila As Integer
        fila = GetRowIndexFromY(pos.Y - TopPanel.Height - Splitter2.Height)

        Dim fecha As Date
        fecha = TransformPixelsDay(pos.X - LeftPanel.Width - Splitter1.Width)

        'Posicionar el item

        Dim strDragdropFormat As String = CType(e.Data.GetFormats().GetValue(0), String)

        If TypeOf e.Data.GetData(strDragdropFormat) Is Item Then
            MoveItem(fila, fecha, CType(e.Data.GetData(strDragdropFormat), Item))
        End If
        DetailPanel.Refresh()
    End Sub

    ''' <summary>
    ''' Clears mItem and repaints so the crosshair drawn during drag-over disappears.
    ''' </summary>
    Private Sub DetailPanel_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailPanel.DragLeave
        mItem = Nothing
        DetailPanel.Refresh()
    End Sub
#End Region

#Region "Drawing too"

    ''' <summary>
    ''' The repaint erases any guide lines left on the panel.
    ''' </summary>
    Private Sub DetailPanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailPanel.MouseLeave
        DetailPanel.Refresh()
        Me.Cursor = Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Zooms only in Zoom state when a drag started over the panel and ended inside it. The
    ''' selection must start above the last row and have positive width and height. Current
    ''' relation, row height, scroll, unit length and time scale go into a new ZoomHistory entry
    ''' before anything changes, so the zoom can be undone. Rows scale by the height ratio. The
    ''' minutes spanned by the selection over the panel width give the new minutes per pixel.
    ''' Example: 600 minutes over 1200 px gives 0.5. The time scale then steps one level finer.
    ''' </summary>
    Private Sub DetailPanel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DetailPanel.MouseUp
        If mState = State.Zoom And mblnOverDetailPanel Then
            If (e.X >= 0 And e.X <= DetailPanel.Width) And (e.Y >= 0 And e.Y <= DetailPanel.Height) Then
                'redibujar
                Dim rectRectangle As Rectangle
                rectRectangle = GetDrawingRectangle(e.X, e.Y)
                Dim intIndex, intIndex2, intIndex3, intPercent As Integer
                intIndex = CType(GetVisibleRowIndexFromY(0), Integer)
                intIndex2 = CType(GetVisibleRowIndexFromY(rectRectangle.Y), Integer)
                intIndex3 = CType(GetVisibleRowIndexFromY(rectRectangle.Y + rectRectangle.Height), Integer)
                If intIndex2 < Rows.Length - 1 And Not rectRectangle.Equals(Rectangle.Empty) Then
                    If rectRectangle.Height > 0 And rectRectangle.Width > 0 Then
                        ' ReDim Preserve grows the array by one. Example: Length 3 becomes upper
                        ' bound 3, four slots, and the new entry sits at Length minus 1.
                        If ZoomHistory Is Nothing OrElse ZoomHistory.Length <= 0 Then
                            ReDim Preserve ZoomHistory(0)
                        Else
                            ReDim Preserve ZoomHistory(ZoomHistory.Length)
                        End If

                        mUZRelation = mRelation
                        ZoomHistory(ZoomHistory.Length - 1).UZRelation = mRelation
                        mUZRowHeight = RowHeight
                        ZoomHistory(ZoomHistory.Length - 1).RowHeight = mUZRowHeight
                        mUZDetail = DetailPanel.AutoScrollPosition
                        ZoomHistory(ZoomHistory.Length - 1).UZDetail = mUZDetail
                        mUZUnitLength = mUnitLength
                        ZoomHistory(ZoomHistory.Length - 1).UZUnitLength = mUZUnitLength

                        Dim rectR1, rectR2 As Rectangle
                        Dim decReal, decCatchy, decLast As Double
                        rectR1 = GetRowHeaderRect(intIndex2)
                        rectR2 = GetRowHeaderRect(intIndex2 + 1)
                        ' The percentage of the selection's first row lying below the selection's
                        ' top edge, used to keep that row at the same place after scaling.
                        intPercent = CType(rectR2.Y - RowSeparate - LeftShadowPanel.Height - rectRectangle.Y, Double) / CType(RowHeight, Double) * 100
                        decCatchy = CType(rectRectangle.Height / 100 * intPercent, Double)
                        decReal = CType(DetailPanel.Height / 100 * intPercent, Double)
                        ' The percent cancels out, so decLast is panel height over selection
                        ' height. A 100 px tall selection in a 400 px panel makes rows four times
                        ' taller. It is taken from the two heights directly, so it stays defined
                        ' when intPercent is 0.
                        decLast = CType(DetailPanel.Height, Double) / CType(rectRectangle.Height, Double)
                        EstablishRowHeight(RowHeight * decLast)
                        ' The selection's left date must be taken before ReCalculateCal changes
                        ' the pixel scale, because it then becomes the new left scroll edge.
                        mdtPosition0 = TransformPixelsDay(rectRectangle.X)
                        Dim dttPosition1 As DateTime
                        Dim tspDiference As System.TimeSpan
                        Dim intCalcuntilPane As Integer

                        dttPosition1 = TransformPixelsDay(rectRectangle.X + rectRectangle.Width)
                        tspDiference = dttPosition1.Subtract(mdtPosition0)
                        intCalcuntilPane = CType(tspDiference.TotalMinutes, Integer)
                        mNewRelation = CType(intCalcuntilPane, Double) / CType(DetailPanel.Width, Double)
                        If mTypeDate = TypeDate.Año Then
                            mLastTypeDate = mTypeDate
                            mTypeDate = TypeDate.Mes
                        ElseIf mTypeDate = TypeDate.Mes Then
                            mLastTypeDate = mTypeDate
                            mTypeDate = TypeDate.Dia
                        Else
                            mLastTypeDate = mTypeDate
                        End If
                        ZoomHistory(ZoomHistory.Length - 1).DateType = mLastTypeDate
                        ReCalculateCal(mNewRelation)
                        ' Scrolls so the selection's left date sits at the panel's left edge and
                        ' its first row keeps the same hidden share of the new RowHeight.
                        DetailPanel.AutoScrollPosition = New Point(TransformDayPixels(mdtPosition0), GetVisibleRowYFromIndex(intIndex2) + Math.Floor(RowHeight / 100 * (100 - intPercent)))
                        EnabledUndoZoom = True

                    End If
                End If
            End If
        End If
        ' Reset after every release, zoom or not, so a later release needs a fresh drag to zoom.
        mblnOverDetailPanel = False
        Me.Cursor = Windows.Forms.Cursors.Arrow
        mPoint = Drawing.Point.Empty
    End Sub

#End Region

#Region "Panels"
    Private Sub dtpSelectedDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDateSelection.ValueChanged
        ' Passes the picker's value to SelectedDate as a short date string, with the time dropped.
        SelectedDate = cbDateSelection.Value.ToShortDateString()
    End Sub

#End Region

#Region "Menu Row"
    ''' <summary>
    ''' After hiding the row, the scrollable size is recomputed from total minutes and visible rows
    ''' times RowHeight, so the scrollbars match what remains.
    ''' </summary>
    Private Sub mnuRowVisibility_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRowVisibility.Click
        Rows(mRowIndex).Visible = False
        DetailPanel.AutoScrollMinSize = New Size(TransformTotalMinutesPixels(), CType(VisibleRowsCount(), Integer) * RowHeight)
        DetailPanel.Refresh()
    End Sub

    Private Sub mnuRows_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuRows.Click
        ' The dialog gets the Rows array and is shown modally. It is disposed once closed.
        Dim frmRows As New frmRowsSelection
        frmRows.Rows = Rows
        frmRows.ShowDialog(Me)
        frmRows.Dispose()
    End Sub

#End Region

#Region "MenuCalendar"

    ''' <summary>
    ''' Flips the Ambas check and passes that one state for both grid directions.
    ''' </summary>
    Private Sub mnuAmbas_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuAmbas.Click
        If mnuAmbas.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            mnuAmbas.Checked = Janus.Windows.UI.InheritableBoolean.False
        Else
            mnuAmbas.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
        GridLines(mnuAmbas.Checked, mnuAmbas.Checked)

    End Sub

    ''' <summary>
    ''' Flips only the horizontal check, then passes both current states so the vertical setting is
    ''' kept.
    ''' </summary>
    Private Sub mnuHorizontal_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHorizontal.Click
        If mnuHorizontal.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            mnuHorizontal.Checked = Janus.Windows.UI.InheritableBoolean.False
        Else
            mnuHorizontal.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
        GridLines(mnuHorizontal.Checked, mnuVertical.Checked)

    End Sub

    ''' <summary>
    ''' Flips only the vertical check, keeping the horizontal setting the same way.
    ''' </summary>
    Private Sub mnuVertical_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuVertical.Click
        If mnuVertical.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            mnuVertical.Checked = Janus.Windows.UI.InheritableBoolean.False
        Else
            mnuVertical.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
        GridLines(mnuHorizontal.Checked, mnuVertical.Checked)

    End Sub

    ''' <summary>
    ''' mnuDiario selects TypeDate.Mes. The three scale items act as a radio group, with exactly one
    ''' left checked.
    ''' </summary>
    Private Sub mnuDiario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuDiario.Click
        ViewTypeDate = TypeDate.Mes
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuHorario_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuHorario.Click
        ' mnuHorario selects TypeDate.Dia and leaves only itself checked.
        ViewTypeDate = TypeDate.Dia
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Private Sub mnuMensual_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuMensual.Click
        ' mnuMensual selects TypeDate.Año and leaves only itself checked.
        ViewTypeDate = TypeDate.Año
        Me.mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
        Me.mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.True
    End Sub
    Private Sub mnuVerSecuencia_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuVerSecuencia.Click
        ' mVerSecuencia is kept in step with the check mark on every click.
        If mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.True Then
            mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.False
            mVerSecuencia = False
        Else
            mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.True
            mVerSecuencia = True
        End If
    End Sub

#End Region


End Class
