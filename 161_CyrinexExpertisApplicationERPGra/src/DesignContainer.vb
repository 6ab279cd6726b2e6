''' <summary>
''' Holds a dashboard control while its dashboard is designed: a frame around the control (Content,
''' kept in PnlContainer) whose right and bottom edges are dragged to make the control span more or
''' fewer columns and rows of its table (Table).
''' </summary>
Public Class DesignContainer

    Private MTable As TableLayoutPanel
    Private MResizing As Boolean

    ''' <summary>The dashboard's table the container sits in.</summary>
    Public Property Table() As TableLayoutPanel
        Get
            Return MTable
        End Get
        Set(ByVal value As TableLayoutPanel)
            MTable = value
        End Set
    End Property

    ''' <summary>The control held (Nothing when empty); setting it replaces the one held, Nothing empties it.</summary>
    Public Property Content() As Control
        Get
            If PnlContainer.Controls.Count > 0 Then Return PnlContainer.Controls(0)
            Return Nothing
        End Get
        Set(ByVal value As Control)
            PnlContainer.Controls.Clear()
            If value IsNot Nothing Then
                value.Dock = DockStyle.Fill
                PnlContainer.Controls.Add(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sets the spans so that the container reaches the cell under the point (in the table's
    ''' coordinates); a point above or left of its own cell leaves it one cell wide or high.
    ''' </summary>
    Public Sub AjustarExtension(ByVal Punto As Point)
        If MTable Is Nothing Then Exit Sub
        Dim Col As Integer = MTable.GetColumn(Me)
        Dim Row As Integer = MTable.GetRow(Me)
        Dim ColFin As Integer = Celda(MTable.GetColumnWidths(), Punto.X)
        Dim RowFin As Integer = Celda(MTable.GetRowHeights(), Punto.Y)
        MTable.SetColumnSpan(Me, Math.Max(1, ColFin - Col + 1))
        MTable.SetRowSpan(Me, Math.Max(1, RowFin - Row + 1))
    End Sub

    ''' <summary>The index of the column (or row) holding the position, the last one past the end.</summary>
    Private Shared Function Celda(ByVal Medidas() As Integer, ByVal Posicion As Integer) As Integer
        Dim Acumulado As Integer = 0
        For I As Integer = 0 To Medidas.Length - 1
            Acumulado += Medidas(I)
            If Posicion < Acumulado Then Return I
        Next
        Return Math.Max(0, Medidas.Length - 1)
    End Function

    Private Function EnBorde(ByVal p As Point) As Boolean
        Return p.X >= Width - Padding.Right OrElse p.Y >= Height - Padding.Bottom
    End Function

    Private Sub DesignContainer_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        MResizing = (e.Button = MouseButtons.Left AndAlso EnBorde(e.Location))
    End Sub

    Private Sub DesignContainer_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If MResizing OrElse EnBorde(e.Location) Then
            Cursor = Cursors.SizeNWSE
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub DesignContainer_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        If MResizing Then
            MResizing = False
            If MTable IsNot Nothing Then AjustarExtension(MTable.PointToClient(PointToScreen(e.Location)))
        End If
    End Sub

End Class
