''' <summary>
''' The control's three drawing surfaces (column headers, row headers and cells): a panel that
''' paints everything itself into a back buffer, so drawing while scrolling does not flicker.
''' </summary>
Public Class PaintPanel
    Inherits System.Windows.Forms.Panel

    Public Sub New()
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub
End Class
