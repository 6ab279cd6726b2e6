' Paints, hit-tests and lays out the items and lapses of a row-based time chart, and manages its
' rows, zoom-undo history, grid lines and scale menu. Dates become X pixels through
' TransformDayPixels and rows become Y pixels through GetRowHeaderRect. The GetRectangle overloads
' turn these into the rectangles that both DrawRectangle paints and GetItem hit-tests against.
' State shared across the members includes the Rows array, the common RowHeight and RowSeparate,
' and each row's ItemsCollection.ItemHeight. Adding, moving or restacking items is followed by
' CalculateRowHeight, so item heights match the row's level count before painting. Option Compare
' Text makes the string = comparisons here case-insensitive, including row key lookups.
Option Compare Text

Imports Janus.Windows.CalendarCombo
Imports System.Drawing.Drawing2D

Partial Public Class CFControl
    Inherits System.Windows.Forms.UserControl

#Region " Properties Declaration "

    Private Enum State
        Scroll
        Zoom
        Move
    End Enum

    Public Enum TypeDate
        Dia
        Mes
        Año
    End Enum

    ''' <summary>
    ''' One undo step for UndoZoom, which restores each of these five fields in turn.
    ''' </summary>
    Public Structure MZoomHistory
        Dim RowHeight As Integer
        Dim DateType As TypeDate
        Dim UZRelation As Double
        Dim UZUnitLength As Integer
        Dim UZDetail As System.Drawing.Point
    End Structure

    ''' <summary>
    ''' Paints one item in its vertical slot ItemIndex of the row, then its optional shadow, then
    ''' its text. With no item style and no default style it fills with the item colour. With only a
    ''' default style, that style's border applies. An item style chooses a solid fill for
    ''' HatchStyle.Horizontal and a hatched fill otherwise.
    ''' </summary>
    Private Sub DrawRectangle(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal rowIndex As Integer, ByVal objItem As Item, ByVal ItemIndex As Integer, ByVal WriteBrush As System.Drawing.SolidBrush)

        Dim myBrush As System.Drawing.SolidBrush
        Dim myPen As System.Drawing.Pen
        Dim rectPaint, rectBorder As System.Drawing.Rectangle
        Dim Border As ItemStyle.StBorder
        Dim insetBorder As Integer
        Dim sizeString As System.Drawing.SizeF

        rectPaint = GetRectangle(rowIndex, objItem, ItemIndex)
        ' The fills here are one pixel wider and taller than rectPaint, so they meet the next item
        ' or row with no gap.
        If objItem.ItemStyle Is Nothing And DefaultItemStyle Is Nothing Then
            myBrush = New System.Drawing.SolidBrush(objItem.Color)
            e.Graphics.FillRectangle(myBrush, rectPaint.X, rectPaint.Y, rectPaint.Width + 1, rectPaint.Height + 1)
        ElseIf objItem.ItemStyle Is Nothing And Not DefaultItemStyle Is Nothing Then
            'Borde por defecto.
            myBrush = New System.Drawing.SolidBrush(objItem.Color)
            If DefaultItemStyle.BorderWidth = 0 Then
                e.Graphics.FillRectangle(myBrush, rectPaint.X, rectPaint.Y, rectPaint.Width + 1, rectPaint.Height + 1)
            Else
                myPen = New System.Drawing.Pen(DefaultItemStyle.BorderColor, DefaultItemStyle.BorderWidth)
                ' A GDI+ pen is centred on the outline, so insetting by half the width keeps the
                ' stroke inside rectPaint. For width 3, inset 1, and the odd branch draws
                ' rectBorder as is.
                insetBorder = DefaultItemStyle.BorderWidth \ 2
                rectBorder = New Rectangle(rectPaint.X + insetBorder, rectPaint.Y + insetBorder, rectPaint.Width - (2 * insetBorder), rectPaint.Height - (2 * insetBorder))

                ' For an even width such as 4, inset 2, the outline is drawn one pixel larger to
                ' cover the half-pixel the centred pen would leave.
                If DefaultItemStyle.BorderWidth Mod 2 = 0 Then
                    e.Graphics.DrawRectangle(myPen, CInt(rectBorder.X), CInt(rectBorder.Y), CInt(rectBorder.Width + 1), CInt(rectBorder.Height + 1))
                Else
                    e.Graphics.DrawRectangle(myPen, rectBorder)
                End If

                ' The fill begins just inside the stroke. For width 3 it starts at rectPaint.X + 3
                ' and is rectPaint.Width - 5 wide. For width 4 it starts at rectPaint.X + 4 and is
                ' rectPaint.Width - 7 wide.
                e.Graphics.FillRectangle(myBrush, rectBorder.X + (DefaultItemStyle.BorderWidth - insetBorder), rectBorder.Y + (DefaultItemStyle.BorderWidth - insetBorder), rectBorder.Width - (2 * (DefaultItemStyle.BorderWidth - insetBorder)) + 1, rectBorder.Height - (2 * (DefaultItemStyle.BorderWidth - insetBorder)) + 1)
            End If
        ElseIf Not objItem.ItemStyle Is Nothing Then
            If objItem.ItemStyle.HatchStyle = Drawing2D.HatchStyle.Horizontal Then
                'Linea completa 
                myBrush = New System.Drawing.SolidBrush(objItem.Color)
                If objItem.ItemStyle.Border.Width = 0 Then
                    e.Graphics.FillRectangle(myBrush, rectPaint)
                Else
                    myPen = New System.Drawing.Pen(objItem.ItemStyle.Border.Color, objItem.ItemStyle.Border.Width)
                    insetBorder = objItem.ItemStyle.Border.Width \ 2
                    rectBorder = New Rectangle(rectPaint.X + insetBorder, rectPaint.Y + insetBorder, rectPaint.Width - (2 * insetBorder), rectPaint.Height - (2 * insetBorder))

                    If objItem.ItemStyle.Border.Width Mod 2 = 0 Then
                        e.Graphics.DrawRectangle(myPen, CInt(rectBorder.X), CInt(rectBorder.Y), CInt(rectBorder.Width + 1), CInt(rectBorder.Height + 1))
                    Else
                        e.Graphics.DrawRectangle(myPen, rectBorder)
                    End If

                    e.Graphics.FillRectangle(myBrush, rectBorder.X + (objItem.ItemStyle.Border.Width - insetBorder), rectBorder.Y + (objItem.ItemStyle.Border.Width - insetBorder), rectBorder.Width - (2 * (objItem.ItemStyle.Border.Width - insetBorder)) + 1, rectBorder.Height - (2 * (objItem.ItemStyle.Border.Width - insetBorder)) + 1)
                End If
            Else
                Dim MyHatchBrush As Drawing2D.HatchBrush
                'Path completo
                MyHatchBrush = New Drawing2D.HatchBrush(objItem.ItemStyle.HatchStyle, objItem.ItemStyle.SecondaryColor, objItem.Color)
                If objItem.ItemStyle.Border.Width = 0 Then
                    e.Graphics.FillRectangle(MyHatchBrush, rectPaint)
                Else
                    myPen = New System.Drawing.Pen(objItem.ItemStyle.Border.Color, objItem.ItemStyle.Border.Width)
                    insetBorder = objItem.ItemStyle.Border.Width \ 2
                    rectBorder = New Rectangle(rectPaint.X + insetBorder, rectPaint.Y + insetBorder, rectPaint.Width - (2 * insetBorder), rectPaint.Height - (2 * insetBorder))

                    If objItem.ItemStyle.Border.Width Mod 2 = 0 Then
                        e.Graphics.DrawRectangle(myPen, CInt(rectBorder.X), CInt(rectBorder.Y), CInt(rectBorder.Width + 1), CInt(rectBorder.Height + 1))
                    Else
                        e.Graphics.DrawRectangle(myPen, rectBorder)
                    End If

                    e.Graphics.FillRectangle(MyHatchBrush, rectBorder.X + (objItem.ItemStyle.Border.Width - insetBorder), rectBorder.Y + (objItem.ItemStyle.Border.Width - insetBorder), rectBorder.Width - (2 * (objItem.ItemStyle.Border.Width - insetBorder)) + 1, rectBorder.Height - (2 * (objItem.ItemStyle.Border.Width - insetBorder)) + 1)
                End If
                MyHatchBrush.Dispose()
            End If
        End If
        ' myBrush stays Nothing on the hatched path and myPen stays Nothing when there is no
        ' border, so both are checked before disposal.
        If Not myBrush Is Nothing Then myBrush.Dispose()
        If Not myPen Is Nothing Then myPen.Dispose()

        ' DateTime.MinValue marks an item with no shadow.
        If Not objItem.ShadowEndDate.Equals(DateTime.MinValue) Then
            Dim objShadowRect As Rectangle
            Dim ShadowBrush As HatchBrush

            ' The shadow spans from the item's StartDate to ShadowEndDate in the same slot and is
            ' painted after the item, so it covers any overlap with it.
            objShadowRect = GetRectangle(rowIndex, objItem, objItem.ShadowEndDate, ItemIndex)
            ShadowBrush = New HatchBrush(HatchStyle.SmallCheckerBoard, Color.Gray, objItem.Color)
            e.Graphics.FillRectangle(ShadowBrush, objShadowRect)
            ShadowBrush.Dispose()
        End If

        'Dibuja el texto
        sizeString = e.Graphics.MeasureString(objItem.Text, Font)
        ' Text is drawn only when it fits in both width and height. It is measured with the
        ' control Font and is never clipped or truncated.
        If sizeString.Width < rectPaint.Width And sizeString.Height < rectPaint.Height Then
            e.Graphics.DrawString(objItem.Text, Font, WriteBrush, rectPaint.X, rectPaint.Y)
        End If

    End Sub


    ''' <summary>
    ''' Returns the item under a point of the detail panel. The data row comes from
    ''' GetRowIndexFromY, but the rectangle uses GetVisibleRowIndexFromY, so hidden rows are counted
    ''' differently for data and geometry. The item's position in the SelectItems result is used as
    ''' its slot index. The first item whose slot spans y wins. If none does, the function ends
    ''' without a Return and yields Nothing.
    ''' </summary>
    Private Function GetItem(ByVal x As Integer, ByVal y As Integer) As Item
        Dim intIndexRow As Integer
        Dim objItems() As Item
        Dim objDate As Date
        Dim i As Integer
        Dim rectItem As Rectangle

        intIndexRow = GetRowIndexFromY(y)

        objDate = TransformPixelsDay(x)
        If intIndexRow < Rows.Length And intIndexRow >= 0 Then
            objItems = Rows(intIndexRow).ItemsCollection.SelectItems(objDate)
            For i = 0 To objItems.Length - 1
                If Not objItems(i) Is Nothing Then
                    rectItem = GetRectangle(GetVisibleRowIndexFromY(y), objItems(i), i)
                    If y >= rectItem.Y And y <= rectItem.Y + rectItem.Height Then
                        Return objItems(i)
                    End If
                End If
            Next i
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the lapse of the row under y that SelectLapse finds for the date at x. A row index
    ''' out of range, or no lapse found, yields Nothing.
    ''' </summary>
    Private Function GetLapse(ByVal x As Integer, ByVal y As Integer) As Lapse
        Dim intIndexRow As Integer
        Dim objLapse As Lapse
        Dim objDate As Date

        intIndexRow = GetRowIndexFromY(y)

        objDate = TransformPixelsDay(x)
        If intIndexRow < Rows.Length And intIndexRow >= 0 Then
            objLapse = Rows(intIndexRow).Lapses.SelectLapse(objDate)
            If Not objLapse Is Nothing Then
                Return objLapse
            Else
            End If
        Else
            Return Nothing
        End If
    End Function


