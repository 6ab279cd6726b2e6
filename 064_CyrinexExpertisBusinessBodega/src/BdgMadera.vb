''' <summary>Barrel woods (tbBdgMadera: IDMadera, DescMadera), kept by 005's BdgMadera grid.</summary>
Public Class BdgMadera
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgMadera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
