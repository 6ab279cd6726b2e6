' Orders TranslatableText items by CurrentText using String.CompareTo, which is culture-sensitive.
' The untyped overload casts both arguments and calls the typed comparison.
Namespace Translation
Friend Class TranslatableTextComparer
    Implements IComparer(Of TranslatableText)
    Implements IComparer

    Public Function Compare(ByVal x As TranslatableText, ByVal y As TranslatableText) As Integer Implements IComparer(Of TranslatableText).Compare
        Return x.CurrentText.CompareTo(y.CurrentText)
    End Function

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return Me.Compare(CType(x, TranslatableText), CType(y, TranslatableText))
    End Function
End Class
End Namespace
