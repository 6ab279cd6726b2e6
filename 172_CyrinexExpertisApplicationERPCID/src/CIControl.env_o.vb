' Draws a scrollable grid on three panels: column headers on TopPanel, row headers on LeftPanel
' and stacked cell items on DetailPanel. Columns and rows are appended to arrays where each one's
' position is its index. Items are stored as rows of dtItems keyed by column, row and level, and a
' DataView sorted on those keys lets the shared paint handler find the items of each visible cell.
' All three panels' Paint events go to PaintMethod, which draws only what lies inside the scrolled
' viewport and then sizes the scroll area. Dragging a header border changes the one RowHeight or
' ColumnWidth that every row or column shares.
Option Compare Text
#Region "Option"
Option Strict On
Option Explicit On
#End Region

Public Class CIControl
    Inherits System.Windows.Forms.UserControl

#Region "Tamaño del Control"
    ''' <summary>
    ''' Each element's array position is the index it gets in AddColumn/AddRow, and that index is
    ''' the "c"/"r" key of its items in dtItems.
    ''' </summary>
    Public Columns() As Column = New Column() {}
    Public Rows() As Row = New Row() {}
    ''' <summary>
    ''' One height and one width serve every row and column. Header dragging overwrites them, and
    ''' PaintMethod skips all drawing while either is zero, since it divides by both.
    ''' </summary>
    Public RowHeight As Integer = 50
    Public ColumnWidth As Integer = 75
#End Region

#Region "Apariencia"
    ''' <summary>
    ''' A default Padding is all zeros, so by default a detail cell fills its whole column width.
    ''' </summary>
    Public CellPadding As New Padding

    ''' <summary>
    ''' Color.Empty here means headers without their own Color get no background fill.
    ''' </summary>
    Public DeafultColumnHeaderColor As Color = Color.LightBlue
    Public DeafultRowHeaderColor As Color = Color.Coral
#End Region

