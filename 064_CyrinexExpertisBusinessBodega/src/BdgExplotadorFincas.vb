''' <summary>Who works the vineyards (tbBdgExplotadorFincas: IDExplotadorFincas, DescExplotadorFincas and the supplier IDProveedor it is), kept by 005's BdgExplotadorFinca grid through the view vBdgFrmExplotadorFincas.</summary>
Public Class BdgExplotadorFincas
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgExplotadorFincas"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
