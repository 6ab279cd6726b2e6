''' <summary>Container types (tbBdgTipoEnvase: IDTipoEnvase, DescTipoEnvase), kept by 005's BdgMntoTipoEnvase grid.</summary>
Public Class BdgTipoEnvase
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoEnvase"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
