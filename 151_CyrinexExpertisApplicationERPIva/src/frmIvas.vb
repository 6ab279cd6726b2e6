''' <summary>
''' Declares the frmIvas class, which defines no members, fields or handlers.
''' </summary>
Public Class frmIvas

End Class
