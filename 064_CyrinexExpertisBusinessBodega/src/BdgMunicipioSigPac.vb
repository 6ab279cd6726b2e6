Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' SIGPAC municipalities of a province (tbBdgMaestroMunicipioSigPac: IDMunicipioSigPac, DescMunicipioSigPac, IDProvinciaSigPac).
    ''' </summary>
    Public Class BdgMunicipioSigPac
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroMunicipioSigPac"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
