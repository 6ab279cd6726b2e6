''' <summary>Vineyard types (tbBdgTipoViñedo: IDTipoViñedo, DescTipoViñedo), kept by 005's BdgTipoVinedo grid.</summary>
Public Class BdgTipoVinedo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoViñedo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
