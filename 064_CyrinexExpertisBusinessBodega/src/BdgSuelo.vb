''' <summary>Soil types of the vineyards (tbBdgSuelo: IDSuelo, DescSuelo), kept by 005's BdgSuelo grid.</summary>
Public Class BdgSuelo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgSuelo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
