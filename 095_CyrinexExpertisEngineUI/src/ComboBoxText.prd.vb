Partial Class ComboBoxText

    ''' <summary>Clears the text the combo shows (the factory situation query's filter clearing).</summary>
    Public Sub Clear()
        mOwner.Text = String.Empty
    End Sub

End Class
