''' <summary>
''' Plain data for one cell: display text, color, icon, level and numeric value, linked to its
''' Column and Row.
''' </summary>
Public Class CellItem

    Public Text As String
    Public Color As Color
    Public Icon As Integer
    Public Column As Column
    Public Row As Row
    Public Level As Integer
    Public Value As Double

End Class
