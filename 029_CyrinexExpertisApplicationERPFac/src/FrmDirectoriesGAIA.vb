''' <summary>
''' Declares the class with an empty body, adding no fields or methods.
''' </summary>
Public Class FrmDirectoriesGAIA

End Class
