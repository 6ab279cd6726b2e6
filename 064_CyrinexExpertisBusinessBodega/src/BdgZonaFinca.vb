''' <summary>The vineyards' zones (tbBdgZonaFinca: IDZonaFinca, DescZonaFinca, the holding and warehouse they go to), kept by 005's BdgZonasFinca grid through the view frmBdgZonaFinca.</summary>
Public Class BdgZonaFinca
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgZonaFinca"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
