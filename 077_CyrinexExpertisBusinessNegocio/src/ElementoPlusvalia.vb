''' <summary>Capital gains registered on fixed assets (tbElementoPlusvalia), kept by 037's MntoElementoPlusvalia.</summary>
Public Class ElementoPlusvalia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbElementoPlusvalia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
