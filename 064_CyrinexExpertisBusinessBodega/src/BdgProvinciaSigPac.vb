Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' SIGPAC provinces (tbBdgMaestroProvinciaSigPac: IDProvinciaSigPac, DescProvinciaSigPac).
    ''' </summary>
    Public Class BdgProvinciaSigPac
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroProvinciaSigPac"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
