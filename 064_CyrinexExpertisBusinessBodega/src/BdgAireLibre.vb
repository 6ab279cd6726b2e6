Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Open-air / protected growing systems of the field notebook, keyed by their declaration code (tbBdgMaestroAireLibre: ClaveDeclaracion, DescAireLibre), offered on the notebook's crop parcels.
    ''' </summary>
    Public Class BdgAireLibre
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroAireLibre"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
