Partial Public Class OrgEmpresa

    ''' <summary>A line of the chart, from (x1, y1) to (x2, y2), in the panel's coordinates.</summary>
    Partial Private Structure Line
        Public Sub New(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
            p1 = New System.Drawing.Point(x1, y1)
            p2 = New System.Drawing.Point(x2, y2)
        End Sub
    End Structure

    ''' <summary>A text of the chart (the quantity of a node) written at (x, y).</summary>
    Partial Private Structure PaintText
        Public Sub New(ByVal text As String, ByVal x As Single, ByVal y As Single)
            Me.Text = text
            p = New System.Drawing.PointF(x, y)
        End Sub
    End Structure

End Class
