''' <summary>
''' The text part of a ComboBox (ComboBox.TextBox): the query screens skip a combo filter whose
''' text is empty (TextBox.TextLength = 0).
''' </summary>
Public Class ComboBoxText

    Private ReadOnly mOwner As ComboBox

    Friend Sub New(ByVal owner As ComboBox)
        mOwner = owner
    End Sub

    ''' <summary>The number of characters the combo shows (0 with nothing selected or typed).</summary>
    Public ReadOnly Property TextLength() As Integer
        Get
            Return Len(mOwner.Text)
        End Get
    End Property

    ''' <summary>Clears the combo's value and the text it shows (the factory situation query's filter clearing).</summary>
    Public Sub Clear()
        mOwner.Value = Nothing
        mOwner.Text = String.Empty
    End Sub

    ''' <summary>The text the combo shows; an empty text clears it (the wines' analyses along their
    ''' traceability clear their combos so on the filter's clearing).</summary>
    Public Property Text() As String
        Get
            Return mOwner.Text
        End Get
        Set(ByVal value As String)
            mOwner.Text = value
        End Set
    End Property

End Class

Partial Class ComboBox

    ''' <summary>The text part of the combo.</summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property TextBox() As ComboBoxText
        Get
            Return New ComboBoxText(Me)
        End Get
    End Property

End Class
