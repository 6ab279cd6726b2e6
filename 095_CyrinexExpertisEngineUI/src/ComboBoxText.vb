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