#Region "Funcionalidad"
    Public MaxValue As Double
    ''' <summary>
    ''' Number of stacked levels PaintMethod looks up per cell, starting at level 0.
    ''' </summary>
    Private mLevels As Integer = 1
    Private mCanPaint As Boolean

    ''' <summary>
    ''' Key-to-object lookups used only by the key-based AddItem overload.
    ''' </summary>
    Private htColumns As New Hashtable
    Private htRows As New Hashtable
    ''' <summary>
    ''' Format passed to Double.ToString by the key-based AddItem; Nothing gives the general format.
    ''' </summary>
    Public ValueFormatString As String


    ''' <summary>
    ''' -1 means no drag is in progress; otherwise it holds the row or column index captured on
    ''' MouseDown.
    ''' </summary>
    Private mResizingRow As Integer = -1
    Private mResizingCol As Integer = -1
#End Region

#Region "DataTable"
    Public dtItems As DataTable ' No tipado para acelerar el proceso de carga (Bucle de insert)
    Private dvItems As DataView ' Vista del DataTable para trabajar con los datos ordenados
#End Region
    ''' <summary>
    ''' Rectangle for one stacked item, in DetailPanel coordinates. With zero padding and offSet 0
    ''' its top is the row's top. Each offSet moves the item up by the heights already drawn.
    ''' Example: RowHeight 50, j=2, no scroll gives Top = 150 - 0 - 50 - 0 = 100; the next level
    ''' (offSet 50) gets Top 50.
    ''' </summary>
    Private Function GetDetailRect(ByVal i As Integer, ByVal j As Integer, ByVal Value As Double, ByVal offSet As Integer) As Rectangle


        ' AutoScrollPosition is zero or negative once scrolled, so adding it shifts cells left and
        ' up with the scroll.
        Dim Left As Integer = Me.ColumnWidth * i + Me.CellPadding.Left + Me.DetailPanel.AutoScrollPosition.X
        Dim Height As Integer
        Dim Width As Integer = Me.ColumnWidth - Me.CellPadding.Left - Me.CellPadding.Right


        Height = Me.RowHeight

        Dim Top As Integer = Me.RowHeight * (j + 1) - Me.CellPadding.Bottom - Height - offSet + Me.DetailPanel.AutoScrollPosition.Y
        Dim rc As New Rectangle(Left, Top, Width, Height)

        Return rc
    End Function

    ''' <summary>
    ''' Height is one less than the panel because DrawRectangle covers height+1 pixels, which keeps
    ''' the bottom border visible.
    ''' </summary>
    Private Function GetColHeaderRect(ByVal c As Integer) As Rectangle
        Dim Left As Integer = Me.ColumnWidth * c + Me.DetailPanel.AutoScrollPosition.X
        Dim Height As Integer = Me.TopPanel.Height - 1

        Dim rc As New Rectangle(Left, 0, Me.ColumnWidth, Height)
        Return rc
    End Function
    ''' <summary>
    ''' DetailPanel.Top is added so each header lines up with row r of the detail area. The variable
    ''' named Height holds the header's width (LeftPanel width minus one).
    ''' </summary>
    Private Function GetRowHeaderRect(ByVal r As Integer) As Rectangle
        Dim Top As Integer = Me.RowHeight * r + Me.DetailPanel.Top + Me.DetailPanel.AutoScrollPosition.Y
        Dim Height As Integer = Me.LeftPanel.Width - 1

        Dim rc As New Rectangle(0, Top, Height, Me.RowHeight)
        Return rc
    End Function

    ''' <summary>
    ''' Grows Columns by one and stamps the column's index. A column with an empty key is still
    ''' appended.
    ''' </summary>
    Public Sub AddColumn(ByVal Col As Column)
        If Col Is Nothing Then Exit Sub
        If Len(Col.Key) <> 0 Then
            ' A duplicate key makes Hashtable.Add throw before the column is appended. An empty
            ' key leaves the column reachable only by index.
            htColumns.Add(Col.Key, Col)
        End If
        ' ReDim to the old Length as upper bound adds exactly one slot, e.g. length 3 becomes 4
        ' with the new column at index 3.
        ReDim Preserve Me.Columns(Me.Columns.Length)
        Col.mIndex = Me.Columns.Length - 1
        Me.Columns(Me.Columns.Length - 1) = Col
        ' While CanPaint is False, additions do not repaint, so a batch of columns causes one
        ' refresh when CanPaint is set back to True.
        If Me.CanPaint Then Me.Refresh()
    End Sub

    ''' <summary>
    ''' Same growth and key rules as AddColumn, applied to Rows and htRows.
    ''' </summary>
    Public Sub AddRow(ByVal Row As Row)
        If Row Is Nothing Then Exit Sub
        If Len(Row.Key) <> 0 Then
            htRows.Add(Row.Key, Row)
        End If
        ReDim Preserve Me.Rows(Me.Rows.Length)
        Row.mIndex = Me.Rows.Length - 1
        Me.Rows(Me.Rows.Length - 1) = Row
        If Me.CanPaint Then Me.Refresh()
    End Sub

    ''' <summary>
    ''' Indexes are used directly, so an out-of-range ColIndex or RowIndex throws before anything is
    ''' added to dtItems. Only items with Level from 0 to Levels-1 are ever painted. If two items
    ''' share the same column, row and level, DataView.Find returns a single index, so only one is
    ''' drawn.
    ''' </summary>
    Public Function AddItem(ByVal Value As Double, ByVal StrCap As String, ByVal ColIndex As Integer, ByVal RowIndex As Integer, ByVal Level As Integer, ByVal Color As Color, ByVal IconRow As Integer) As CellItem
        Dim itm As New CellItem
        itm.Value = Value
        itm.Column = Me.Columns(ColIndex)
        itm.Row = Me.Rows(RowIndex)
        itm.Level = Level
        itm.Color = Color
        itm.Text = StrCap
        itm.Icon = IconRow
        ' Column order must match the schema built in New (c, r, l, itm), because the sorted view
        ' finds items by the first three.
        Me.dtItems.Rows.Add(New Object() {ColIndex, RowIndex, Level, itm})
        Return itm
    End Function

    ''' <summary>
    ''' Key-based overload: it validates both keys and resolves them through the hashtables, whose
    ''' indexer yields Nothing for an unknown key. It then calls the index overload with formatted
    ''' text, no background color (drawn white) and icon -1 (no icon).
    ''' </summary>
    Public Function AddItem(ByVal Value As Double, ByVal ColKey As String, ByVal RowKey As String, ByVal Level As Integer) As CellItem
        If Len(ColKey) = 0 Then
            Throw New Exception("No se proporcionó una clave válida para la columna")
        End If
        If Len(RowKey) = 0 Then
            Throw New Exception("No se proporcionó una clave válida para la fila")
        End If
        Dim col As Column = CType(htColumns(ColKey), Column)
        If col Is Nothing Then
            Throw New Exception(String.Format("No se encontró la columna con clave {0}", ColKey))
        End If
        Dim rw As Row = CType(htRows(RowKey), Row)
        If rw Is Nothing Then
            Throw New Exception(String.Format("No se encontró la fila con clave {0}", RowKey))
        End If
        Return AddItem(Value, Value.ToString(ValueFormatString), col.Index, rw.Index, Level, Color.Empty, -1)
    End Function

    ''' <summary>
    ''' Empties every collection so UBound of Columns and Rows becomes -1. PaintMethod's loops then
    ''' run from 0 to -1 and draw nothing. Levels, sizes and colors are kept.
    ''' </summary>
    Public Sub ClearControl()
        Me.TopPanel.Controls.Clear()
        Me.TopPanel.Refresh()
        Me.LeftPanel.Controls.Clear()
        Me.LeftPanel.Refresh()
        Me.DetailPanel.Controls.Clear()
        Me.DetailPanel.Refresh()
        Me.dtItems.Rows.Clear()
        htColumns.Clear()
        htRows.Clear()
        Me.Rows = New Row() {}
        Me.Columns = New Column() {}
    End Sub

    ''' <summary>
    ''' The view is built here, so items are painted even before CanPaint is ever set to True.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        BindEvents()
        ' The shadow panel's height is the y at which row 0 starts in LeftPanel coordinates, and
        ' the mouse hit-testing depends on it.
        LeftShadowPanel.Height = TopPanel.Height + Splitter2.Height
        Me.dtItems = New DataTable
        Me.dtItems.Columns.Add("c", GetType(Integer))
        Me.dtItems.Columns.Add("r", GetType(Integer))
        Me.dtItems.Columns.Add("l", GetType(Integer))
        Me.dtItems.Columns.Add("itm", GetType(Object))
        CreateView()
    End Sub


    ''' <summary>
    ''' The shared Paint handler for all three panels, which tells them apart through sender. The
    ''' visible range is computed from the scroll offset. Example: scroll X of -160, ColumnWidth 75
    ''' and panel width 300 give baseC = 160\75 = 2 and maxC = 460\75 = 6, capped at the last
    ''' column.
    ''' </summary>
    Private Sub PaintMethod(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim baseC, maxC, baseR, maxR As Integer
        If Me.ColumnWidth = 0 Then Exit Sub
        If Me.RowHeight = 0 Then Exit Sub

        baseC = (0 - Me.DetailPanel.AutoScrollPosition.X) \ Me.ColumnWidth
        maxC = (Me.DetailPanel.Width - Me.DetailPanel.AutoScrollPosition.X) \ Me.ColumnWidth
        If maxC > UBound(Me.Columns) Then maxC = UBound(Me.Columns)
        '-----
        baseR = (0 - Me.DetailPanel.AutoScrollPosition.Y) \ Me.RowHeight
        maxR = (Me.DetailPanel.Height - Me.DetailPanel.AutoScrollPosition.Y) \ Me.RowHeight
        If maxR > UBound(Me.Rows) Then maxR = UBound(Me.Rows)

        ' A Nothing view (CanPaint set to False) suppresses the item drawing only; headers still
        ' paint.
        If sender Is Me.DetailPanel AndAlso dvItems IsNot Nothing Then
            Dim brush As New SolidBrush(Color.Black)
            Dim detailBrush As New SolidBrush(Color.White)
            Dim descCol, idxItm As Integer
            descCol = Me.dtItems.Columns("Itm").Ordinal
            For col As Integer = baseC To maxC
                Dim C As Column = Me.Columns(col)
                For rw As Integer = baseR To maxR
                    ' Reset per cell so each cell's stack starts at the bottom of its row.
                    Dim offSet As Integer = 0
                    'Pintar los detalles
                    For lvl As Integer = 0 To Me.Levels - 1
                        'Buscar el item en el control
                        idxItm = dvItems.Find(New Object() {col, rw, lvl})
                        If idxItm > -1 Then
                            'Insertar el item
                            detailBrush.Color = Color.White
                            Dim itm As CellItem = CType(dvItems(idxItm)(descCol), CellItem)

                            Dim rc As Rectangle = GetDetailRect(col, itm.Row.Index, itm.Value, offSet)
                            offSet += rc.Height
                            ' The border is drawn first and the fill is inset by one pixel, so the
                            ' fill never covers the border.
                            e.Graphics.DrawRectangle(Pens.DarkGray, rc)

                            'pintar el color de fondo
                            If itm.Color.Equals(Color.Empty) Then
                                detailBrush.Color = Color.White
                            Else
                                detailBrush.Color = itm.Color
                            End If
                            Dim rc2 As New Rectangle(rc.X + 1, rc.Y + 1, rc.Width - 1, rc.Height - 1)
                            e.Graphics.FillRectangle(detailBrush, rc2)

                            Dim rf As New System.Drawing.RectangleF(rc.X, rc.Y, rc.Width, rc.Height)
                            Dim sf As New StringFormat
                            sf.Alignment = StringAlignment.Center
                            e.Graphics.DrawString(itm.Text.ToString, Me.Font, brush, rf, sf)
                            sf.Dispose()

                            If itm.Icon <> -1 Then
                                ' The icon sits at the cell's top-left corner at a fixed 16x16
                                ' size.
                                e.Graphics.DrawImage(ImgListSat.Images(itm.Icon), rf.X, rf.Y, 16, 16)
                            End If

                        End If
                    Next
                Next
            Next

            brush.Dispose()
            detailBrush.Dispose()
            ' Headers are repainted after every detail paint, so they follow the detail panel's
            ' scroll position.
            Me.TopPanel.Refresh()
            Me.LeftPanel.Refresh()

        ElseIf sender Is Me.TopPanel Then
            Dim bgBrush As New SolidBrush(DeafultColumnHeaderColor)
            Dim brush As New SolidBrush(Color.Black)

            For idx As Integer = baseC To maxC
                Dim C As Column = Me.Columns(idx)
                Dim bgColor As Color = Color.Empty
                Dim rc As Rectangle = GetColHeaderRect(idx)
                e.Graphics.DrawRectangle(Pens.Gray, rc)
                ' Fill precedence: the column's own color, then DeafultColumnHeaderColor,
                ' otherwise the header is left unfilled.
                If C.Color.Equals(Color.Empty) Then
                    If Not DeafultColumnHeaderColor.Equals(Color.Empty) Then
                        bgColor = DeafultColumnHeaderColor
                    End If
                Else
                    bgColor = C.Color
                End If

                If Not bgColor.Equals(Color.Empty) Then
                    bgBrush.Color = bgColor
                    Dim rc2 As New Rectangle(rc.X + 1, rc.Y + 1, rc.Width - 1, rc.Height - 1)
                    e.Graphics.FillRectangle(bgBrush, rc2)
                End If
                e.Graphics.DrawString(C.Text, Me.Font, brush, New RectangleF(rc.X, rc.Y, rc.Width, rc.Height))
            Next
            bgBrush.Dispose()
            brush.Dispose()


        ElseIf sender Is Me.LeftPanel Then
            Dim bgBrush As New SolidBrush(DeafultRowHeaderColor)
            Dim brush As New SolidBrush(Color.Black)
            For idx As Integer = baseR To maxR
                Dim R As Row = Me.Rows(idx)
                Dim bgColor As Color = Color.Empty
                Dim rc As Rectangle = GetRowHeaderRect(idx)
                e.Graphics.DrawRectangle(Pens.Gray, rc)
                If R.Color.Equals(Color.Empty) Then
                    If Not DeafultRowHeaderColor.Equals(Color.Empty) Then
                        bgColor = DeafultRowHeaderColor
                    End If
                Else
                    bgColor = R.Color
                End If
                If Not bgColor.Equals(Color.Empty) Then
                    bgBrush.Color = bgColor
                    Dim rc2 As New Rectangle(rc.X + 1, rc.Y + 1, rc.Width - 1, rc.Height - 1)
                    e.Graphics.FillRectangle(bgBrush, rc2)
                End If
                Dim rf As New System.Drawing.RectangleF(rc.X, rc.Y, rc.Width, rc.Height)
                Dim sf As New StringFormat
                ' Row header text is right-aligned; the row's icon is drawn at the top-left
                ' corner.
                sf.Alignment = StringAlignment.Far
                e.Graphics.DrawString(R.Text, Me.Font, brush, rf, sf)
                sf.Dispose()
                e.Graphics.DrawImage(ImgListCent.Images(R.Icon), rf.X, rf.Y, 16, 16)
            Next
            bgBrush.Dispose()
            brush.Dispose()

        End If
        ' Runs on every paint of any panel, so the scroll area always matches the grid. Example:
        ' 10 columns of 75 give a width of 750.
        Me.DetailPanel.AutoScrollMinSize = New Size(Me.Columns.Length * Me.ColumnWidth, Me.Rows.Length * Me.RowHeight)
    End Sub

    ''' <summary>
    ''' Row header positions include DetailPanel.Top, so they must be redrawn when it moves.
    ''' </summary>
    Private Sub DetailPanel_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailPanel.LocationChanged
        Me.LeftPanel.Refresh()
    End Sub

    ''' <summary>
    ''' Setting False disposes the sorted view, so the detail panel shows no items. Setting True
    ''' rebuilds the view over the current dtItems rows. Either way the control repaints.
    ''' </summary>
    Public Property CanPaint() As Boolean
        Get
            Return mCanPaint
        End Get
        Set(ByVal value As Boolean)
            Me.mCanPaint = value
            If Me.mCanPaint Then
                CreateView()
            Else
                If dvItems IsNot Nothing Then
                    Me.dvItems.Dispose()
                    Me.dvItems = Nothing
                End If
            End If
            Me.Refresh()

        End Set
    End Property

    Private Sub BindEvents()
        AddHandler Me.LeftPanel.Paint, AddressOf Me.PaintMethod
        AddHandler Me.TopPanel.Paint, AddressOf Me.PaintMethod
        AddHandler Me.DetailPanel.Paint, AddressOf Me.PaintMethod
    End Sub

    ''' <summary>
    ''' The value is not validated; 0 or a negative value makes the level loop empty, so no items
    ''' are drawn.
    ''' </summary>
    Public Property Levels() As Integer
        Get
            Return mLevels
        End Get
        Set(ByVal value As Integer)
            mLevels = value
        End Set
    End Property

    ''' <summary>
    ''' Keeps the row-0 offset used by GetRowIndexFromY in step with the header height.
    ''' </summary>
    Private Sub TopPanel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopPanel.Resize
        LeftShadowPanel.Height = TopPanel.Height + Splitter2.Height
    End Sub

    ''' <summary>
    ''' With no button pressed, the cursor becomes HSplit within 3 pixels above a row's bottom edge.
    ''' Example: RowHeight 50, shadow 30, no scroll and e.Y 128 give row (128-30)\50 = 1 and bound
    ''' 2*50+30 = 130; 130-128 = 2, so HSplit. While the button is held, a guide line is drawn after
    ''' a repaint, so only the latest line stays on screen.
    ''' </summary>
    Private Sub LeftPanel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LeftPanel.MouseMove
        Dim rowIndex, yBound As Integer
        If e.Button = MouseButtons.None Then

            rowIndex = GetRowIndexFromY(e.Y)
            'Revisar el boundary inferior
            yBound = (rowIndex + 1) * RowHeight + LeftShadowPanel.Height + DetailPanel.AutoScrollPosition.Y
            If yBound - e.Y <= 3 Then
                Cursor = Cursors.HSplit
            Else
                Cursor = Cursors.Default
            End If
        ElseIf e.Button = MouseButtons.Left Then
            'Si hay un Mouse Down en el Cursor HSplit
            If Me.Cursor Is Cursors.HSplit Then
                'Provocar pintura en el LeftPanel
                Me.LeftPanel.Refresh()
                Dim g As Graphics = Me.LeftPanel.CreateGraphics

                'Pintar linea
                g.DrawLine(Pens.Gray, 0, e.Y, Me.Width, e.Y)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' \ truncates toward zero, so a y up to RowHeight-1 pixels above row 0 still maps to row 0.
    ''' </summary>
    Private Function GetRowIndexFromY(ByVal y As Integer) As Integer
        Return CInt(y - Me.LeftShadowPanel.Height - Me.DetailPanel.AutoScrollPosition.Y) \ Me.RowHeight
    End Function
    ''' <summary>
    ''' The new height is the distance from the captured row's top to the release point, and it is
    ''' applied to every row. Example: top 130 and release at 170 set RowHeight to 40. Zero or
    ''' negative distances are ignored, but the drag state is cleared either way.
    ''' </summary>
    Private Sub LeftPanel_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LeftPanel.MouseUp
        If e.Button = MouseButtons.Left Then
            If Me.Cursor Is Cursors.HSplit Then
                If Me.mResizingRow >= 0 Then
                    'Obtener el rectangulo de la celda actual, modificar su tamano y 
                    ' llamar al metodo que calcula nuevo heigth
                    Dim rc As Rectangle = GetRowHeaderRect(mResizingRow)
                    mResizingRow = -1
                    If e.Y - rc.Y > 0 Then
                        Me.RowHeight = e.Y - rc.Y
                    End If
                    ' Repainting the detail panel also repaints both headers and updates the
                    ' scroll size.
                    Me.DetailPanel.Refresh()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The row is captured only on the first press of a drag, and only while the split cursor is
    ''' showing.
    ''' </summary>
    Private Sub LeftPanel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LeftPanel.MouseDown
        If e.Button = MouseButtons.Left Then
            If Me.Cursor Is Cursors.HSplit Then
                If Me.mResizingRow = -1 Then
                    'Obtener Indice de la Celda
                    Me.mResizingRow = GetRowIndexFromY(e.Y)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same hit test as LeftPanel_MouseMove, on the right edge of a column. Example: ColumnWidth
    ''' 75, no scroll and e.X 148 give column 1 with bound 150; 150-148 = 2, so VSplit.
    ''' </summary>
    Private Sub TopPanel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TopPanel.MouseMove
        Dim colIdx, xBound As Integer
        If e.Button = MouseButtons.None Then
            colIdx = GetColIndexFromX(e.X)
            'Revisar el boundary derecho
            xBound = (colIdx + 1) * ColumnWidth + DetailPanel.AutoScrollPosition.X

            If xBound - e.X <= 3 Then
                Cursor = Cursors.VSplit
            Else
                Cursor = Cursors.Default
            End If

        ElseIf e.Button = MouseButtons.Left Then

            'Si hay un Mouse Down en el Cursor VSplit
            If Me.Cursor Is Cursors.VSplit Then
                'Provocar pintura en el TopPanel
                Me.TopPanel.Refresh()
                Dim g As Graphics = Me.TopPanel.CreateGraphics

                'Pintar linea
                g.DrawLine(Pens.Gray, e.X, 0, e.X, Me.Height)
                g.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same x origin as GetColHeaderRect, with no header offset.
    ''' </summary>
    Private Function GetColIndexFromX(ByVal x As Integer) As Integer
        Return CInt(x - DetailPanel.AutoScrollPosition.X) \ ColumnWidth
    End Function
    Private Sub TopPanel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TopPanel.MouseDown
        If e.Button = MouseButtons.Left Then
            If Me.Cursor Is Cursors.VSplit Then
                If Me.mResizingCol = -1 Then
                    'Obtener Indice de la Celda
                    Me.mResizingCol = GetColIndexFromX(e.X)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the shared ColumnWidth to the distance from the captured column's left edge to the
    ''' release point, e.g. left 75 and release 175 give 100. Non-positive widths are ignored.
    ''' </summary>
    Private Sub TopPanel_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TopPanel.MouseUp
        If e.Button = MouseButtons.Left Then
            If Me.Cursor Is Cursors.VSplit Then
                If Me.mResizingCol >= 0 Then
                    'Obtener el rectangulo de la celda actual, modificar su tamano y 
                    ' llamar al metodo que calcula nuevo widthdth
                    Dim rc As Rectangle = GetColHeaderRect(mResizingCol)
                    mResizingCol = -1
                    If e.X - rc.X > 0 Then
                        Me.ColumnWidth = e.X - rc.X
                    End If
                    Me.DetailPanel.Refresh()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The sort "c, r, l" is required by DataView.Find in PaintMethod. Any previous view is
    ''' disposed so only one is kept.
    ''' </summary>
    Private Sub CreateView()
        If Me.dvItems IsNot Nothing Then Me.dvItems.Dispose()
        Me.dvItems = New DataView(Me.dtItems, Nothing, "c, r, l", DataViewRowState.CurrentRows)
    End Sub

    ''' <summary>
    ''' Resets the cursor so a VSplit set near a column edge does not remain after the pointer
    ''' leaves the header.
    ''' </summary>
    Private Sub TopPanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TopPanel.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub


End Class
