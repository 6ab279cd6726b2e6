Partial Public Class GrafOrganigrama

    ''' <summary>A line of the chart, from (x1, y1) to (x2, y2), in the panel's coordinates.</summary>
    Partial Private Structure Line
        Public Sub New(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
            p1 = New Point(x1, y1)
            p2 = New Point(x2, y2)
        End Sub
    End Structure

End Class
