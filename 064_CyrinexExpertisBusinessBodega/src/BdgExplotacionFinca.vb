''' <summary>The farms (explotaciones) vineyards belong to (tbBdgExplotacionFinca: IDExplotacionFinca, DescExplotacionFinca), kept by 005's BdgExplotacionFinca grid through the view frmBdgExplotacionFinca.</summary>
Public Class BdgExplotacionFinca
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgExplotacionFinca"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
