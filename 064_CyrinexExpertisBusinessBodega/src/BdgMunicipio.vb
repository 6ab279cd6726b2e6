''' <summary>The municipalities of the vineyards (tbBdgMunicipio: IDMunicipio, DescMunicipio, CodPostal, Provincia and the yield percentages RdtoT/RdtoB of their red and white grapes, which a new one takes from the latest harvest), kept by 005's BdgMunicipio grid.</summary>
Public Class BdgMunicipio
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgMunicipio"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
