''' <summary>
''' Carries the ID and number of the budget a copy produces.
''' </summary>
<Serializable()> _
Public Class ResultadoCopia
    Public IDPresup As Integer
    Public NumPresup As String
End Class
