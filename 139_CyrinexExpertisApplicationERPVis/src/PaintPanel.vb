' Panel that paints itself with double buffering inside WM_PAINT to avoid flicker on redraw.
Option Strict On
Option Explicit On

Public Class PaintPanel
    Inherits System.Windows.Forms.Panel

    Public Sub New()
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

End Class
