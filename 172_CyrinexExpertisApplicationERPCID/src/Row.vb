''' <summary>
''' A Header whose constructors pass key, text, and optional color and icon straight to Header's
''' matching constructor; unlike Header, it has no parameterless constructor.
''' </summary>
Public Class Row
    Inherits Header

    Public Sub New(ByVal Key As String, ByVal Text As String)
        MyBase.New(Key, Text)
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Color As Color)
        MyBase.New(Key, Text, Color)
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Color As Color, ByVal Icon As Integer)
        MyBase.New(Key, Text, Color, Icon)
    End Sub

End Class
