''' <summary>
''' The text part of a CalendarBox (CalendarBox.TextBox). Clearing it leaves the box without a
''' date, as deleting its text does.
''' </summary>
Public Class CalendarBoxText

    Private ReadOnly mOwner As CalendarBox

    Friend Sub New(ByVal owner As CalendarBox)
        mOwner = owner
    End Sub

    Public Sub Clear()
        mOwner.Value = DBNull.Value
    End Sub

    ''' <summary>The length of the date's text (0 without date).</summary>
    Public ReadOnly Property TextLength() As Integer
        Get
            Return Len(mOwner.Text)
        End Get
    End Property

    ''' <summary>The date as the box shows it ("" without date); setting "" clears the date.</summary>
    Public Property Text() As String
        Get
            Return mOwner.Text
        End Get
        Set(ByVal value As String)
            If Len(value) = 0 Then
                Clear()
            Else
                mOwner.Value = value
            End If
        End Set
    End Property

End Class
