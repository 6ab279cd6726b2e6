Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Efficacy ratings of a plant-health treatment (tbBdgMaestroEficacia: IDEficacia, DescEficacia).
    ''' </summary>
    Public Class BdgEficacia
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroEficacia"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
