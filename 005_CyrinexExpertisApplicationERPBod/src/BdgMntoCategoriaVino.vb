''' <summary>
''' Declares the class with an empty body, adding no members or behaviour in this code.
''' </summary>
Public Class BdgMntoCategoriaVino

End Class
