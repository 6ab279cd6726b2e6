''' <summary>
''' Declares the class with an empty body, adding no members or behaviour in this code.
''' </summary>
Public Class BdgMntoAnada

End Class