#End Region

#Region "Rectangle"

    ''' <summary>
    ''' X comes from the two dates shifted by AutoScrollPosition.X, which is zero or negative once
    ''' scrolled. For example, start 100 px, end 160 px and scroll -40 give X 60 and width 60. Y
    ''' converts the header rectangle into detail-panel coordinates by removing the top panel,
    ''' splitter and separator heights. Height is RowHeight - 1.
    ''' </summary>
    Private Function GetRectangle(ByVal r As Integer, ByVal objLapse As Lapse) As Drawing.Rectangle
        Dim rectRow As System.Drawing.Rectangle
        Dim iniX, newX, iniY, newY As Integer
        rectRow = GetRowHeaderRect(r)

        iniX = TransformDayPixels(objLapse.StartDate) + DetailPanel.AutoScrollPosition.X
        newX = TransformDayPixels(objLapse.EndDate) + DetailPanel.AutoScrollPosition.X - iniX
        iniY = rectRow.Y - RowSeparate - Splitter2.Height - TopPanel.Height + 1
        newY = RowHeight - 1

        Return New Rectangle(iniX, iniY, newX, newY)
    End Function

    Private Function GetRectangle(ByVal r As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As Drawing.Rectangle
        ' Wraps the dates in a temporary Lapse so one routine computes all horizontal geometry.
        Return GetRectangle(r, New Lapse(StartDate, EndDate))
    End Function

    Private Function GetRectangle(ByVal r As Integer, ByVal objItem As Item, ByVal intIndex As Integer) As System.Drawing.Rectangle
        Dim rect As System.Drawing.Rectangle
        rect = GetRectangle(r, objItem)
        ' Each slot is ItemHeight plus a one-pixel gap. With RowSeparate 2, ItemHeight 10 and
        ' index 2, the item starts 2 + 22 = 24 px below the row top.
        rect.Y = rect.Y + RowSeparate + ((objItem.Items.ItemsCollection.ItemHeight + 1) * intIndex)
        rect.Height = objItem.Items.ItemsCollection.ItemHeight
        Return rect
    End Function

    ''' <summary>
    ''' Same slot geometry as the item overload, but the span ends at EndDate instead of the item's
    ''' own end. DrawRectangle uses it to size the shadow.
    ''' </summary>
    Private Function GetRectangle(ByVal r As Integer, ByVal objItem As Item, ByVal EndDate As Date, ByVal intIndex As Integer) As System.Drawing.Rectangle
        Dim rect As System.Drawing.Rectangle
        rect = GetRectangle(r, objItem.StartDate, EndDate)
        rect.Y = rect.Y + RowSeparate + ((objItem.Items.ItemsCollection.ItemHeight + 1) * intIndex)
        rect.Height = objItem.Items.ItemsCollection.ItemHeight
        Return rect
    End Function

#End Region


    ''' <summary>
    ''' Auto-scrolls during drag and drop when the mouse is within 10 px of an edge of DetailPanel.
    ''' X is measured from the control's left edge, so LeftPanel and Splitter1 come first, and Y
    ''' from its top, past TopPanel and Splitter2. The horizontal and vertical tests are
    ''' independent, so a corner scrolls both ways in one call.
    ''' </summary>
    Private Sub MoveScrollBar(ByVal MousePosition As System.Drawing.Point)
        'Función que controla el Scroll mediante Drag&Drop

        'Derecha
        If LeftPanel.Width + Splitter1.Width + DetailPanel.Width - MousePosition.X <= 10 Then
            ' AutoScrollPosition reads back as negative offsets but is set with positive ones,
            ' hence the 0 - negation before adding ScrollBarSpeed.
            DetailPanel.AutoScrollPosition = New Drawing.Point(0 - DetailPanel.AutoScrollPosition.X + ScrollBarSpeed, 0 - DetailPanel.AutoScrollPosition.Y)
        End If
        'Izquierda
        If LeftPanel.Width + Splitter1.Width + DetailPanel.Width - MousePosition.X >= DetailPanel.Width - 10 Then
            DetailPanel.AutoScrollPosition = New Drawing.Point(0 - DetailPanel.AutoScrollPosition.X - ScrollBarSpeed, 0 - DetailPanel.AutoScrollPosition.Y)
        End If
        'Abajo
        If TopPanel.Height + Splitter2.Height + DetailPanel.Height - MousePosition.Y <= 10 Then
            DetailPanel.AutoScrollPosition = New Drawing.Point(0 - DetailPanel.AutoScrollPosition.X, 0 - DetailPanel.AutoScrollPosition.Y + ScrollBarSpeed)
        End If
        'Arriba
        If TopPanel.Height + Splitter2.Height + DetailPanel.Height - MousePosition.Y >= DetailPanel.Height - 10 Then
            DetailPanel.AutoScrollPosition = New Drawing.Point(0 - DetailPanel.AutoScrollPosition.X, 0 - DetailPanel.AutoScrollPosition.Y - ScrollBarSpeed)
        End If
    End Sub

    ''' <summary>
    ''' Splits the usable row height, RowHeight minus the separators, among the row's levels,
    ''' keeping one pixel per level for the gap that GetRectangle adds. With RowHeight 40,
    ''' RowSeparate 4 and 3 levels, (40 - 8) \ 3 = 10, so ItemHeight is 9. Rows with no levels are
    ''' left unchanged.
    ''' </summary>
    Private Sub CalculateRowHeight(ByVal RowIndex As Integer)

        If Rows(RowIndex).Levels > 0 Then
            If (RowHeight - (2 * RowSeparate)) \ Rows(RowIndex).Levels >= 2 Then
                Rows(RowIndex).ItemsCollection.ItemHeight = (RowHeight - (2 * RowSeparate)) \ Rows(RowIndex).Levels - 1
            Else
                ' When a level would get less than 2 px, the shared RowHeight grows to fit 2 px
                ' per level. Every row is then recalculated because all of them use that height.
                Rows(RowIndex).ItemsCollection.ItemHeight = 2
                RowHeight = Rows(RowIndex).ItemsCollection.ItemHeight * Rows(RowIndex).Levels + (2 * RowSeparate)
                For i As Integer = 0 To Rows.Length - 1
                    CalculateRowHeight(i)
                Next i
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only InheritableBoolean.True turns a line type on; False and Default both turn it off. The
    ''' panel is refreshed so the new flags are painted at once.
    ''' </summary>
    Private Sub GridLines(ByVal blnHorizontalLines As Janus.Windows.UI.InheritableBoolean, ByVal blnVerticalLines As Janus.Windows.UI.InheritableBoolean)
        If blnHorizontalLines = Janus.Windows.UI.InheritableBoolean.True Then
            mHorizontalLines = True
        Else
            mHorizontalLines = False
        End If

        If blnVerticalLines = Janus.Windows.UI.InheritableBoolean.True Then
            mVerticalLines = True
        Else
            mVerticalLines = False
        End If

        Me.mnuHorizontal.Checked = blnHorizontalLines
        Me.mnuVertical.Checked = blnVerticalLines
        ' The combined menu item is checked from the And of the two values.
        Me.mnuAmbas.Checked = blnHorizontalLines And blnVerticalLines
        DetailPanel.Refresh()
    End Sub

    ''' <summary>
    ''' Keeps exactly one scale menu item checked: Dia checks mnuHorario, Mes checks mnuDiario, and
    ''' any other value checks mnuMensual.
    ''' </summary>
    Private Sub CheckEscalaMenu()
        If mTypeDate = TypeDate.Dia Then
            mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
            mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.True
            mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
        ElseIf mTypeDate = TypeDate.Mes Then
            mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.True
            mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
            mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.False
        Else
            mnuDiario.Checked = Janus.Windows.UI.InheritableBoolean.False
            mnuHorario.Checked = Janus.Windows.UI.InheritableBoolean.False
            mnuMensual.Checked = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Only ever widens IconPanel, never narrows it. The icon text is measured with two spaces of
    ''' padding on each side, plus a 10 px margin. For example, 80 px of text on a 60 px panel gives
    ''' 90 px. An icon wider than the result then sets the width to the icon's width with no margin.
    ''' </summary>
    Private Sub RecalculateIconPanel(ByVal oRow As Row)
        Dim grf As System.Drawing.Graphics
        Dim sizeString As System.Drawing.SizeF

        grf = IconPanel.CreateGraphics
        sizeString = grf.MeasureString("  " & oRow.IconText & "  ", Me.Font)
        grf.Dispose()
        If sizeString.Width > IconPanel.Width Then
            IconPanel.Width = sizeString.Width + 10
        End If

        If Not oRow.Icon Is Nothing Then
            If oRow.Icon.Width > IconPanel.Width Then
                IconPanel.Width = oRow.Icon.Width
            End If
        End If

    End Sub

    ''' <summary>
    ''' Linear search that returns the first row whose key matches, ignoring case under Option
    ''' Compare Text, or -1 when none matches. The key-based AddLapse and AddItem overloads index
    ''' Rows directly with this result, so their key is expected to exist.
    ''' </summary>
    Public Function GetRowIndex(ByVal RowKey As String) As Integer
        Dim i As Integer
        For i = 0 To Me.Rows.Length - 1
            If Me.Rows(i).Key = RowKey Then
                Return i
            End If
        Next i
        Return -1
    End Function

    Public Sub RepaintDetail()
        ' Refresh repaints the panel synchronously rather than only invalidating it.
        DetailPanel.Refresh()
    End Sub

    Public Sub RepaintIcons()
    End Sub

    ''' <summary>
    ''' Pops the newest MZoomHistory entry. ZoomHistory must hold at least one entry. Row height is
    ''' restored first, then the scale values. ReCalculateCal runs before the scroll position is
    ''' set, so the restored offset applies to the recalculated layout. The last pop sets
    ''' ZoomHistory to Nothing and disables EnabledUndoZoom.
    ''' </summary>
    Public Sub UndoZoom()
        mUZRowHeight = ZoomHistory(ZoomHistory.Length - 1).RowHeight
        EstablishRowHeight(mUZRowHeight)
        mLastTypeDate = ZoomHistory(ZoomHistory.Length - 1).DateType
        mNewRelation = ZoomHistory(ZoomHistory.Length - 1).UZRelation
        mMaxUnitLength = ZoomHistory(ZoomHistory.Length - 1).UZUnitLength
        mUZDetail = ZoomHistory(ZoomHistory.Length - 1).UZDetail
        If ZoomHistory.Length - 2 < 0 Then
            ZoomHistory = Nothing
        Else
            ReDim Preserve ZoomHistory(ZoomHistory.Length - 2)
        End If
        ReCalculateCal(mNewRelation)
        ' The stored offset is negated, as the AutoScrollPosition setter takes positive values.
        Me.DetailPanel.AutoScrollPosition = New Point(0 - mUZDetail.X, 0 - mUZDetail.Y)
        If ZoomHistory Is Nothing OrElse ZoomHistory.Length = 0 Then
            EnabledUndoZoom = False
        End If
    End Sub

    Public Sub CheckRowItems(ByVal RowIndex As Integer)
        ' Restacks the row's items from level 0, then resizes, because restacking can change the
        ' number of levels.
        Rows(RowIndex).ItemsCollection.RePlaceItems(0)
        CalculateRowHeight(RowIndex)
    End Sub

    ''' <summary>
    ''' Appends the row, which requires Rows to be an array and not Nothing, and gives the row its
    ''' array index. A Nothing row is ignored. The IconTextChanged handler is attached once per
    ''' call, so adding the same row twice subscribes twice.
    ''' </summary>
    Public Sub AddRow(ByVal Row As Row)
        If Row Is Nothing Then Exit Sub

        ReDim Preserve Me.Rows(Me.Rows.Length)
        Me.Rows(Me.Rows.Length - 1) = Row
        Row.SetIndex(Me.Rows.Length - 1)
        AddHandler Row.IconTextChanged, AddressOf Row_IconTextChanged

    End Sub


    ''' <summary>
    ''' Draws the sequence links of an item only while mVerSecuencia is on. It first walks back
    ''' through PreviousItem, then forward through NextItem. Each walk stops at the first missing
    ''' neighbour or at a neighbour whose row is hidden. Lines are drawn straight onto a new
    ''' DetailPanel graphics, not inside a paint handler.
    ''' </summary>
    Public Sub DrawLines(ByVal oItem As Item)
        Dim oTmp As Item
        Dim points() As Point

        If Not oItem Is Nothing And mVerSecuencia = True Then
            ReDim points(1)

            oTmp = oItem

            While Not oTmp Is Nothing
                If Not oTmp.PreviousItem Is Nothing AndAlso Rows(oTmp.PreviousItem.GetRowIndex).Visible Then
                    points = GetItemsPoints(oTmp.PreviousItem, oTmp)
                    DrawLine(points(0), points(1), DetailPanel.CreateGraphics, mRelationColor)
                Else
                    Exit While
                End If
                oTmp = oTmp.PreviousItem
            End While

            oTmp = oItem

            While Not oTmp Is Nothing
                If Not oTmp.NextItem Is Nothing AndAlso Rows(oTmp.NextItem.GetRowIndex).Visible Then
                    points = GetItemsPoints(oTmp, oTmp.NextItem)
                    ' A forward link whose target has no PreviousItem back to anything is drawn in
                    ' red; linked pairs use mRelationColor.
                    If oTmp.NextItem.PreviousItem Is Nothing Then
                        DrawLine(points(0), points(1), DetailPanel.CreateGraphics, Color.Red)
                    Else
                        DrawLine(points(0), points(1), DetailPanel.CreateGraphics, mRelationColor)
                    End If
                Else
                    Exit While
                End If
                oTmp = oTmp.NextItem
            End While
        End If
    End Sub

    Public Sub AddLapse(ByVal objLapse As Lapse, ByVal RowIndex As Integer)
        ' Unlike the date-based overload, this one does not create a missing Lapses collection.
        Me.Rows(RowIndex).Lapses.Add(objLapse)
    End Sub

    Public Sub AddLapse(ByVal objLapse As Lapse, ByVal RowKey As String)
        Me.AddLapse(objLapse, Me.GetRowIndex(RowKey))
    End Sub

    Public Function AddLapse(ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal RowIndex As Integer) As Lapse
        If Me.Rows(RowIndex).Lapses Is Nothing Then
            Me.Rows(RowIndex).Lapses = New Lapses
        End If
        Return Me.Rows(RowIndex).Lapses.Add(StartDate, EndDate)
    End Function

    ''' <summary>
    ''' Returns Nothing when no row key matches, because the loop ends without a Return.
    ''' </summary>
    Public Function AddLapse(ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal RowKey As String) As Lapse
        Dim r As Integer
        For r = 0 To Me.Rows.Length - 1
            If Me.Rows(r).Key = RowKey Then
                Return AddLapse(StartDate, EndDate, r)
            End If
        Next
    End Function

    ''' <summary>
    ''' The row's Add may return an item other than the one passed in, so its result is returned.
    ''' The height is recalculated because the item may open a new level.
    ''' </summary>
    Public Function AddItem(ByVal objItem As Item, ByVal RowIndex As Integer, Optional ByVal blnSolapamiento As Boolean = True) As Item
        Dim oResultItem As Item
        oResultItem = objItem
        oResultItem = Me.Rows(RowIndex).Add(objItem, blnSolapamiento)
        CalculateRowHeight(RowIndex)
        Return oResultItem
    End Function

    Public Function AddItem(ByVal objItem As Item, ByVal RowKey As String, Optional ByVal blnSolapamiento As Boolean = True) As Item
        Return AddItem(objItem, Me.GetRowIndex(RowKey), blnSolapamiento)
    End Function

    Public Function AddItem(ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal RowIndex As Integer, ByVal Color As Color, Optional ByVal blnSolapamiento As Boolean = True) As Item
        Dim oItem As Item
        oItem = New Item(StartDate, EndDate, Color)
        oItem = AddItem(oItem, RowIndex, blnSolapamiento)
        Return oItem
    End Function

    Public Function AddItem(ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal RowKey As String, ByVal Color As Color, Optional ByVal blnSolapamiento As Boolean = True) As Item
        Dim oItem As Item
        oItem = New Item(StartDate, EndDate, Color)
        oItem = AddItem(oItem, Me.GetRowIndex(RowKey), blnSolapamiento)
        Return oItem
    End Function

    ''' <summary>
    ''' Moves an item to row EndRow, which is bounded only from above. The item is detached from its
    ''' current row only if Atached. The source row, when it has an index of 0 or more, is restacked
    ''' and resized, and the target row is resized. ItemMoved is raised last, with the previous row
    ''' index.
    ''' </summary>
    Public Sub MoveItem(ByVal EndRow As Integer, ByVal objItem As Item)
        Dim InitialRow As Integer
        Dim myDate As Date

        If EndRow < Me.Rows.Length Then
            InitialRow = objItem.GetRowIndex
            If objItem.Atached Then
                Me.Rows(InitialRow).Delete(objItem)
            End If
            Me.Rows(EndRow).Add(objItem)
            If InitialRow >= 0 Then
                Me.Rows(InitialRow).ItemsCollection.RePlaceItems(0)
                CalculateRowHeight(InitialRow)
            End If
            CalculateRowHeight(EndRow)

            ' An item ending after the chart's end stretches EndDate to the last second of that
            ' day. An end at 14:30 on a later day gives 23:59:59 of that day.
            If mEndDate < objItem.EndDate Then
                EndDate = New Date(objItem.EndDate.Year, objItem.EndDate.Month, objItem.EndDate.Day, 23, 59, 59)
            End If

            RaiseEvent ItemMoved(objItem, InitialRow, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Lets the target row adjust the item to newStartDate before the public MoveItem relocates it.
    ''' </summary>
    Private Sub MoveItem(ByVal EndRow As Integer, ByVal newStartDate As Date, ByVal objItem As Item)
        If EndRow < Me.Rows.Length Then
            Me.Rows(EndRow).MovingItem(newStartDate, objItem)
            MoveItem(EndRow, objItem)
        End If

    End Sub

    Public Function IsOverLapse(ByVal x As Integer, ByVal y As Integer) As Lapse
        Dim pointClient As Point
        pointClient = Me.PointToClient(New Point(x, y))
        ' x and y are control coordinates. Subtracting the left panel and splitter widths, and the
        ' top panel and splitter heights, turns them into detail-panel coordinates for GetLapse.
        Return GetLapse(x - Me.LeftPanel.Width - Me.Splitter1.Width, y - Me.TopPanel.Height - Me.Splitter2.Height)
    End Function

    Public Delegate Sub DetailPanelDragDropEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    Public Delegate Sub DetailPanelDragOverEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    ''' <summary>
    ''' Carries the previous row index, matching what MoveItem passes when it raises ItemMoved.
    ''' </summary>
    Public Delegate Sub ItemMovedEventHandler(ByVal objItem As Item, ByVal InitialRow As Integer, ByVal e As System.EventArgs)
    Public Delegate Sub MenuItemPopupEventHandler(ByVal objItem As Item, ByVal objMenu As Janus.Windows.UI.CommandBars.UIContextMenu, ByVal e As System.EventArgs)
    Public Delegate Sub MenuRowPopupEventHandler(ByVal objRow As Row, ByVal objMenu As Janus.Windows.UI.CommandBars.UIContextMenu, ByVal e As System.EventArgs)
    Public Delegate Sub MouseItemHoverEventHandler(ByVal objItem As Item, ByVal e As System.EventArgs)
    Public Delegate Sub MovingItemEventHandler(ByVal objItem As Item, ByVal e As System.Windows.Forms.DragEventArgs)
    Public Delegate Sub TypeDateChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

End Class
