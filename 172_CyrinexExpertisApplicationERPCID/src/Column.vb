''' <summary>
''' A Header with key-and-text or key-text-color constructors, plus a private Rows array that starts
''' empty.
''' </summary>
Public Class Column
    Inherits Header

    Public Sub New(ByVal Key As String, ByVal Text As String)
        MyBase.New(Key, Text)
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Color As Color)
        MyBase.New(Key, Text, Color)
    End Sub

    Private Rows() As Object = New Object() {}

End Class
