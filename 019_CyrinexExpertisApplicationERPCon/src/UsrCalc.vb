''' <summary>
''' Empty class, with no members and no behaviour.
''' </summary>
Public Class UsrCalc
End Class
