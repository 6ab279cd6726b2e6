''' <summary>
''' Pairs a control name with a click count, both set by the constructor.
''' </summary>
Public Class DataOrigenControl
    Public Sub New(ByVal Name As String, ByVal Clicks As Integer)
        Me.Name = Name
        Me.Clicks = Clicks
    End Sub
    Public Name As String
    Public Clicks As Integer
End Class
