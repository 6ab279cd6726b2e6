' Draws a scrollable timeline of rows: lapses, items and the links between items on DetailPanel, a
' date scale on TopPanel, row headers on LeftPanel and row icons on IconPanel. All four panels
' share PaintMethod, which branches on the sender, and a paint of the detail panel also repaints
' the scale and the headers. ViewTypeDate sets the scale: it derives mRelation from the chosen
' period and the unit length in pixels, then resizes the scroll area and repaints. The Add*Action
' methods append an action to its array and add a menu command that carries the action and routes
' clicks to the shared Action_Click. With Option Compare Text, every String comparison made with =
' here ignores case, including the month-name test in the year scale.
Option Compare Text

Imports System.ComponentModel

Partial Public Class CFControl
    Inherits System.Windows.Forms.UserControl

#Region "Eventos"

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Plain storage; PaintMethod reads this colour when it draws the links along the selected
    ''' item's chain.
    ''' </summary>
    <DefaultValue(GetType(Color), "RoyalBlue")> Public Property RelationLinesColor() As System.Drawing.Color
        Get
            Return mRelationColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            mRelationColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored only; the shown painting passes the colour but not this width to DrawLine.
    ''' </summary>
    <DefaultValue(GetType(Integer), "3")> Public Property RelationLinesWidth() As Integer
        Get
            Return mRelationWidth
        End Get
        Set(ByVal Value As Integer)
            mRelationWidth = Value
        End Set
    End Property

    <DefaultValue(GetType(CFControl.TypeDate), "Mes")> Public Property ViewTypeDate() As CFControl.TypeDate
        Get
            Return mTypeDate
        End Get

        Set(ByVal Value As CFControl.TypeDate)
            ' Each unit of mUnitLength pixels stands for an hour in Dia view, a day in Mes view
            ' and a month otherwise. mRelation is that amount per pixel: with a per-unit amount of
            ' 60 and a 30-pixel unit, each pixel stands for 2.
            Dim intValue As Integer
            mTypeDate = Value
            ' A zero unit length would divide by zero in the mRelation line, so it falls back to
            ' UnitMax.
            If mUnitLength = 0 Then
                mUnitLength = UnitMax
            End If
            If mTypeDate = CFControl.TypeDate.Dia Then
                intValue = OneHourRelation
            ElseIf mTypeDate = CFControl.TypeDate.Mes Then
                intValue = OneDayRelation
            Else
                intValue = OneMonthRelation
            End If
            mRelation = CType(intValue, Double) / CType(mUnitLength, Double)
            CheckCalText(mUnitLength)
            ' The scroll area depends on mRelation, so it is rebuilt after the new ratio is known.
            ' AutoScrollPosition reads back negative but is set with positive values, so 0 - Y
            ' keeps the current vertical offset while the date at mdtPosition0 is brought back to
            ' the left edge.
            DetailPanel.AutoScrollMinSize = New System.Drawing.Size(TransformTotalMinutesPixels(), VisibleRowsCount() * RowHeight)
            DetailPanel.AutoScrollPosition = New Point(TransformDayPixels(mdtPosition0), 0 - DetailPanel.AutoScrollPosition.Y)
            CalculateSmallLine()
            Refresh()
        End Set
    End Property

    <DefaultValue(GetType(Color), "LightGray")> Public Property LapseColor() As System.Drawing.Color
        Get
            Return mLapseColor
        End Get
        Set(ByVal Value As Color)
            mLapseColor = Value
        End Set
    End Property

    <DefaultValue(GetType(Boolean), "True")> Public Property ViewIcons() As Boolean
        Get
            Return IconPanel.Visible
        End Get

        Set(ByVal Value As Boolean)
            ' Every row's icon layout is recalculated before the panel is shown or hidden, and
            ' both header panels are then repainted to match.
            Dim objRow As Row
            For Each objRow In Rows
                RecalculateIconPanel(objRow)
            Next
            IconPanel.Visible = Value
            LeftPanel.Refresh()
            IconPanel.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Untyped, so the value is an Object; CBool throws for values it cannot convert. PaintMethod
    ''' draws the item links only while this is true.
    ''' </summary>
    <DefaultValue(GetType(Boolean), "True")> Public Property VerSecuencia()
        Get
            Return mVerSecuencia
        End Get
        Set(ByVal Value)
            mVerSecuencia = CBool(Value)
        End Set
    End Property

    ''' <summary>
    ''' Ties the menu entry's visibility to mVerSecuencia, so disallowing the sequence also stops
    ''' the link lines from being drawn.
    ''' </summary>
    <DefaultValue(GetType(Boolean), "True")> Public Property AllowSecuencia() As Boolean
        Get
            If mnuVerSecuencia.Visible = Janus.Windows.UI.InheritableBoolean.True Then
                Return True
            ElseIf mnuVerSecuencia.Visible = Janus.Windows.UI.InheritableBoolean.False Then
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                mnuVerSecuencia.Visible = Janus.Windows.UI.InheritableBoolean.True
                mVerSecuencia = True
            ElseIf Not Value Then
                mnuVerSecuencia.Visible = Janus.Windows.UI.InheritableBoolean.False
                mVerSecuencia = False
            End If
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property DefaultItemStyle() As ItemStyle
        Get
            Return mItemStyle
        End Get
        Set(ByVal Value As ItemStyle)
            mItemStyle = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property StartDate() As System.DateTime
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As System.DateTime)
            mStartDate = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property EndDate() As System.DateTime
        Get
            Return mEndDate
        End Get
        Set(ByVal Value As System.DateTime)
            mEndDate = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property SelectedDate() As System.DateTime
        Get
            ' mdtPosition0 is also overwritten by every paint from the left edge of the clip
            ' rectangle, so this returns the date under the last painted left edge.
            Return mdtPosition0
        End Get
        Set(ByVal Value As System.DateTime)
            ' Scrolls before storing, so the value is stored even though the next paint replaces
            ' it with the date at the clip's left edge. The vertical offset is kept by the same 0
            ' - Y negation as in ViewTypeDate.
            DetailPanel.AutoScrollPosition = New Point(TransformDayPixels(Value), 0 - DetailPanel.AutoScrollPosition.Y)
            mdtPosition0 = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Property CanPaint() As Boolean
        Get
            Return mCanPaint
        End Get
        Set(ByVal Value As Boolean)
            ' Set by a screen while it fills the control (062 frmVisor), read back by it.
            mCanPaint = Value
        End Set
    End Property

    Public ReadOnly Property SelectedRow() As Int32
        Get
            Dim p As Point = DetailPanel.PointToClient(New Point(MousePosition.X, MousePosition.Y))
            Dim r As Integer = GetRowIndexFromY(p.Y - TopPanel.Height - Splitter2.Height)
            Return Me.mSelectedRow
        End Get
    End Property

#End Region

#Region "Funciones publicas"

    Public Sub AddItemAction(ByVal act As ItemAction, Optional ByVal Key As String = Nothing)
        ' An upper bound equal to the current length grows the array by exactly one slot, which
        ' the next line fills; from empty, (0) gives one element.
        ReDim Preserve mItemActions(mItemActions.Length + 0)
        mItemActions(mItemActions.Length - 1) = act
        Dim cbmNew As New Janus.Windows.UI.CommandBars.UICommand
        cbmNew.Text = act.ActionName
        ' The action object travels with its menu command in Tag, and all four Add*Action methods
        ' send clicks to the same Action_Click.
        cbmNew.Tag = act
        If Key Is Nothing Then
            ' Without a caller key a new GUID gives the command a key that differs from any other
            ' command's.
            cbmNew.Key = Guid.NewGuid.ToString
        Else
            cbmNew.Key = Key
        End If
        AddHandler cbmNew.Click, AddressOf Action_Click
        mnuMenuItem.Commands.Add(cbmNew)
    End Sub

    Public Sub AddLapseAction(ByVal act As LapseAction, Optional ByVal Key As String = Nothing)
        ' Same one-slot growth and command setup as AddItemAction, but on the lapse array and
        ' lapse menu.
        ReDim Preserve mLapseActions(mLapseActions.Length + 0)
        mLapseActions(mLapseActions.Length - 1) = act
        Dim cbmNew As New Janus.Windows.UI.CommandBars.UICommand
        cbmNew.Text = act.ActionName
        cbmNew.Tag = act
        If Key Is Nothing Then
            cbmNew.Key = Guid.NewGuid.ToString
        Else
            cbmNew.Key = Key
        End If
        AddHandler cbmNew.Click, AddressOf Action_Click
        mnuMenuLapse.Commands.Add(cbmNew)
    End Sub

    Public Sub AddRowAction(ByVal act As RowAction, Optional ByVal Key As String = Nothing)
        ' Same one-slot growth and command setup as AddItemAction, but on the row array and row
        ' menu.
        ReDim Preserve mRowActions(mRowActions.Length + 0)
        mRowActions(mRowActions.Length - 1) = act
        Dim cbmNew As New Janus.Windows.UI.CommandBars.UICommand
        cbmNew.Text = act.ActionName
        cbmNew.Tag = act
        If Key Is Nothing Then
            cbmNew.Key = Guid.NewGuid.ToString
        Else
            cbmNew.Key = Key
        End If
        AddHandler cbmNew.Click, AddressOf Action_Click
        mnuMenuRow.Commands.Add(cbmNew)
    End Sub

    Public Sub AddCalendarAction(ByVal act As CalendarAction, Optional ByVal Key As String = Nothing)
        ' Same one-slot growth and command setup as AddItemAction, but on the calendar array and
        ' calendar menu.
        ReDim Preserve mCalendarActions(mCalendarActions.Length + 0)
        mCalendarActions(mCalendarActions.Length - 1) = act
        Dim cbmNew As New Janus.Windows.UI.CommandBars.UICommand
        cbmNew.Text = act.ActionName
        cbmNew.Tag = act
        If Key Is Nothing Then
            cbmNew.Key = Guid.NewGuid.ToString
        Else
            cbmNew.Key = Key
        End If
        AddHandler cbmNew.Click, AddressOf Action_Click
        mnuMenuCalendar.Commands.Add(cbmNew)
    End Sub

#End Region

#Region "Metodos principales de pintado"

    Private Sub BindEvents()
        ' One handler serves all four panels; PaintMethod picks its drawing branch by comparing
        ' sender with each panel.
        AddHandler LeftPanel.Paint, AddressOf Me.PaintMethod
        AddHandler TopPanel.Paint, AddressOf Me.PaintMethod
        AddHandler DetailPanel.Paint, AddressOf Me.PaintMethod
        AddHandler IconPanel.Paint, AddressOf Me.PaintMethod
    End Sub

    Private Sub PaintMethod(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

        ' With zero-height rows nothing can be laid out, and the scroll size at the end is not
        ' recomputed either.
        If RowHeight = 0 Then Exit Sub


        Dim idxStart As Integer = GetRowIndexFromY(e.ClipRectangle.Y)
        Dim idxEnd As Integer = GetRowIndexFromY(DetailPanel.Height)
        ' The last row index is clamped to the rows that exist. With no rows idxEnd is -1, so none
        ' of the row loops run.
        If idxEnd > Rows.Length - 1 Then idxEnd = Rows.Length - 1
        Dim brushString As New SolidBrush(mStringColor)
        ' Each paint records the date under the clip's left edge; lapse and item lookups start
        ' from it, and SelectedDate returns it.
        Me.mdtPosition0 = Me.TransformPixelsDay(e.ClipRectangle.X)
        If sender Is DetailPanel Then
            Dim brushLapse As New SolidBrush(mLapseColor)
            Dim penLine As New Pen(mDetailLinesColor)
            ' ptrDate is the date at the panel's right edge; lapse and item chains are walked only
            ' while they start before it.
            Dim ptrDate As Date = TransformPixelsDay(DetailPanel.Width)
            Dim ptrLapse As Lapse
            ' j counts visible rows separately from the row index i, because hidden rows take no
            ' vertical space.
            Dim j As Integer = GetVisibleRowIndexFromY(e.ClipRectangle.Y)
            For i As Integer = idxStart To idxEnd
                If Rows(i).Visible Then
                    If mHorizontalLines Then
                        ' AutoScrollPosition.Y is negative when scrolled down, so adding it moves
                        ' content rows into panel coordinates.
                        Dim Y As Integer = RowHeight * j + DetailPanel.AutoScrollPosition.Y
                        e.Graphics.DrawLine(penLine, 0, Y, DetailPanel.Width, Y)
                    End If
                    'Necesario para reescribir los subfinalizados
                    ptrLapse = Rows(i).Lapses.FindNext(Me.mdtPosition0)
                    ' Lapses form a linked chain through Next; drawing starts at the first lapse
                    ' found from the left date and stops at the right edge or the chain's end.
                    If Not ptrLapse Is Nothing Then
                        While Date.Compare(ptrLapse.StartDate, ptrDate) < 0
                            e.Graphics.FillRectangle(brushLapse, GetRectangle(j, ptrLapse))
                            If Not ptrLapse.Next Is Nothing Then
                                ptrLapse = ptrLapse.Next
                            Else
                                Exit While
                            End If
                        End While
                    End If
                    j += 1
                End If
            Next
            'Lineas verticales que van con las fechas visibles
            If mVerticalLines Then
                Dim unidad As Integer
                For XX As Integer = 0 To DetailPanel.Width
                    ' Valor is the content x of this pixel column, so a line falls on every
                    ' multiple of the unit length. With a 30-pixel unit scrolled by 45, column 15
                    ' gives 60 and gets a line.
                    Dim Valor As Integer = 0 - DetailPanel.AutoScrollPosition.X + XX
                    unidad = Valor Mod mUnitLength
                    If unidad = 0 Then
                        e.Graphics.DrawLine(penLine, XX, 0, XX, DetailPanel.Height)
                    End If
                Next
            End If
            'Necesario para reescribir los finalizados
            Dim ptrItem As Item
            Dim itmItems() As Item
            ' j is reset so the item pass places items on the same visible rows as the lapse pass.
            j = GetVisibleRowIndexFromY(e.ClipRectangle.Y)
            For i As Integer = idxStart To idxEnd
                If Rows(i).Visible Then
                    ' Find returns one chain head per entry; the entry index ii goes to
                    ' DrawRectangle with each item of that chain.
                    itmItems = Rows(i).ItemsCollection.Find(Me.mdtPosition0)
                    If Not itmItems Is Nothing Then
                        For ii As Integer = 0 To itmItems.Length - 1
                            ptrItem = itmItems(ii)
                            If Not ptrItem Is Nothing Then
                                While Date.Compare(ptrItem.StartDate, ptrDate) < 0
                                    DrawRectangle(e, j, ptrItem, ii, brushString)
                                    If Not ptrItem.Next Is Nothing Then
                                        ptrItem = ptrItem.Next
                                    Else
                                        Exit While
                                    End If
                                End While
                            End If
                        Next ii
                    End If
                    j += 1
                End If
            Next

            'Lineas que los unen
            If Not mItem Is Nothing And mVerSecuencia Then
                Dim points(1) As Point
                Dim ptrLines As Item
                ptrLines = mItem
                ' Walks back from the selected item through PreviousItem and draws each link. It
                ' stops at the first item whose predecessor sits in a hidden row.
                While Not ptrLines Is Nothing AndAlso Not ptrLines.PreviousItem Is Nothing AndAlso Rows(ptrLines.PreviousItem.GetRowIndex).Visible
                    points = GetItemsPoints(ptrLines.PreviousItem, ptrLines)
                    DrawLine(points(0), points(1), e.Graphics, Me.mRelationColor)
                    ptrLines = ptrLines.PreviousItem
                End While
                ptrLines = mItem
                While Not ptrLines Is Nothing AndAlso Not ptrLines.NextItem Is Nothing AndAlso Rows(ptrLines.NextItem.GetRowIndex).Visible
                    points = GetItemsPoints(ptrLines, ptrLines.NextItem)
                    ' A forward link whose target does not link back through PreviousItem is drawn
                    ' in red instead of the relation colour.
                    If ptrLines.NextItem.PreviousItem Is Nothing Then
                        DrawLine(points(0), points(1), e.Graphics, Color.Red)
                    Else
                        DrawLine(points(0), points(1), e.Graphics, Me.mRelationColor)
                    End If
                    ptrLines = ptrLines.NextItem
                End While
            End If
            ' The scale and headers are repainted after each detail paint so they follow its
            ' scrolling.
            TopPanel.Refresh()
            LeftPanel.Refresh()
            brushLapse.Dispose()
            penLine.Dispose()

        ElseIf sender Is TopPanel Then
            Dim pntLine As New Pen(mStringColor, 3)
            Dim penLine2 As New Pen(mStringColor, 1)
            Dim textSmall() As String
            Dim blnFound As Boolean = False
            Dim year, unidad As Integer
            Dim hgt As Integer = TopPanel.Height
            Dim wdt As Integer = DetailPanel.Width

            For x As Integer = e.ClipRectangle.X To e.ClipRectangle.X + e.ClipRectangle.Width

                ' SelectCalText returns the unit label in entry 0 and the larger period's title in
                ' entry 1.
                textSmall = SelectCalText(x, e)
                Dim Valor As Integer = 0 - DetailPanel.AutoScrollPosition.X + x
                unidad = Valor Mod mUnitLength

                ' Ticks, labels and titles are drawn only on unit boundaries, found by the same
                ' content-x modulo test as the vertical grid lines.
                If unidad = 0 Then
                    e.Graphics.DrawLine(pntLine, x, hgt, x, hgt - 5)
                    e.Graphics.DrawString(textSmall(0), Me.Font, brushString, x, hgt - SmallTextPosition)
                    If mTypeDate = CFControl.TypeDate.Dia Then
                        ' In day view, a title is drawn where the unit label starts with 0.
                        If textSmall(0).StartsWith("0") Then
                            e.Graphics.DrawString(textSmall(1), Me.Font, brushString, x, hgt - TitleTextPosition)
                            ' wdt keeps the x of the first title drawn; the leading title at x = 0
                            ' is later drawn only if it fits before that.
                            If wdt = DetailPanel.Width Then wdt = x
                        End If
                    ElseIf mTypeDate = CFControl.TypeDate.Mes Then
                        If TransformPixelsDay(x).Day = 1 Then
                            e.Graphics.DrawString(textSmall(1), Me.Font, brushString, x, hgt - TitleTextPosition)
                            If wdt = DetailPanel.Width Then wdt = x
                        End If
                    Else
                        ' In year view, a label that is the culture's first month name, full or
                        ' abbreviated as SelectCalText writes it, marks the start of a year.
                        If textSmall(0) = System.Globalization.CultureInfo.CurrentCulture. _
                            DateTimeFormat.GetMonthName(1).ToUpper Or _
                            textSmall(0) = System.Globalization.CultureInfo.CurrentCulture. _
                            DateTimeFormat.GetAbbreviatedMonthName(1).ToUpper Then
                            ' Only the first January seen sets year, which the leading title uses.
                            If Not blnFound Then
                                blnFound = True
                                year = CInt(textSmall(1))

                            End If
                            e.Graphics.DrawString(textSmall(1), Me.Font, brushString, x, hgt - TitleTextPosition)
                            If wdt = DetailPanel.Width Then wdt = x
                        End If
                    End If
                    ' mSmallLine(0) is the minor-tick count and mSmallLine(1) their spacing. Ticks
                    ' 2 pixels high are drawn on both sides of each unit tick, and i = 0 draws on
                    ' the unit tick itself.
                    For i As Integer = 0 To Me.mSmallLine(0)
                        Dim SmallX As Integer = x + Math.Round(i * Me.mSmallLine(1))
                        e.Graphics.DrawLine(penLine2, SmallX, hgt, SmallX, hgt - 2)
                        SmallX = x - Math.Round(i * Me.mSmallLine(1))
                        e.Graphics.DrawLine(penLine2, SmallX, hgt, SmallX, hgt - 2)
                    Next
                End If
            Next x

            Dim Str As String = SelectCalText(0, e)(1)
            Dim strSize As SizeF = e.Graphics.MeasureString(Str, Me.Font, 0)
            ' The title for the left edge is drawn only if it is narrower than the gap to the
            ' first title. For example, an 80-pixel string fits when the first title is at 120 but
            ' not at 50.
            If CType(strSize.Width, Int32) < wdt Then
                If mTypeDate = CFControl.TypeDate.Año And blnFound Then
                    ' In year view, the part left of the first January belongs to the previous
                    ' year, so year - 1 is shown instead.
                    e.Graphics.DrawString(CStr(year - 1), Me.Font, brushString, 0, hgt - Me.TitleTextPosition)
                Else
                    e.Graphics.DrawString(Str, Me.Font, brushString, 0, hgt - TitleTextPosition)
                End If
            End If
            pntLine.Dispose()
            penLine2.Dispose()

        ElseIf sender Is LeftPanel Then
            Dim penLine1 As New Pen(mRowBorderColor, 1)
            ' Header rows sit below LeftShadowPanel, whose height matches the top panel plus
            ' splitter, so that height is taken off before mapping y to a row.
            Dim IdxVisible As Integer = GetVisibleRowIndexFromY(e.ClipRectangle.Y - LeftShadowPanel.Height)
            Dim Idx As Integer = GetRowIndexFromY(e.ClipRectangle.Y - LeftShadowPanel.Height)
            For i As Integer = Idx To idxEnd
                Dim objRow As Row = Rows(i)
                If objRow.Visible Then
                    Dim clr As Color = Color.Empty
                    Dim rct As Drawing.Rectangle = GetRowHeaderRect(IdxVisible)
                    penLine1.Width = 2
                    penLine1.LineJoin = Drawing2D.LineJoin.Round
                    e.Graphics.DrawRectangle(penLine1, rct)
                    ' Fill colour comes from the row, else from DefaultRowHeaderColor; if both are
                    ' empty, only the border and text are drawn.
                    If objRow.Color.Equals(Color.Empty) Then
                        If Not DefaultRowHeaderColor.Equals(Color.Empty) Then
                            clr = DefaultRowHeaderColor
                        End If
                    Else
                        clr = objRow.Color
                    End If
                    If Not (clr.Equals(Color.Empty)) Then
                        ' Inset by one pixel so the gradient does not paint over the two-pixel
                        ' border.
                        Dim newRect As New Rectangle(rct.X + 1, rct.Y + 1, rct.Width - 1, rct.Height - 1)
                        Dim br As New Drawing2D.LinearGradientBrush(newRect, clr, Color.White, Drawing2D.LinearGradientMode.BackwardDiagonal)
                        e.Graphics.FillRectangle(br, newRect)
                        br.Dispose()
                    End If
                    e.Graphics.DrawString(objRow.Text, mFont, brushString, New RectangleF(rct.X, rct.Y, rct.Width, rct.Height))
                    IdxVisible += 1
                End If
            Next i
            penLine1.Dispose()
        ElseIf sender Is IconPanel Then
            If IconPanel.Visible Then
                Dim penLine2 As New Pen(mRowBorderColor, 1)
                Dim sfIcon As New StringFormat
                Dim IdxVisible As Integer = GetVisibleRowIndexFromY(e.ClipRectangle.Y)
                Dim Idx As Integer = GetRowIndexFromY(e.ClipRectangle.Y)
                For i As Integer = Idx To idxEnd
                    Dim objRow As Row = Rows(i)
                    If objRow.Visible Then
                        Dim rct As Rectangle = GetIconHeaderRect(IdxVisible)
                        If Not objRow.Icon Is Nothing Then
                            ' The icon is a square half the row height, capped at the rectangle's
                            ' width and set 4 pixels in. IconText goes in the lower half of the
                            ' row.
                            Dim iSize As Integer = rct.Height / 2
                            If iSize > rct.Width Then iSize = rct.Width
                            e.Graphics.DrawIcon(objRow.Icon, New Rectangle(rct.X + 4, rct.Y, iSize, iSize))
                        End If
                        e.Graphics.DrawString(objRow.IconText, mFont, brushString, New RectangleF(rct.X, rct.Y + (rct.Height / 2), rct.Width, rct.Height / 2), sfIcon)
                        IdxVisible += 1
                    End If
                Next i
                penLine2.Dispose()
                sfIcon.Dispose()
            End If
        End If

        brushString.Dispose()
        ' Every paint, on any panel, resets the scroll area to the total timeline width by the
        ' height of the visible rows.
        DetailPanel.AutoScrollMinSize = New System.Drawing.Size(TransformTotalMinutesPixels(), VisibleRowsCount() * RowHeight)
    End Sub

#End Region

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        BindEvents()
        ' What the scale, the Add* methods and the painting use from the start: the two-entry
        ' small-line array (count, spacing), empty row and action lists, the font and the colours
        ' of texts, lapses and lines.
        ReDim mSmallLine(1)
        Rows = New Row() {}
        mItemActions = New ItemAction() {}
        mLapseActions = New LapseAction() {}
        mRowActions = New RowAction() {}
        mCalendarActions = New CalendarAction() {}
        mFont = Me.Font
        mStringColor = Me.ForeColor
        mLapseColor = Color.LightGray
        ' Detail grid lines and row borders share the UI settings' flat border colour, as do both
        ' splitters below.
        mDetailLinesColor = Cyrinex.Expertis.Engine.UI.Settings.FlatBorderColor
        mRowBorderColor = Cyrinex.Expertis.Engine.UI.Settings.FlatBorderColor
        mResizeLinesColor = Me.ForeColor
        ' Set only after the arrays and colours above exist, because this setter rebuilds the
        ' scroll size from the rows and ends with Refresh.
        ViewTypeDate = TypeDate.Mes
        ' Matches the shadow panel to the top panel and splitter, which the LeftPanel paint
        ' subtracts. TopPanel_Resize keeps it matched afterwards.
        LeftShadowPanel.Height = TopPanel.Height + Splitter2.Height
        mnuAmbas.Checked = Janus.Windows.UI.InheritableBoolean.True
        GridLines(mnuAmbas.Checked, mnuAmbas.Checked)
        mnuVerSecuencia.Checked = Janus.Windows.UI.InheritableBoolean.True
        mnuScroll.Checked = Janus.Windows.UI.InheritableBoolean.True
        mState = State.Scroll
        mVerSecuencia = True
        mRelationColor = Color.RoyalBlue
        mRelationWidth = 3
        Splitter1.BackColor = Cyrinex.Expertis.Engine.UI.Settings.FlatBorderColor
        Splitter2.BackColor = Cyrinex.Expertis.Engine.UI.Settings.FlatBorderColor
        ' Runs last; its setter loops over Rows (still empty here) and refreshes both header
        ' panels.
        ViewIcons = False
    End Sub

    Private Sub CFControl_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' The wheel scrolls vertically, except in Zoom state while the pointer is over the detail
        ' panel. Scrolled 200 pixels down, a delta of 120 moves the view to 80.
        If Not (mState = State.Zoom And mblnOverDetailPanel) Then
            DetailPanel.AutoScrollPosition = New Point(0 - DetailPanel.AutoScrollPosition.X, 0 - DetailPanel.AutoScrollPosition.Y - e.Delta)
            DetailPanel.Refresh()
        End If
    End Sub

    Private Sub TopPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopPanel.Resize
        ' Keeps the shadow panel the same height as the top panel and splitter, so header rows
        ' stay aligned with detail rows.
        LeftShadowPanel.Height = TopPanel.Height + Splitter2.Height
    End Sub

End Class
