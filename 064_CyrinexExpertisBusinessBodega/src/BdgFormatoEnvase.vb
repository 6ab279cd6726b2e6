''' <summary>Container formats (tbBdgFormatoEnvase: IDFormatoEnvase, DescFormatoEnvase), kept by 005's BdgMntoFormatoEnvase grid.</summary>
Public Class BdgFormatoEnvase
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFormatoEnvase"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
