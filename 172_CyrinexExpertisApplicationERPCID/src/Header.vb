''' <summary>
''' Keyed label with text, color and icon, and the shared base of Column and Row. Each longer
''' constructor chains to the key-and-text one, then sets its extra fields. Index reads mIndex,
''' which starts at Integer.MinValue and can be assigned only from within the same assembly.
''' </summary>
Public Class Header

    Public Sub New()
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String)
        Me.Key = Key
        Me.Text = Text
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Color As Color)
        Me.New(Key, Text)
        Me.Color = Color
    End Sub

    Public Sub New(ByVal Key As String, ByVal Text As String, ByVal Color As Color, ByVal Icon As Integer)
        Me.New(Key, Text)
        Me.Color = Color
        Me.Icon = Icon
    End Sub

    Public Key As String
    Friend mIndex As Integer = Integer.MinValue
    Public ReadOnly Property Index() As Integer
        Get
            Return mIndex
        End Get
    End Property
    Public Text As String
    Public Color As Color
    Public Icon As Integer

End Class
