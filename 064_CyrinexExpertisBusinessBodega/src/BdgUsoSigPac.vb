Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' SIGPAC land uses (tbBdgMaestroUsoSigPac: IDUsoSigPac, DescUsoSigPac) of the notebook's crop parcels.
    ''' </summary>
    Public Class BdgUsoSigPac
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroUsoSigPac"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
