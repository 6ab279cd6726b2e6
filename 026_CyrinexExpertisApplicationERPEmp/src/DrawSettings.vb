' Holds the default pen, pen width, brush and font that shape painting uses when a shape has no
' colors of its own.
Imports System.Drawing.Drawing2D

Public Class DrawSettings
    Public DefaultPen As Pen
    Public DefaultPenWidth As Integer
    Public DefaultBrush As SolidBrush
    Public DefaultFont As Font
End Class
