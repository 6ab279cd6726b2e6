''' <summary>
''' The winery's buildings (tbBdgNave, keyed by IDNave): each deposit stands in one, and the cost
''' and deposit queries filter by it.
''' </summary>
Public Class BdgNave
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgNave"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
