''' <summary>
''' Exposes one Change event with the usual sender and EventArgs signature.
''' </summary>
Public Interface IChangeSender

    Event Change(ByVal sender As Object, ByVal e As EventArgs)
End Interface
