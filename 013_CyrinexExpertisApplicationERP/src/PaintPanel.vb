#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region


#Region "Imports"

Imports System.Windows.Forms

#End Region

#Region "Delegados"


''' <summary>
''' Esta clase es un panel de paint sobreescribible: 
''' </summary>
''' <history>
''' </history>
''' <remarks>
''' </remarks>
Public Class PaintPanel
    Inherits ScrollableControl

    ''' <summary>
    ''' Together these styles paint off-screen only in WM_PAINT and skip the background erase,
    ''' which avoids flicker.
    ''' </summary>
    Public Sub New()
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

    End Sub

End Class

#End Region
