''' <summary>
''' Holds four public integer edge offsets; the write-only All property sets Top, Left, Right and
''' Bottom to one value.
''' </summary>
Public Class Padding
    Public Top As Integer
    Public Left As Integer
    Public Right As Integer
    Public Bottom As Integer

    Sub New()
    End Sub
    Public WriteOnly Property All() As Integer
        Set(ByVal Value As Integer)
            Top = Value
            Left = Value
            Right = Value
            Bottom = Value
        End Set
    End Property
End Class
