' Provides a Panel that paints itself with double buffering, so drawing done in paint handlers
' doesn't flicker.
Option Compare Text
Option Explicit On 
Option Strict On

Public Class PaintPanel
    Inherits Panel

    ' Paint con scroll
    Public Sub New()
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    ''' <summary>
    ''' Exposes the base class's scroll-bar flags publicly, so callers can turn the panel's scroll
    ''' bars on or off directly.
    ''' </summary>
    Public Overloads Property HScroll() As Boolean
        Get
            Return MyBase.HScroll
        End Get
        Set(ByVal Value As Boolean)
            MyBase.HScroll = Value
        End Set
    End Property

    Public Overloads Property VScroll() As Boolean
        Get
            Return MyBase.VScroll
        End Get
        Set(ByVal Value As Boolean)
            MyBase.VScroll = Value
        End Set
    End Property
End Class
